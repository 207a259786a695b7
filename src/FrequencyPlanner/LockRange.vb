Namespace FrequencyPlanner

    ''' <summary>
    ''' With a plan's dividers fixed, the clocks can move only as far as fosc stays inside the VCO
    ''' window: CKINn from FOSC_MIN x N3n / N2 to FOSC_MAX x N3n / N2, CKOUTn from
    ''' FOSC_MIN / (N1_HS x NCn_LS) to FOSC_MAX / (N1_HS x NCn_LS). The result is the text that
    ''' follows the plan.
    ''' </summary>
    Public Class LockRange

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        ''' <summary>
        ''' Lists the counted inputs and outputs. With frame sync, CKIN3 and CKIN4 follow FS_OUT,
        ''' which CKOUT5 gives as CKOUT2 / NC5_LS, so they are not listed.
        ''' </summary>
        Public Function FindRange(ByVal inputCount As Integer, ByVal outputCount As Integer, ByVal plan As FrequencyPlanValuesM) As String
            Dim str As String = "Lock Range (MHz)" & vbCrLf
            Dim n3() As Long = {plan.N31, plan.N32, plan.N33, plan.N34}
            For i As Integer = 1 To Math.Min(inputCount, If(plan.useFSYNC, 2, 4))
                str &= Line("CKIN" & i, n3(i - 1), plan.N2)
            Next
            Dim ncls() As Long = {plan.NC1_LS, plan.NC2_LS, plan.NC3_LS, plan.NC4_LS, plan.NC5_LS}
            For i As Integer = 1 To Math.Min(outputCount, 5)
                If i = 5 AndAlso plan.useFSYNC Then
                    str &= Line("FS_OUT", 1, plan.N1_HS * plan.NC2_LS * plan.NC5_LS)
                Else
                    str &= Line("CKOUT" & i, 1, plan.N1_HS * ncls(i - 1))
                End If
            Next
            Return str & vbCrLf
        End Function

        Public Function FindRange(ByVal plan As FrequencyPlanValuesPin) As String
            Return OneInOneOut(plan.N3, plan.N2_HS * plan.N2_LS, plan.N1_HS * plan.NC_LS)
        End Function

        Public Function FindRange(ByVal plan As FrequencyPlanValuesSi5316) As String
            Return OneInOneOut(plan.N3, plan.N2_HS * plan.N2_LS, plan.N1_HS * plan.NC_LS)
        End Function

        ''' <summary>
        ''' The ranges of a plan whose every output runs at one frequency.
        ''' </summary>
        Private Shared Function OneInOneOut(ByVal n3 As Long, ByVal n2 As Long, ByVal n1 As Long) As String
            Return "Lock Range (MHz)" & vbCrLf & Line("CKIN", n3, n2) & Line("CKOUT", 1, n1) & vbCrLf
        End Function

        ''' <summary>
        ''' The range of a clock that is fosc x multiplier / divisor.
        ''' </summary>
        Private Shared Function Line(ByVal name As String, ByVal multiplier As Long, ByVal divisor As Long) As String
            Dim low As Double = Dspll.FOSC_MIN_HZ / 1000000 * multiplier / divisor
            Dim high As Double = Dspll.FOSC_MAX_HZ / 1000000 * multiplier / divisor
            Return "  " & name & ": " & low.ToString("f6") & " to " & high.ToString("f6") & vbCrLf
        End Function

    End Class

End Namespace
