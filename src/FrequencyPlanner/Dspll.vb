Namespace FrequencyPlanner

    ''' <summary>
    ''' The DSPLL's figures that every planner, the lock range and the chip driver share: the VCO
    ''' window, the divider ranges and the floors and ceilings of f3. Frequencies are in Hz.
    ''' fosc = f3 x N2 with N2 = N2_HS x N2_LS, f3 = CKIN / N3, CKOUTn = fosc / (N1_HS x NCn_LS).
    ''' </summary>
    Public Class Dspll

        Public Const FOSC_MIN_HZ As Long = 4850000000
        Public Const FOSC_MAX_HZ As Long = 5670000000

        ''' <summary>
        ''' N1_HS and N2_HS, the high-speed dividers, take every whole value in this range.
        ''' </summary>
        Public Const HS_DIVIDER_MIN As Long = 4
        Public Const HS_DIVIDER_MAX As Long = 11

        ''' <summary>
        ''' NCn_LS is 1 or even, up to 2^20; N2_LS is even, up to 2^20.
        ''' </summary>
        Public Const LS_DIVIDER_MAX As Long = 1048576

        ''' <summary>
        ''' N3n is a whole number from 1 to 2^19.
        ''' </summary>
        Public Const N3_MAX As Long = 524288

        Public Const F3_MIN_NARROWBAND_HZ As Long = 2000
        Public Const F3_MAX_NARROWBAND_HZ As Long = 2000000
        Public Const F3_MIN_WIDEBAND_HZ As Long = 10000000
        Public Const F3_MAX_WIDEBAND_HZ As Long = 157500000

        ''' <summary>
        ''' The loop bandwidths a narrowband (f3 below F3_MIN_WIDEBAND_HZ) and a wideband loop can
        ''' take. BWSEL value k sets the bandwidth to f3 / 2^(k + 1); the register takes k from 0 to
        ''' BWSEL_REG_MAX, the two three-level BWSEL pins from 0 to BWSEL_PINS_MAX.
        ''' </summary>
        Public Const LOOP_BW_MIN_NARROWBAND_HZ As Long = 60
        Public Const LOOP_BW_MAX_NARROWBAND_HZ As Long = 8400
        Public Const LOOP_BW_MIN_WIDEBAND_HZ As Long = 30000
        Public Const LOOP_BW_MAX_WIDEBAND_HZ As Long = 1300000
        Public Const BWSEL_REG_MAX As Integer = 15
        Public Const BWSEL_PINS_MAX As Integer = 8

    End Class

End Namespace
