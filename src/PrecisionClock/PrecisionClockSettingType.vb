Namespace PrecisionClock

    ''' <summary>
    ''' The register settings of the register-controlled chips, by the names of the chip
    ''' descriptions.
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
    End Enum

End Namespace
