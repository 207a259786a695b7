Namespace FrequencyPlanner

    ''' <summary>
    ''' The free-run search: plans exact for CKIN1 (f3 from MINIMUM_F3_LIMIT_HZ, narrowband), one for
    ''' each N31, N1 and N2 with the largest high-speed dividers, whose free-run CKOUT1 from the
    ''' XA-XB input, XA-XB / N32 x N2 / N1 with N32 = Round(XA-XB / f3), is within
    ''' MAXIMUM_FOUT_ERROR_PPM of the desired CKIN1 x numerator / denominator; smallest error first,
    ''' at most FrequencyPlanInexact.MAX_PLANS.
    ''' </summary>
    Public Class FrequencyPlanFreeRun

        Public Shared MAXIMUM_FOUT_ERROR_PPM As Double = 1
        Public Shared MINIMUM_F3_LIMIT_HZ As Long = 16000

        ''' <summary>
        ''' The XA-XB bands in the order of the planner's list: 163-180, 109-125.5, 55-61, 37-41 MHz.
        ''' </summary>
        Public Enum XAXBFreqBandType
            FREQ_BAND0
            FREQ_BAND1
            FREQ_BAND2
            FREQ_BAND3
        End Enum

        Friend Shared ReadOnly BAND_LOW_HZ() As Long = {163000000, 109000000, 55000000, 37000000}
        Friend Shared ReadOnly BAND_HIGH_HZ() As Long = {180000000, 125500000, 61000000, 41000000}

        Public Function GetFrequencyPlans(ByVal xaxbHz As Long, ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListFreeRun
            Return Evaluate(ExactPlans(fin, numerator, denominator), New Long() {xaxbHz}, fin, numerator, denominator)
        End Function

        ''' <summary>
        ''' The XA-XB values tried are those that make the free-run CKOUT1 of some plan exact: for
        ''' each f3 of the plans, the multiple of f3 nearest the middle of the band, where it lies in
        ''' the band. Every plan is measured at every such value.
        ''' </summary>
        Public Function GetFrequencyPlansXAXBRange(ByVal band As XAXBFreqBandType, ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListFreeRun
            Dim plans As List(Of FrequencyPlanValuesM) = ExactPlans(fin, numerator, denominator)
            Dim low As Long = BAND_LOW_HZ(band)
            Dim high As Long = BAND_HIGH_HZ(band)
            Dim xaxbs As New List(Of Long)
            For Each p As FrequencyPlanValuesM In plans
                Dim xaxb As Long = CLng(Math.Round((low + high) / 2 / p.f3)) * p.f3
                If xaxb >= low AndAlso xaxb <= high AndAlso Not xaxbs.Contains(xaxb) Then xaxbs.Add(xaxb)
            Next
            Return Evaluate(plans, xaxbs, fin, numerator, denominator)
        End Function

        ''' <summary>
        ''' The exact plans for CKIN1, the first (largest high-speed dividers) of each N31, N1, N2.
        ''' </summary>
        Private Shared Function ExactPlans(ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As List(Of FrequencyPlanValuesM)
            Dim search As New FrequencyPlanMultiple()
            Dim all As FrequencyPlanListM = search.Search(fin, numerator, denominator, Math.Max(MINIMUM_F3_LIMIT_HZ, Dspll.F3_MIN_NARROWBAND_HZ),
                                                          Dspll.F3_MAX_NARROWBAND_HZ, True, False, New RatioList(False), New RatioList(True))
            Dim plans As New List(Of FrequencyPlanValuesM)
            Dim seen As New HashSet(Of String)
            For i As Integer = 0 To all.Count - 1
                Dim p As FrequencyPlanValuesM = all.Item(i)
                If seen.Add(p.N31 & "/" & p.N1 & "/" & p.N2) Then plans.Add(p)
            Next
            Return plans
        End Function

        Private Shared Function Evaluate(ByVal plans As List(Of FrequencyPlanValuesM), ByVal xaxbs As IEnumerable(Of Long), ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListFreeRun
            Dim found As New List(Of FrequencyPlanValuesFreeRun)
            Dim desired As Double = fin * CDbl(numerator) / denominator
            For Each xaxb As Long In xaxbs
                For Each p As FrequencyPlanValuesM In plans
                    Dim n32 As Long = CLng(Math.Round(xaxb / p.f3))
                    If n32 < 1 OrElse n32 > Dspll.N3_MAX Then Continue For
                    Dim r As New FrequencyPlanValuesFreeRun()
                    r.foutActual = xaxb / n32 * p.N2 / p.N1
                    r.foutError = (r.foutActual - desired) / desired * 1000000.0
                    If Math.Abs(r.foutError) > MAXIMUM_FOUT_ERROR_PPM Then Continue For
                    r.fin = fin
                    r.foutUser = desired
                    r.ratio = r.foutActual / xaxb
                    r.xaxbFreq = xaxb
                    r.f3 = p.f3
                    r.fosc = p.fosc
                    r.N1 = p.N1
                    r.N1_HS = p.N1_HS
                    r.N2 = p.N2
                    r.N2_HS = p.N2_HS
                    r.N2_LS = p.N2_LS
                    r.N31 = p.N31
                    r.N32 = n32
                    r.NC1_LS = p.NC1_LS
                    r.numerator = p.numerator
                    r.denominator = p.denominator
                    found.Add(r)
                Next
            Next
            Dim list As New FrequencyPlanListFreeRun()
            For Each r As FrequencyPlanValuesFreeRun In found.OrderBy(Function(x) Math.Abs(x.foutError)).Take(FrequencyPlanInexact.MAX_PLANS)
                list.Add(r)
            Next
            Return list
        End Function

    End Class

End Namespace
