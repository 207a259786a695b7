Namespace PrecisionClock

    ''' <summary>
    ''' The register settings of the register-controlled chips, by the names of the chip
    ''' descriptions (src/Data/RegisterSettings.csv).
    ''' </summary>
    Public Enum PrecisionClockSettingType
        XAXB_EXTCLK_EN
        CKIN2_EN
        CKIN3_EN
        CKIN4_EN
        CKOUT1_EN
        CKOUT1_OE
        CKOUT2_EN
        CKOUT2_OE
        CKOUT5_EN
        CKOUT5_OE
        BWSEL_REG
        NARROWBAND_EN
        FREE_RUN_EN
        CK_CONFIG_REG
        N1_HS
        NC1_LS
        NC2_LS
        NC3_LS
        NC4_LS
        NC5_LS
        N2_HS
        N2_LS
        N31
        N32
        N33
        N34
        CLKIN3RATE
        CLKIN4RATE
    End Enum

End Namespace
