''' <summary>
''' The register-controlled planner (frmFrequencyPlannerInexact2) driven from the main form, and
''' the rules of its searches: Range, FrequencyPlanMultiple and FrequencyPlanInexact.
''' </summary>
Public Class RegisterPlannerTests

    ''' <summary>
    ''' Sets CKIN1 (MHz) and the CKOUT1 / CKIN1 ratio on the Configuration panel and calculates CKOUT1.
    ''' </summary>
    Friend Shared Sub SetCkin1(ByVal freqs As cltRatioWithReduce, ByVal mhz As Decimal, ByVal num As Long, ByVal den As Long)
        freqs.nudFin.Value = mhz
        freqs.nudNumerator.Value = num
        freqs.nudDenominator.Value = den
        freqs.btnCalOutput.PerformClick()
    End Sub

    <Fact>
    Public Sub ExactPlanWithTwoInputsAndTwoOutputsReachesTheMainForm()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338)
        Try
            Dim results As String = ""
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    SetCkin1(dlg.ctlFreqs, 19.44D, 8, 1)
                    dlg.btnNextConfiguration.PerformClick()
                    dlg.CtlRatioIn2.nudDenominator.Value = 2
                    dlg.btnNextInputs.PerformClick()
                    dlg.CtlRatioOut2.nudDenominator.Value = 4
                    dlg.btnNextOutputs.PerformClick()
                    Assert.True(dlg.pResults.Visible)
                    results = dlg.rtbAnswer.Text
                    dlg.btnOk.PerformClick()
                End Sub)
            For Each line As String In {"CKIN2: 9.720000", "CKOUT2: 38.880000", "CKOUT1 to CKIN1: 8 / 1", "N31: 9720", "N32: 4860", "f3: 0.002000 MHz"}
                Assert.Contains(line, main.rtbPlan.Text)
            Next
            Assert.Contains("Part Number: Si5338C-C-GQ", main.rtbPlan.Text)
            Assert.Contains("(BWSEL_REG = ", main.rtbPlan.Text)
            Assert.Contains("Lock Range (MHz)", results)
            Assert.Contains("Phase Offset Resolution", results)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checks a plan against the DSPLL model: f3, fosc, the dividers' ranges and every clock.
    ''' </summary>
    Private Shared Sub AssertModel(ByVal p As FrequencyPlanValuesM, ByVal f3Min As Long, ByVal f3Max As Long)
        Assert.Equal(p.fin1, p.f3 * p.N31)
        Assert.InRange(p.f3, f3Min, f3Max)
        Assert.Equal(p.fosc, p.f3 * p.N2)
        Assert.InRange(p.fosc, Dspll.FOSC_MIN_HZ, Dspll.FOSC_MAX_HZ)
        Assert.Equal(p.N2, p.N2_HS * p.N2_LS)
        Assert.Equal(0L, p.N2_LS Mod 2)
        Assert.Equal(p.N1, p.N1_HS * p.NC1_LS)
        For Each hs As Long In {p.N1_HS, p.N2_HS}
            Assert.InRange(hs, Dspll.HS_DIVIDER_MIN, Dspll.HS_DIVIDER_MAX)
        Next
        ' CKOUT1 = CKIN1 x num / den exactly: fosc x den = CKIN1 x num x N1.
        Assert.Equal(p.fosc * p.denominator, p.fin1 * p.numerator * p.N1)
        Dim nc() As Long = {p.NC1_LS, p.NC2_LS, p.NC3_LS, p.NC4_LS, p.NC5_LS}
        For Each n As Long In nc
            Assert.True(n = 1 OrElse (n Mod 2 = 0 AndAlso n <= Dspll.LS_DIVIDER_MAX), "NC_LS " & n)
        Next
        Dim fout() As Long = {p.fout1, p.fout2, p.fout3, p.fout4}
        Dim n3() As Long = {p.N31, p.N32, p.N33, p.N34}
        Dim fin() As Long = {p.fin1, p.fin2, p.fin3, p.fin4}
        For i As Integer = 2 To 4
            ' CKOUTn = CKOUT1 x ratio and CKINn = CKIN1 x ratio, through whole dividers.
            Dim r As Ratio = p.outputRatios.GetRatio(i)
            Assert.Equal(nc(0) * r.Denominator, nc(i - 1) * r.Numerator)
            Assert.Equal(p.fosc \ (p.N1_HS * nc(i - 1)), fout(i - 1))
            r = p.inputRatios.GetRatio(i)
            Assert.Equal(p.N31 * r.Numerator, n3(i - 1) * r.Denominator)
            Assert.Equal(p.f3 * n3(i - 1), fin(i - 1))
        Next
    End Sub

    <Fact>
    Public Sub ExactSearchListsOnlyPlansOfTheModelWithinItsCaps()
        Dim search As New FrequencyPlanMultiple() With {.N1_MAX_FIND = 10000, .N2_MAX_FIND = 100}
        Dim ins As New RatioList(False)
        ins.SetRatio(2, New Ratio(1, 2))
        ins.SetRatio(4, New Ratio(3, 1))
        Dim outs As New RatioList(True)
        outs.SetRatio(2, New Ratio(1, 4))
        outs.SetRatio(3, New Ratio(2, 5))
        Dim plans As FrequencyPlanListM = search.FindDividers(19440000, 16, 2, True, False, ins, outs)
        Assert.InRange(plans.Count, 100, 10000)
        Dim lastF3 As Long = 0
        For i As Integer = 0 To plans.Count - 1
            Dim p As FrequencyPlanValuesM = plans.Item(i)
            AssertModel(p, Dspll.F3_MIN_NARROWBAND_HZ, Dspll.F3_MAX_NARROWBAND_HZ)
            Assert.Equal(New Long() {8, 1}, New Long() {p.numerator, p.denominator})
            Assert.True(p.f3 >= lastF3, "f3 is searched from the lowest up")
            lastF3 = p.f3
            Assert.True(p.useNarrowband AndAlso Not p.useFSYNC)
        Next
        ' The caller's lists are cloned into each plan.
        Assert.NotSame(outs, plans.Item(0).outputRatios)
        Assert.Equal("2 / 5", plans.Item(0).outputRatios.GetRatio(3).ToString())

        ' The cap on plans, and the cap on N2 values tried for each f3.
        search.N1_MAX_FIND = 50
        Assert.InRange(search.FindDividers(19440000, 8, 1, True, False, ins, outs).Count, 50, 50 + 64)
        search.N1_MAX_FIND = 10000
        search.N2_MAX_FIND = 1
        Dim one As FrequencyPlanListM = search.FindDividers(19440000, 8, 1, True, False, ins, outs)
        Dim n2PerF3 = Enumerable.Range(0, one.Count).GroupBy(Function(i) one.Item(i).f3, Function(i) one.Item(i).N2)
        Assert.True(n2PerF3.All(Function(g) g.Distinct().Count() = 1))

        ' Wideband: f3 from 10 MHz. Frame sync: FS_OUT = CKOUT2 / NC5_LS.
        search.N2_MAX_FIND = 100
        Dim wide As FrequencyPlanListM = search.FindDividers(19440000, 8, 1, False, False, New RatioList(False), New RatioList(True))
        Assert.True(wide.Count > 0)
        For i As Integer = 0 To wide.Count - 1
            AssertModel(wide.Item(i), Dspll.F3_MIN_WIDEBAND_HZ, Dspll.F3_MAX_WIDEBAND_HZ)
        Next
        Dim fsOuts As New RatioList(True)
        fsOuts.SetRatio(5, New Ratio(1, 8))
        Dim fs As FrequencyPlanValuesM = search.FindDividers(19440000, 8, 1, True, True, New RatioList(False), fsOuts).Item(0)
        Assert.Equal(8L, fs.NC5_LS)
        Assert.Equal(fs.fout2 \ 8, fs.fout5)

        ' Large mutually prime numbers leave no f3 in range, and an odd NC5_LS no plan.
        Assert.Equal(0, search.FindDividers(19440000, 999983, 999979, True, False, New RatioList(False), New RatioList(True)).Count)
        fsOuts.SetRatio(5, New Ratio(1, 3))
        Assert.Equal(0, search.FindDividers(19440000, 8, 1, True, True, New RatioList(False), fsOuts).Count)
    End Sub

End Class
