Namespace FrequencyPlanner

    ''' <summary>
    ''' The exact search. f3 = CKIN1 / N31 in whole Hz, fosc = f3 x N2 inside the VCO window and
    ''' CKOUT1 = fosc / N1 = CKIN1 x numerator / denominator exactly, so N2 / N1 = N31 x numerator /
    ''' denominator. Each other output needs a whole NCn_LS (1 or even) from its ratio to CKOUT1
    ''' (with frame sync, FS_OUT = CKOUT2 / NC5_LS), and each other input a whole N3n from its ratio
    ''' to CKIN1. f3 is searched from the lowest up; for each f3 at most N2_MAX_FIND values of N2 are
    ''' tried, the lowest fosc first, and the search stops once N1_MAX_FIND plans are listed. Every
    ''' split of N1 into N1_HS x NC1_LS and of N2 into N2_HS x N2_LS is a plan, the largest
    ''' high-speed divider first.
    ''' </summary>
    Public Class FrequencyPlanMultiple

        Public N1_MAX_FIND As Integer = 10000
        Public N2_MAX_FIND As Integer = 100

        Public Function FindDividers(ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long, ByVal useNarrowband As Boolean, ByVal useFsync As Boolean, ByVal inputRatios As RatioList, ByVal outputRatios As RatioList) As FrequencyPlanListM
            If useNarrowband Then
                Return Search(fin, numerator, denominator, Dspll.F3_MIN_NARROWBAND_HZ, Dspll.F3_MAX_NARROWBAND_HZ, True, useFsync, inputRatios, outputRatios)
            End If
            Return Search(fin, numerator, denominator, Dspll.F3_MIN_WIDEBAND_HZ, Dspll.F3_MAX_WIDEBAND_HZ, False, useFsync, inputRatios, outputRatios)
        End Function

        ''' <summary>
        ''' The search with the f3 range given: FindDividers and the free-run search use it.
        ''' </summary>
        Friend Function Search(ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long, ByVal f3Min As Long, ByVal f3Max As Long, ByVal useNarrowband As Boolean, ByVal useFsync As Boolean, ByVal inputRatios As RatioList, ByVal outputRatios As RatioList) As FrequencyPlanListM
            Dim plans As New FrequencyPlanListM()
            Dim g As Long = GCD.ComputeGCD_Iterative(numerator, denominator)
            If fin <= 0 OrElse numerator <= 0 OrElse denominator <= 0 OrElse f3Min <= 0 Then Return plans
            Dim num As Long = numerator \ g
            Dim den As Long = denominator \ g
            Dim nc5Fsync As Long = 0
            If useFsync Then
                nc5Fsync = MulDiv(1, outputRatios.GetRatio(5).Denominator, outputRatios.GetRatio(5).Numerator)
                If Not IsOutputDivider(nc5Fsync) Then Return plans
            End If

            For n31 As Long = Math.Min(fin \ f3Min, Dspll.N3_MAX) To Math.Max(1, (fin + f3Max - 1) \ f3Max) Step -1
                If fin Mod n31 <> 0 Then Continue For
                Dim f3 As Long = fin \ n31
                Dim n3(4) As Long
                n3(1) = n31
                Dim inputsFit As Boolean = True
                For i As Integer = 2 To 4
                    n3(i) = MulDiv(n31, inputRatios.GetRatio(i).Numerator, inputRatios.GetRatio(i).Denominator)
                    inputsFit = inputsFit AndAlso n3(i) >= 1 AndAlso n3(i) <= Dspll.N3_MAX
                Next
                If Not inputsFit Then Continue For

                ' N2 = k x a and N1 = k x b, with a / b = N31 x num / den reduced.
                Dim c As Long = GCD.ComputeGCD_Iterative(n31, den)
                Dim b As Long = den \ c
                If num > (Dspll.FOSC_MAX_HZ \ f3) \ (n31 \ c) OrElse b > Dspll.HS_DIVIDER_MAX * Dspll.LS_DIVIDER_MAX Then Continue For
                Dim a As Long = (n31 \ c) * num
                Dim kFirst As Long = (Dspll.FOSC_MIN_HZ + f3 * a - 1) \ (f3 * a)
                Dim kLast As Long = Math.Min(Dspll.FOSC_MAX_HZ \ (f3 * a), kFirst + N2_MAX_FIND - 1)
                For k As Long = kFirst To kLast
                    AddPlans(plans, fin, f3, n3, k * a, k * b, num, den, nc5Fsync, useNarrowband, useFsync, inputRatios, outputRatios)
                    If plans.Count >= N1_MAX_FIND Then Return plans
                Next
            Next
            Return plans
        End Function

        Private Shared Sub AddPlans(ByVal plans As FrequencyPlanListM, ByVal fin As Long, ByVal f3 As Long, ByVal n3() As Long, ByVal n2 As Long, ByVal n1 As Long,
                                    ByVal num As Long, ByVal den As Long, ByVal nc5Fsync As Long, ByVal useNarrowband As Boolean, ByVal useFsync As Boolean,
                                    ByVal inputRatios As RatioList, ByVal outputRatios As RatioList)
            For n1hs As Long = Dspll.HS_DIVIDER_MAX To Dspll.HS_DIVIDER_MIN Step -1
                If n1 Mod n1hs <> 0 Then Continue For
                Dim nc(5) As Long
                nc(1) = n1 \ n1hs
                Dim outputsFit As Boolean = IsOutputDivider(nc(1))
                For i As Integer = 2 To 5
                    If useFsync AndAlso i = 5 Then
                        nc(5) = nc5Fsync
                    Else
                        nc(i) = MulDiv(nc(1), outputRatios.GetRatio(i).Denominator, outputRatios.GetRatio(i).Numerator)
                    End If
                    outputsFit = outputsFit AndAlso IsOutputDivider(nc(i))
                Next
                If Not outputsFit Then Continue For

                For n2hs As Long = Dspll.HS_DIVIDER_MAX To Dspll.HS_DIVIDER_MIN Step -1
                    If n2 Mod n2hs <> 0 OrElse Not IsFeedbackDivider(n2 \ n2hs) Then Continue For
                    Dim p As New FrequencyPlanValuesM()
                    p.f3 = f3
                    p.fosc = f3 * n2
                    p.fin1 = fin
                    p.fin2 = f3 * n3(2)
                    p.fin3 = f3 * n3(3)
                    p.fin4 = f3 * n3(4)
                    p.N31 = n3(1)
                    p.N32 = n3(2)
                    p.N33 = n3(3)
                    p.N34 = n3(4)
                    p.N1 = n1
                    p.N1_HS = n1hs
                    p.N2 = n2
                    p.N2_HS = n2hs
                    p.N2_LS = n2 \ n2hs
                    p.NC1_LS = nc(1)
                    p.NC2_LS = nc(2)
                    p.NC3_LS = nc(3)
                    p.NC4_LS = nc(4)
                    p.NC5_LS = nc(5)
                    p.fout1 = CLng(p.fosc / (n1hs * nc(1)))
                    p.fout2 = CLng(p.fosc / (n1hs * nc(2)))
                    p.fout3 = CLng(p.fosc / (n1hs * nc(3)))
                    p.fout4 = CLng(p.fosc / (n1hs * nc(4)))
                    p.fout5 = CLng(p.fosc / (n1hs * If(useFsync, nc(2), 1L) * nc(5)))
                    p.numerator = num
                    p.denominator = den
                    p.inputRatios = inputRatios.Clone()
                    p.outputRatios = outputRatios.Clone()
                    p.useFSYNC = useFsync
                    p.useNarrowband = useNarrowband
                    plans.Add(p)
                Next
            Next
        End Sub

        ''' <summary>
        ''' NCn_LS is 1 or even, up to 2^20.
        ''' </summary>
        Friend Shared Function IsOutputDivider(ByVal n As Long) As Boolean
            Return n = 1 OrElse (n > 0 AndAlso n Mod 2 = 0 AndAlso n <= Dspll.LS_DIVIDER_MAX)
        End Function

        ''' <summary>
        ''' N2_LS is even, up to 2^20.
        ''' </summary>
        Friend Shared Function IsFeedbackDivider(ByVal n As Long) As Boolean
            Return n > 0 AndAlso n Mod 2 = 0 AndAlso n <= Dspll.LS_DIVIDER_MAX
        End Function

        ''' <summary>
        ''' value x multiplier / divisor where that is whole, else 0.
        ''' </summary>
        Private Shared Function MulDiv(ByVal value As Long, ByVal multiplier As Long, ByVal divisor As Long) As Long
            If divisor <= 0 OrElse multiplier <= 0 OrElse (value * multiplier) Mod divisor <> 0 Then Return 0
            Return value * multiplier \ divisor
        End Function

    End Class

End Namespace
