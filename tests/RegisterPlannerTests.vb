''' <summary>
''' The register-controlled planner (frmFrequencyPlannerInexact2) driven from the main form, and
''' the rules of its searches: Range, FrequencyPlanMultiple and FrequencyPlanInexact.
''' </summary>
Public Class RegisterPlannerTests

    ''' <summary>
    ''' Sets CKIN1 (MHz) and the CKOUT1 / CKIN1 ratio on the Configuration panel and calculates CKOUT1.
    ''' </summary>
    Friend Shared Sub SetCkin1(ByVal freqs As cltRatioWithReduce, ByVal mhz As Decimal, ByVal num As Long, ByVal den As Long)
        ' nudFin takes MHz. btnCalOutput then derives CKOUT1 = CKIN1 x num / den, e.g. 19.44 x 8 /
        ' 1 = 155.52 MHz. The free-run tests use this same helper.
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
                    ' Exact path: CKOUT1 = 155.52 MHz, with CKIN2 and CKOUT2 set through their
                    ' ratio controls on the next panels.
                    SetCkin1(dlg.ctlFreqs, 19.44D, 8, 1)
                    dlg.btnNextConfiguration.PerformClick()
                    ' CKIN2 = CKIN1 x 1 / 2 = 9.72 MHz, and below, CKOUT2 = CKOUT1 x 1 / 4 = 38.88
                    ' MHz.
                    dlg.CtlRatioIn2.nudDenominator.Value = 2
                    dlg.btnNextInputs.PerformClick()
                    dlg.CtlRatioOut2.nudDenominator.Value = 4
                    dlg.btnNextOutputs.PerformClick()
                    Assert.True(dlg.pResults.Visible)
                    results = dlg.rtbAnswer.Text
                    dlg.btnOk.PerformClick()
                End Sub)
            ' The exact search starts from the lowest f3, here 2 kHz. That gives N31 = 19.44 MHz /
            ' 2 kHz = 9720 and N32 = 9.72 MHz / 2 kHz = 4860.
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

    <Fact>
    Public Sub InexactPlanIsChosenFromTheTableAndSavedAsCsv()
        ' Si5338A shows the force-inexact option, which Si5338 hides.
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338A)
        Dim csv As String = IO.Path.GetTempFileName()
        Try
            Dim rows, uniqueRows As Integer
            Dim lines() As String = Nothing
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    Assert.True(dlg.cbxForceInexact.Visible)
                    dlg.cbxForceInexact.Checked = True
                    ' 1000 / 999 makes the desired CKOUT1 19.44 MHz x 1000 / 999 ≈ 19459459.459
                    ' Hz, the CSV's second column.
                    SetCkin1(dlg.ctlFreqs, 19.44D, 1000, 999)
                    dlg.btnNextConfiguration.PerformClick()
                    Assert.True(dlg.pSearchRefinements.Visible)
                    ' With unique fosc the list shrinks to 14 of the 25 plans.
                    dlg.cbxEnableUniqueFosc.Checked = True
                    dlg.btnNextSearch.PerformClick()
                    uniqueRows = CType(dlg.dgPlans.DataSource, DataTable).Rows.Count
                    ' Back to the refinements, then a second search without unique fosc gives the
                    ' full list.
                    dlg.btnBackPlans.PerformClick()
                    dlg.cbxEnableUniqueFosc.Checked = False
                    dlg.btnNextSearch.PerformClick()
                    Dim table As DataTable = CType(dlg.dgPlans.DataSource, DataTable)
                    rows = table.Rows.Count
                    ' Column 2 holds the error text. The smallest error, -0.024414 ppm, comes
                    ' first.
                    Assert.Equal("-0.024414", CStr(table.Rows(0)(2)).Trim())
                    ' nudChoice cannot go past the last table row.
                    Assert.Equal(CDec(rows), dlg.nudChoice.Maximum)
                    ' Save writes the list the form holds; the file dialog itself is modal.
                    Dim answers As FrequencyPlanListInexact = CType(GetType(frmFrequencyPlannerInexact2).GetField("_answers",
                        Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg), FrequencyPlanListInexact)
                    answers.SaveToCSVFile(csv)
                    lines = IO.File.ReadAllLines(csv)
                    ' Choice 2 is answers.Item(1), because the choice counts from 1 and the list
                    ' from 0.
                    dlg.nudChoice.Value = 2
                    dlg.btnNextPlans.PerformClick()
                    Assert.Equal(answers.Item(1).N31, CLng(dlg.CtlN31.N3))
                    dlg.btnNextN3.PerformClick()
                    ' The NCn_LS panel also receives the chosen plan's divider, not the first
                    ' plan's.
                    Assert.Equal(answers.Item(1).NC1_LS, CLng(dlg.CtlNC1LS.LowSpeedDivider))
                    dlg.btnNextNCLS.PerformClick()
                    Assert.True(dlg.pResults.Visible)
                    dlg.btnOk.PerformClick()
                End Sub)
            ' 25 rows in the table and 14 with unique fosc, as the two searches above produced.
            Assert.Equal(25, rows)
            Assert.Equal(14, uniqueRows)
            Assert.Equal(rows + 1, lines.Length)
            Assert.StartsWith("CKIN1 (Hz),Desired CKOUT1 (Hz),Actual CKOUT1 (Hz),Error (ppm),f3 (Hz)", lines(0))
            ' The later values fit fosc = f3 x N2 and actual CKOUT1 = fosc / N1: 20250 x 246006 =
            ' 4981621500, and 4981621500 / 256 ≈ 19459458.984. The error is (19459458.984 -
            ' 19459459.459) / 19.459459 ≈ -0.0244 ppm.
            Assert.StartsWith("19440000,19459459.459,19459458.984,-0.024414,20250,4981621500,256,8,32,246006,", lines(1))
            Assert.Contains("Inexact Mode Details:", main.rtbPlan.Text)
            Assert.Contains("Error between Actual and Desired CKOUT1 Frequency: -0.024414 ppm", main.rtbPlan.Text)
            Assert.Contains("Part Number: Si5338AC-C-GQ", main.rtbPlan.Text)
        Finally
            main.Close()
            IO.File.Delete(csv)
        End Try
    End Sub

    <Fact>
    Public Sub FrameSyncPlanTakesFsOutFromCkout2AndCkin3And4FromTheirRates()
        ' Si5351A shows the FSYNC option on the Configuration panel.
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5351A)
        Try
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    Assert.True(dlg.cbxEnableFSYNC.Visible)
                    dlg.cbxEnableFSYNC.Checked = True
                    SetCkin1(dlg.ctlFreqs, 19.44D, 8, 1)
                    dlg.btnNextConfiguration.PerformClick()
                    dlg.btnNextInputs.PerformClick()
                    ' CKOUT2 = 1244.16 MHz over 600000 is a valid FS_OUT, but NC5_LS is limited to 19 bits.
                    dlg.CtlRatioOut2.nudNumerator.Value = 8
                    dlg.CtlNCLSFsyncWithMath1.LowSpeedDivider = 600000
                    ' ShowsMessage clicks Next and closes the message box it raises. True means
                    ' the 600000 divider was refused.
                    Assert.True(ShowsMessage(AddressOf dlg.btnNextOutputs.PerformClick))
                    ' The refusal keeps the dialog on the outputs panel so the values can be
                    ' corrected.
                    Assert.True(dlg.pOutputs.Visible)
                    ' CKOUT2 = 155.52 MHz / 4 = 38.88 MHz, and FS_OUT = 38.88 MHz / 4860 = 8 kHz
                    ' with an even NC5_LS.
                    dlg.CtlRatioOut2.nudNumerator.Value = 1
                    dlg.CtlRatioOut2.nudDenominator.Value = 4
                    dlg.CtlNCLSFsyncWithMath1.LowSpeedDivider = 4860
                    dlg.btnNextOutputs.PerformClick()
                    Assert.True(dlg.pCkinrate.Visible)
                    ' Rate index 3 gives CKIN3 = 8 x FS_OUT = 64 kHz, printed as "Divide by 8".
                    ' CKIN4 keeps a rate of 1, i.e. 8 kHz.
                    dlg.ckinrate3.cbxCkinrate.SelectedIndex = 3
                    ' Back and Next again keep CKIN3 at its rate times FS_OUT.
                    dlg.btnBackCkinrate.PerformClick()
                    dlg.btnNextOutputs.PerformClick()
                    ' Checked after Back and Next, so re-entering the outputs panel must not reset
                    ' CKIN3.
                    Assert.Equal("0.064000", dlg.ckinrate3.tbxCkin.Text)
                    dlg.btnNextCkinrate.PerformClick()
                    Assert.True(dlg.pResults.Visible)
                    Assert.Contains("FS_OUT: 0.008000", dlg.rtbAnswer.Text)
                    dlg.btnOk.PerformClick()
                End Sub)
            For Each line As String In {"CKOUT2: 38.880000", "FS_OUT to CKOUT2: 1 / 4860", "FS_OUT: 0.008000", "NC5_LS: 4860",
                                        "CKIN3: 0.064000", "CKIN4: 0.008000", "CLKIN3RATE: Divide by 8", "CLKIN4RATE: Divide by 1"}
                Assert.Contains(line, main.rtbPlan.Text)
            Next
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FreeRunOptionOfTheInexactPathMakesCkin2TheXaxbInput()
        ' Si5340 offers both force-inexact and the free-run option on the inexact path.
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5340)
        Try
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    dlg.cbxForceInexact.Checked = True
                    SetCkin1(dlg.ctlFreqs, 19.44D, 1000, 999)
                    dlg.btnNextConfiguration.PerformClick()
                    ' Free run makes CKIN2 the XA-XB input, so N32 is typed in by hand.
                    dlg.cbxEnableFreeRunMode.Checked = True
                    dlg.btnNextSearch.PerformClick()
                    dlg.btnNextPlans.PerformClick()
                    Assert.True(dlg.lblFreeRunNote.Visible)
                    ' Row 1 has f3 = 20250 Hz: N32 = Round(114.285 MHz / f3) = 5644.
                    dlg.CtlN32.N3 = 5644
                    dlg.btnNextN3.PerformClick()
                    dlg.btnNextNCLS.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            Assert.Contains("Free Run Mode Enabled (FREE_RUN_EN = 1)", main.rtbPlan.Text)
            ' XA-XB = f3 x N32 = 20250 x 5644 = 114291000 Hz. This differs from the 114.285 MHz
            ' used to choose N32, because N32 is whole.
            Assert.Contains("XA-XB Frequency: 114.291000 MHz", main.rtbPlan.Text)
            Assert.Contains("N32: 5644", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The planners give the N3 controls a plan's f3 on the plans panel, which on Windows can come
    ''' before the control on the hidden N3 panel loads.
    ''' </summary>
    <Fact>
    Public Sub N3ControlKeepsAnF3GivenBeforeItLoads()
        ' F3_Hz and N3 are set before the control sits on a shown form. Showing it must still give
        ' CKIN = 20250 x 5644 Hz and f3 in MHz with six decimals.
        Dim host As New Form()
        Dim n3 As New ctlN3WithMath()
        n3.F3_Hz = 20250
        n3.N3 = 5644
        host.Controls.Add(n3)
        Try
            host.Show()
            Assert.Equal(114291000L, n3.CKIN_Hz)
            Assert.Equal("0.020250", n3.tbxF3.Text)
        Finally
            host.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RatioWithNoExactPlanOnAChipWithoutInexactShowsTheNoPlanText()
        ' Si5338 hides force-inexact. The ratio 999983 / 999979 has no exact plan, so the results
        ' panel shows the no-plan text.
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338)
        Try
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    Assert.False(dlg.cbxForceInexact.Visible)
                    SetCkin1(dlg.ctlFreqs, 19.44D, 999983, 999979)
                    dlg.btnNextConfiguration.PerformClick()
                    dlg.btnNextInputs.PerformClick()
                    dlg.btnNextOutputs.PerformClick()
                    Assert.True(dlg.pResults.Visible)
                    Assert.StartsWith("No answer is available for the provided inputs.", dlg.rtbAnswer.Text)
                    Assert.Contains("The lower bound for F3 is 2 kHz", dlg.rtbAnswer.Text)
                    ' OK stays disabled, so only Cancel leaves, and the main form stays empty.
                    Assert.False(dlg.btnOk.Enabled)
                    dlg.btnCancel3.PerformClick()
                End Sub)
            Assert.Equal("", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RangeGivesEachChipItsBandsLimits()
        ' Si5338 and Si5341 use the narrowband limits; Si5367 does not.
        Assert.True(New Range(ChipTypeOption.Si5338).UseNarrowband)
        Assert.True(New Range(ChipTypeOption.Si5341).UseNarrowband)
        Assert.False(New Range(ChipTypeOption.Si5367).UseNarrowband)

        ' Both bounds are inclusive: 2000 Hz and 710 MHz pass, 1999 Hz fails, and the feedback
        ' quotes the range in MHz.
        Assert.True(Range.IsValidInputFrequency(ChipTypeOption.Si5338, False, 2000).isFine)
        Assert.True(Range.IsValidInputFrequency(ChipTypeOption.Si5338, False, 710000000).isFine)
        Dim low As Status = Range.IsValidInputFrequency(ChipTypeOption.Si5338, False, 1999)
        Assert.False(low.isFine)
        Assert.Equal("must be between 0.002 and 710 MHz", low.Feedback)
        Assert.Equal("must be between 10 and 710 MHz", Range.IsValidInputFrequency(ChipTypeOption.Si5367, False, 5000000).Feedback)
        ' With the second argument true, 5 MHz passes for Si5367 even though it is below the 10
        ' MHz floor reported when the argument is false.
        Assert.True(Range.IsValidInputFrequency(ChipTypeOption.Si5367, True, 5000000).isFine)

        Assert.True(Range.IsValidOutputFrequency(ChipTypeOption.Si5338, False, False, 1417500000).isFine)
        ' One hertz above 1417.5 MHz fails.
        Assert.Equal("must be between 0.002 and 1417.5 MHz", Range.IsValidOutputFrequency(ChipTypeOption.Si5338, False, False, 1417500001).Feedback)
        Assert.False(Range.IsValidOutputFrequency(ChipTypeOption.Si5367, False, False, 8000).isFine)
        ' Likewise, the third argument lets 8 kHz pass as an Si5367 output.
        Assert.True(Range.IsValidOutputFrequency(ChipTypeOption.Si5367, False, True, 8000).isFine)
    End Sub

    <Fact>
    Public Sub InexactSearchKeepsThePpmLimitAndF3FloorSmallestErrorFirst()
        Dim search As New FrequencyPlanInexact()
        Try
            ' Shared limits, restored in Finally to 1 ppm and 16 kHz.
            FrequencyPlanInexact.MAXIMUM_FOUT_ERROR_PPM = 5
            FrequencyPlanInexact.MINIMUM_F3_LIMIT_HZ = 16000
            ' The desired CKOUT1 is 19.44 MHz x 999983 / 999979, about 19.440078 MHz.
            Dim desired As Double = 19440000.0 * 999983 / 999979
            Dim plans As FrequencyPlanListInexact = search.GetFrequencyPlans(19440000, 999983, 999979)
            ' At 5 ppm exactly MAX_PLANS plans come back, the list's cap.
            Assert.Equal(FrequencyPlanInexact.MAX_PLANS, plans.Count)
            Dim lastError As Double = 0
            For i As Integer = 0 To plans.Count - 1
                Dim p As FrequencyPlanValuesInexact = plans.Item(i)
                Assert.Equal(19440000L, p.f3 * p.N31)
                Assert.InRange(p.f3, 16000L, Dspll.F3_MAX_NARROWBAND_HZ)
                Assert.Equal(p.fosc, p.f3 * p.N2)
                Assert.InRange(p.fosc, Dspll.FOSC_MIN_HZ, Dspll.FOSC_MAX_HZ)
                Assert.Equal(p.N1, p.N1_HS * p.NC1_LS)
                Assert.True(p.NC1_LS = 1 OrElse p.NC1_LS Mod 2 = 0)
                Assert.Equal(p.N2, p.N2_HS * p.N2_LS)
                Assert.Equal(0L, p.N2_LS Mod 2)
                ' Actual CKOUT1 is fosc / N1, compared to six decimal places.
                Assert.Equal(p.fosc / p.N1, p.foutActual, 6)
                Assert.Equal((p.foutActual - desired) / desired * 1000000.0, p.foutError, 9)
                ' The previous absolute error is the lower bound, so the list runs from smallest
                ' error to largest and never exceeds 5 ppm.
                Assert.InRange(Math.Abs(p.foutError), lastError, 5)
                lastError = Math.Abs(p.foutError)
            Next

            ' Unique fosc: the first (smallest error) plan of each fosc.
            Dim unique As FrequencyPlanListInexact = search.GetUniqueFoscValues(plans)
            ' GroupBy keeps groups in order of first appearance and keeps list order inside each
            ' group. The expected list is therefore the smallest-error plan of each fosc, in list
            ' order.
            Dim firsts = Enumerable.Range(0, plans.Count).Select(Function(i) plans.Item(i)).GroupBy(Function(p) p.fosc).Select(Function(g) g.First()).ToList()
            Assert.Equal(firsts, Enumerable.Range(0, unique.Count).Select(Function(i) unique.Item(i)).ToList())

            ' A higher f3 floor and a 0.001 ppm limit may leave few or no plans. All is true on an
            ' empty list, so this checks only that nothing outside the limits comes back.
            FrequencyPlanInexact.MINIMUM_F3_LIMIT_HZ = 100000
            FrequencyPlanInexact.MAXIMUM_FOUT_ERROR_PPM = 0.001
            Dim narrow As FrequencyPlanListInexact = search.GetFrequencyPlans(19440000, 999983, 999979)
            Assert.True(Enumerable.Range(0, narrow.Count).All(Function(i) narrow.Item(i).f3 >= 100000 AndAlso Math.Abs(narrow.Item(i).foutError) <= 0.001))
        Finally
            FrequencyPlanInexact.MAXIMUM_FOUT_ERROR_PPM = 1
            FrequencyPlanInexact.MINIMUM_F3_LIMIT_HZ = 16000
        End Try
    End Sub

    ''' <summary>
    ''' Checks a plan against the DSPLL model: f3, fosc, the dividers' ranges and every clock.
    ''' </summary>
    Private Shared Sub AssertModel(ByVal p As FrequencyPlanValuesM, ByVal f3Min As Long, ByVal f3Max As Long)
        ' f3 must divide CKIN1 exactly.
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
            ' Every NC_LS, FS_OUT's NC5_LS included, is 1 or an even number no greater than
            ' LS_DIVIDER_MAX.
            Assert.True(n = 1 OrElse (n Mod 2 = 0 AndAlso n <= Dspll.LS_DIVIDER_MAX), "NC_LS " & n)
        Next
        Dim fout() As Long = {p.fout1, p.fout2, p.fout3, p.fout4}
        Dim n3() As Long = {p.N31, p.N32, p.N33, p.N34}
        Dim fin() As Long = {p.fin1, p.fin2, p.fin3, p.fin4}
        ' Indexes 2 to 4 match CKOUT2 to CKOUT4 and CKIN2 to CKIN4. Index 5, FS_OUT, is checked in
        ' the test itself.
        For i As Integer = 2 To 4
            ' CKOUTn = CKOUT1 x ratio and CKINn = CKIN1 x ratio, through whole dividers.
            Dim r As Ratio = p.outputRatios.GetRatio(i)
            ' Cross-multiplying avoids fractions: an output ratio of 1 / 4 needs NC2_LS = 4 x
            ' NC1_LS.
            Assert.Equal(nc(0) * r.Denominator, nc(i - 1) * r.Numerator)
            Assert.Equal(p.fosc \ (p.N1_HS * nc(i - 1)), fout(i - 1))
            r = p.inputRatios.GetRatio(i)
            ' Inputs go the other way: a ratio of 1 / 2 needs N31 = 2 x N32, so CKIN2 = f3 x N32 =
            ' CKIN1 / 2.
            Assert.Equal(p.N31 * r.Numerator, n3(i - 1) * r.Denominator)
            Assert.Equal(p.f3 * n3(i - 1), fin(i - 1))
        Next
    End Sub

    <Fact>
    Public Sub ExactSearchListsOnlyPlansOfTheModelWithinItsCaps()
        ' N1_MAX_FIND caps the plans returned, and N2_MAX_FIND caps the N2 values tried for each
        ' f3.
        Dim search As New FrequencyPlanMultiple() With {.N1_MAX_FIND = 10000, .N2_MAX_FIND = 100}
        Dim ins As New RatioList(False)
        ' CKIN2 = CKIN1 / 2 and CKIN4 = 3 x CKIN1; CKIN3 keeps the list's default.
        ins.SetRatio(2, New Ratio(1, 2))
        ins.SetRatio(4, New Ratio(3, 1))
        Dim outs As New RatioList(True)
        outs.SetRatio(2, New Ratio(1, 4))
        outs.SetRatio(3, New Ratio(2, 5))
        ' The ratio goes in unreduced as 16 / 2, and each plan stores it reduced to 8 / 1.
        Dim plans As FrequencyPlanListM = search.FindDividers(19440000, 16, 2, True, False, ins, outs)
        Assert.InRange(plans.Count, 100, 10000)
        Dim lastF3 As Long = 0
        For i As Integer = 0 To plans.Count - 1
            Dim p As FrequencyPlanValuesM = plans.Item(i)
            AssertModel(p, Dspll.F3_MIN_NARROWBAND_HZ, Dspll.F3_MAX_NARROWBAND_HZ)
            Assert.Equal(New Long() {8, 1}, New Long() {p.numerator, p.denominator})
            ' f3 never decreases along the list.
            Assert.True(p.f3 >= lastF3, "f3 is searched from the lowest up")
            lastF3 = p.f3
            Assert.True(p.useNarrowband AndAlso Not p.useFSYNC)
        Next
        ' The caller's lists are cloned into each plan.
        Assert.NotSame(outs, plans.Item(0).outputRatios)
        ' The cloned list still holds the caller's 2 / 5 for CKOUT3.
        Assert.Equal("2 / 5", plans.Item(0).outputRatios.GetRatio(3).ToString())

        ' The cap on plans, and the cap on N2 values tried for each f3.
        search.N1_MAX_FIND = 50
        ' The count may run up to 64 past the cap, so the cap stops the search rather than cutting
        ' the list exactly.
        Assert.InRange(search.FindDividers(19440000, 8, 1, True, False, ins, outs).Count, 50, 50 + 64)
        search.N1_MAX_FIND = 10000
        search.N2_MAX_FIND = 1
        Dim one As FrequencyPlanListM = search.FindDividers(19440000, 8, 1, True, False, ins, outs)
        ' N2 is grouped by f3; with N2_MAX_FIND = 1 each f3 may bring only one N2 value.
        Dim n2PerF3 = Enumerable.Range(0, one.Count).GroupBy(Function(i) one.Item(i).f3, Function(i) one.Item(i).N2)
        Assert.True(n2PerF3.All(Function(g) g.Distinct().Count() = 1))

        ' Wideband: f3 from 10 MHz. Frame sync: FS_OUT = CKOUT2 / NC5_LS.
        search.N2_MAX_FIND = 100
        ' Wideband with default ratio lists, checked against the wideband f3 range.
        Dim wide As FrequencyPlanListM = search.FindDividers(19440000, 8, 1, False, False, New RatioList(False), New RatioList(True))
        Assert.True(wide.Count > 0)
        For i As Integer = 0 To wide.Count - 1
            AssertModel(wide.Item(i), Dspll.F3_MIN_WIDEBAND_HZ, Dspll.F3_MAX_WIDEBAND_HZ)
        Next
        Dim fsOuts As New RatioList(True)
        fsOuts.SetRatio(5, New Ratio(1, 8))
        ' An FS_OUT ratio of 1 / 8 against CKOUT2 gives NC5_LS = 8 and fout5 = fout2 / 8.
        Dim fs As FrequencyPlanValuesM = search.FindDividers(19440000, 8, 1, True, True, New RatioList(False), fsOuts).Item(0)
        Assert.Equal(8L, fs.NC5_LS)
        Assert.Equal(fs.fout2 \ 8, fs.fout5)

        ' Large mutually prime numbers leave no f3 in range, and an odd NC5_LS no plan.
        Assert.Equal(0, search.FindDividers(19440000, 999983, 999979, True, False, New RatioList(False), New RatioList(True)).Count)
        ' 1 / 3 asks for NC5_LS = 3.
        fsOuts.SetRatio(5, New Ratio(1, 3))
        Assert.Equal(0, search.FindDividers(19440000, 8, 1, True, True, New RatioList(False), fsOuts).Count)
    End Sub

End Class
