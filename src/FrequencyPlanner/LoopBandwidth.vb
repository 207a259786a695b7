Namespace FrequencyPlanner

    ''' <summary>
    ''' The loop bandwidths that the BWSEL settings give a plan: BWSEL value k gives f3 / 2^(k + 1),
    ''' and only the bandwidths inside the loop's range (narrowband or wideband, by f3) are listed,
    ''' from the widest to the narrowest.
    ''' </summary>
    Public Class LoopBandwidth

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        Public Function CalculateBandwidths(ByVal plan As FrequencyPlanValuesM) As LoopBandwidthValues
            Return Calculate(plan.f3, Dspll.BWSEL_REG_MAX)
        End Function

        Public Function CalculateBandwidths(ByVal plan As FrequencyPlanValuesPin) As LoopBandwidthValues
            Return Calculate(plan.f3, Dspll.BWSEL_PINS_MAX)
        End Function

        Public Function CalculateBandwidths(ByVal plan As FrequencyPlanValuesSi5316) As LoopBandwidthValues
            Return Calculate(plan.f3, Dspll.BWSEL_PINS_MAX)
        End Function

        ''' <summary>
        ''' The two BWSEL pins, BWSEL1 then BWSEL0, that set k = 3 x BWSEL1 + BWSEL0 with L = 0,
        ''' M = 1, H = 2; "" where k needs more than the pins can set.
        ''' </summary>
        Public Shared Function BwselPins(ByVal k As Integer) As String
            If k > Dspll.BWSEL_PINS_MAX Then Return ""
            Return "LMH".Substring(k \ 3, 1) & "LMH".Substring(k Mod 3, 1)
        End Function

        Private Shared Function Calculate(ByVal f3 As Long, ByVal kMax As Integer) As LoopBandwidthValues
            Dim values As New LoopBandwidthValues()
            Dim wideband As Boolean = f3 >= Dspll.F3_MIN_WIDEBAND_HZ
            Dim bwMin As Long = If(wideband, Dspll.LOOP_BW_MIN_WIDEBAND_HZ, Dspll.LOOP_BW_MIN_NARROWBAND_HZ)
            Dim bwMax As Long = If(wideband, Dspll.LOOP_BW_MAX_WIDEBAND_HZ, Dspll.LOOP_BW_MAX_NARROWBAND_HZ)
            For k As Integer = 0 To kMax
                Dim bw As Long = CLng(Math.Round(f3 / 2 ^ (k + 1)))
                If bw >= bwMin AndAlso bw <= bwMax Then
                    values.Add(bw, k, BwselPins(k))
                End If
            Next
            Return values
        End Function

    End Class

End Namespace
