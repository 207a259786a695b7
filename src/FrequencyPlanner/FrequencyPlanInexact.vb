Namespace FrequencyPlanner

    ''' <summary>
    ''' The inexact search: narrowband plans whose actual CKOUT1 = CKIN1 / N31 x N2 / N1 is within
    ''' MAXIMUM_FOUT_ERROR_PPM of the desired CKIN1 x numerator / denominator, with f3 = CKIN1 / N31
    ''' in whole Hz from MINIMUM_F3_LIMIT_HZ up and fosc inside the VCO window. One plan for each
    ''' N31, N1 and N2, with the largest high-speed dividers; the MAX_PLANS with the smallest error
    ''' are listed, smallest first.
    ''' </summary>
    Public Class FrequencyPlanInexact

        ''' <summary>
        ''' Below this CKOUT1 the planner locks the f3 floor at 16 kHz: N1 then runs into the
        ''' thousands and a lower f3 would multiply the candidates.
        ''' </summary>
        Public Shared CROSS_OVER_FREQ_HZ As Long = 1000000
        Public Shared MINIMUM_F3_LIMIT_HZ As Long = 16000
        Public Shared MAXIMUM_FOUT_ERROR_PPM As Double = 1

        Friend Const MAX_PLANS As Integer = 1000

        Public Function GetFrequencyPlans(ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListInexact
            ' found holds fewer than 2 x MAX_PLANS plans: at that count it keeps its MAX_PLANS best,
            ' and a plan no better than the last of those could no longer be listed.
            Dim found As New List(Of FrequencyPlanValuesInexact)
            Dim worst As Double = Double.MaxValue
            Dim desired As Double = fin * CDbl(numerator) / denominator
            Dim low As Double = desired * (1 - MAXIMUM_FOUT_ERROR_PPM / 1000000.0)
            Dim high As Double = desired * (1 + MAXIMUM_FOUT_ERROR_PPM / 1000000.0)
            Dim g As Long = GCD.ComputeGCD_Iterative(numerator, denominator)
            Dim f3Min As Long = Math.Max(MINIMUM_F3_LIMIT_HZ, Dspll.F3_MIN_NARROWBAND_HZ)
            Dim n1First As Long = Math.Max(1, CLng(Math.Ceiling(Dspll.FOSC_MIN_HZ / high)))
            Dim n1Last As Long = Math.Min(Dspll.HS_DIVIDER_MAX * Dspll.LS_DIVIDER_MAX, CLng(Math.Floor(Dspll.FOSC_MAX_HZ / low)))

            For n31 As Long = Math.Min(fin \ f3Min, Dspll.N3_MAX) To Math.Max(1, (fin + Dspll.F3_MAX_NARROWBAND_HZ - 1) \ Dspll.F3_MAX_NARROWBAND_HZ) Step -1
                If fin Mod n31 <> 0 Then Continue For
                Dim f3 As Long = fin \ n31
                For n1 As Long = n1First To n1Last
                    Dim n1hs As Long = LargestHs(n1, True)
                    If n1hs = 0 Then Continue For
                    Dim n2First As Long = Math.Max(CLng(Math.Ceiling(low * n1 / f3)), (Dspll.FOSC_MIN_HZ + f3 - 1) \ f3)
                    Dim n2Last As Long = Math.Min(CLng(Math.Floor(high * n1 / f3)), Dspll.FOSC_MAX_HZ \ f3)
                    For n2 As Long = n2First To n2Last
                        Dim n2hs As Long = LargestHs(n2, False)
                        If n2hs = 0 Then Continue For
                        Dim p As New FrequencyPlanValuesInexact()
                        p.fin = fin
                        p.foutUser = desired
                        p.foutActual = f3 * CDbl(n2) / n1
                        p.foutError = (p.foutActual - desired) / desired * 1000000.0
                        If Math.Abs(p.foutError) > MAXIMUM_FOUT_ERROR_PPM OrElse Math.Abs(p.foutError) >= worst Then Continue For
                        p.f3 = f3
                        p.fosc = f3 * n2
                        p.N1 = n1
                        p.N1_HS = n1hs
                        p.NC1_LS = n1 \ n1hs
                        p.N2 = n2
                        p.N2_HS = n2hs
                        p.N2_LS = n2 \ n2hs
                        p.N31 = n31
                        p.numerator = numerator \ g
                        p.denominator = denominator \ g
                        found.Add(p)
                        If found.Count = 2 * MAX_PLANS Then
                            found = found.OrderBy(Function(x) Math.Abs(x.foutError)).Take(MAX_PLANS).ToList()
                            worst = Math.Abs(found(MAX_PLANS - 1).foutError)
                        End If
                    Next
                Next
            Next

            Dim plans As New FrequencyPlanListInexact()
            For Each p As FrequencyPlanValuesInexact In found.OrderBy(Function(x) Math.Abs(x.foutError)).Take(MAX_PLANS)
                plans.Add(p)
            Next
            Return plans
        End Function

        ''' <summary>
        ''' The first plan of each fosc, in the order of the list.
        ''' </summary>
        Public Function GetUniqueFoscValues(ByVal plans As FrequencyPlanListInexact) As FrequencyPlanListInexact
            Dim unique As New FrequencyPlanListInexact()
            Dim seen As New HashSet(Of Long)
            For i As Integer = 0 To plans.Count - 1
                If seen.Add(plans.Item(i).fosc) Then unique.Add(plans.Item(i))
            Next
            Return unique
        End Function

        ''' <summary>
        ''' The largest high-speed divider that splits n: for N1 the low-speed part is 1 or even, for
        ''' N2 even; up to 2^20. 0 where none does.
        ''' </summary>
        Friend Shared Function LargestHs(ByVal n As Long, ByVal isN1 As Boolean) As Long
            For hs As Long = Dspll.HS_DIVIDER_MAX To Dspll.HS_DIVIDER_MIN Step -1
                If n Mod hs <> 0 Then Continue For
                Dim ls As Long = n \ hs
                If If(isN1, FrequencyPlanMultiple.IsOutputDivider(ls), FrequencyPlanMultiple.IsFeedbackDivider(ls)) Then Return hs
            Next
            Return 0
        End Function

    End Class

End Namespace
