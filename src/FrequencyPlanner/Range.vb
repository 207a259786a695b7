Namespace FrequencyPlanner

    ''' <summary>
    ''' The CKIN and CKOUT ranges of a register-controlled chip. Si5365 and Si5367 are the wideband
    ''' chips (f3 from 10 MHz); every other chip is narrowband (f3 from 2 kHz). A check applies the
    ''' narrowband limits where the chip is narrowband or the caller asks for them, so the planners,
    ''' which pass False, get the chip's own limits.
    ''' </summary>
    Public Class Range

        Public Const CKIN_MIN_NARROWBAND_HZ As Long = 2000
        Public Const CKIN_MIN_WIDEBAND_HZ As Long = 10000000
        Public Const CKIN_MAX_HZ As Long = 710000000
        Public Const CKOUT_MIN_NARROWBAND_HZ As Long = 2000
        Public Const CKOUT_MIN_WIDEBAND_HZ As Long = 10000000

        ''' <summary>
        ''' The fastest output: the top of the VCO window over the smallest N1_HS, with NCn_LS = 1.
        ''' </summary>
        Public Const CKOUT_MAX_HZ As Long = Dspll.FOSC_MAX_HZ \ Dspll.HS_DIVIDER_MIN

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        Public ReadOnly Property UseNarrowband() As Boolean
            Get
                Return _chipType <> ChipTypeOption.Si5365 AndAlso _chipType <> ChipTypeOption.Si5367
            End Get
        End Property

        Public Shared Function IsValidInputFrequency(ByVal chipType As ChipTypeOption, ByVal useNarrowband As Boolean, ByVal frequencyHz As Long) As Status
            Dim narrow As Boolean = useNarrowband OrElse New Range(chipType).UseNarrowband
            Return Check(frequencyHz, If(narrow, CKIN_MIN_NARROWBAND_HZ, CKIN_MIN_WIDEBAND_HZ), CKIN_MAX_HZ)
        End Function

        ''' <summary>
        ''' With frame sync the output may be FS_OUT, a frame-rate clock, so the narrowband floor
        ''' applies on every chip.
        ''' </summary>
        Public Shared Function IsValidOutputFrequency(ByVal chipType As ChipTypeOption, ByVal useNarrowband As Boolean, ByVal useFsync As Boolean, ByVal frequencyHz As Long) As Status
            Dim narrow As Boolean = useNarrowband OrElse useFsync OrElse New Range(chipType).UseNarrowband
            Return Check(frequencyHz, If(narrow, CKOUT_MIN_NARROWBAND_HZ, CKOUT_MIN_WIDEBAND_HZ), CKOUT_MAX_HZ)
        End Function

        Private Shared Function Check(ByVal frequencyHz As Long, ByVal minHz As Long, ByVal maxHz As Long) As Status
            Dim result As New Status()
            result.isFine = frequencyHz >= minHz AndAlso frequencyHz <= maxHz
            If Not result.isFine Then
                result.Feedback = "must be between " & (minHz / 1000000).ToString(Globalization.CultureInfo.InvariantCulture) &
                                  " and " & (maxHz / 1000000).ToString(Globalization.CultureInfo.InvariantCulture) & " MHz"
            End If
            Return result
        End Function

    End Class

End Namespace
