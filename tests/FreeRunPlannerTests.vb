''' <summary>
''' The free-run planner (frmFrequencyPlannerFreeRun2) driven from the main form, and the rules of
''' FrequencyPlanFreeRun.
''' </summary>
Public Class FreeRunPlannerTests

    ''' <summary>
    ''' Fills the Configuration panel (two inputs, two outputs, CKIN1 19.44 MHz, CKOUT1 = 8 x CKIN1)
    ''' and the search refinements, then searches.
    ''' </summary>
    Private Shared Sub Search(ByVal dlg As frmFrequencyPlannerFreeRun2, ByVal band As Integer, ByVal maxErrorPpm As Decimal)
        ' Two inputs and two outputs. SetCkin1 from RegisterPlannerTests then makes CKOUT1 = 19.44
        ' MHz x 8 / 1 = 155.52 MHz, which is the desired CKOUT1 that every free-run check compares
        ' against.
        dlg.nudCountInput.Value = 2
        dlg.nudCountOutput.Value = 2
        RegisterPlannerTests.SetCkin1(dlg.ctlFreqs, 19.44D, 8, 1)
        ' A negative band keeps the dialog's own XA-XB setting, which the first test shows as
        ' 114.285 MHz. Zero or more switches to a band, using the same index the model test casts
        ' to XAXBFreqBandType.
        If band >= 0 Then
            dlg.rbXAXBRange.Checked = True
            dlg.cbxFreqRange.SelectedIndex = band
        End If
        ' Next leads from Configuration to the search refinements, where the ppm limit is set; the
        ' second Next then runs the search and fills dgPlans.
        dlg.btnNextConfiguration.PerformClick()
        dlg.nudMaximumError.Value = maxErrorPpm
        dlg.btnNextSearch.PerformClick()
    End Sub

    ''' <summary>
    ''' Chooses a row of the plans table and walks the N3, NCn_LS and Results panels to OK.
    ''' </summary>
    Private Shared Sub ChooseAndFinish(ByVal dlg As frmFrequencyPlannerFreeRun2, ByVal row As Integer)
        ' nudChoice counts from 1 while the answers list counts from 0, so choosing row 3 takes
        ' Answers(dlg).Item(2).
        dlg.nudChoice.Value = row
        ' The N3 and NCn_LS panels are passed with the values the chosen plan put there, and the
        ' results text must then carry the lock range and phase offset lines.
        dlg.btnNextPlans.PerformClick()
        dlg.btnNextN3.PerformClick()
        dlg.btnNextNCLS.PerformClick()
        Assert.True(dlg.pResults.Visible)
        Assert.Contains("Lock Range (MHz)", dlg.rtbAnswer.Text)
        Assert.Contains("Phase Offset Resolution", dlg.rtbAnswer.Text)
        ' OK closes the dialog, which ends the steps given to WithDialog; after that the main
        ' form's rtbPlan holds the plan.
        dlg.btnOk.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads the form's private _answers list by reflection, so renaming that field breaks these
    ''' tests at run time rather than at compile time.
    ''' </summary>
    Private Shared Function Answers(ByVal dlg As frmFrequencyPlannerFreeRun2) As FrequencyPlanListFreeRun
        Return CType(GetType(frmFrequencyPlannerFreeRun2).GetField("_answers",
            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg), FrequencyPlanListFreeRun)
    End Function

    ''' <summary>
    ''' A single XA-XB frequency with a 10 ppm limit. The table has one row per held plan, and
    ''' column 1 of its first row shows the smallest error, -5.250005 ppm.
    ''' </summary>
    <Fact>
    Public Sub FreeRunPlanWithAnExactXaxbFrequencyReachesTheMainForm()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338)
        Try
            ' The N3 values are read on the N3 panel, then Back returns to the plans panel so
            ' ChooseAndFinish can walk forward again from row 1.
            Dim n3() As Integer = Nothing
            WithDialog(Of frmFrequencyPlannerFreeRun2)(AddressOf main.btnPlannerFreeRun.PerformClick,
                Sub(dlg)
                    Search(dlg, -1, 10D)
                    Dim table As DataTable = CType(dlg.dgPlans.DataSource, DataTable)
                    Assert.Equal(Answers(dlg).Count, table.Rows.Count)
                    Assert.Equal("-5.250005", CStr(table.Rows(0)(1)).Trim())
                    dlg.nudChoice.Value = 1
                    dlg.btnNextPlans.PerformClick()
                    n3 = {dlg.CtlN31.N3, dlg.CtlN32.N3}
                    dlg.btnBackN3.PerformClick()
                    ChooseAndFinish(dlg, 1)
                End Sub)
            ' f3 = 19.44 MHz / 900 = 21.6 kHz; N32 = Round(114.285 MHz / 21.6 kHz) = 5291.
            Assert.Equal(New Integer() {900, 5291}, n3)
            ' N2 / N1 = 155.52 MHz / 21.6 kHz = 7200, so actual CKOUT1 = 114.285 MHz x 7200 / 5291
            ' ≈ 155.519184 MHz. That is -5.250005 ppm from 155.52 MHz, and 155.519184 / 114.285 ≈
            ' 1.360801.
            For Each line As String In {"CKIN1: 19.440000", "CKOUT1: 155.520000", "N31: 900", "N32: 5291", "f3: 0.021600 MHz",
                                        "Free Run Mode Enabled (FREE_RUN_EN = 1)", "XA-XB Frequency: 114.285000 MHz",
                                        "Part Number: Si5338C-C-GQ", "(BWSEL_REG = ",
                                        "Actual CKOUT1 while in Free Run: 155.519184 MHz",
                                        "Error between Actual and Desired CKOUT1: -5.250005 ppm",
                                        "Actual CKOUT1/XA-XB Frequency Ratio: 1.360801"}
                Assert.Contains(line, main.rtbPlan.Text)
            Next
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A band search at 1 ppm. Row 3's plan is captured inside the steps so it can be compared with
    ''' the main form and the CSV once the dialog has closed.
    ''' </summary>
    <Fact>
    Public Sub FreeRunPlanOverAnXaxbBandIsSavedAsCsv()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338)
        Dim csv As String = IO.Path.GetTempFileName()
        Try
            Dim chosen As FrequencyPlanValuesFreeRun = Nothing
            Dim lines() As String = Nothing
            Dim rows As Integer
            WithDialog(Of frmFrequencyPlannerFreeRun2)(AddressOf main.btnPlannerFreeRun.PerformClick,
                Sub(dlg)
                    ' Band index 1 is the 109 to 125.5 MHz band, the bounds asserted below and in
                    ' the model test.
                    Search(dlg, 1, 1D)
                    rows = CType(dlg.dgPlans.DataSource, DataTable).Rows.Count
                    ' Save writes the list the form holds; the file dialog itself is modal.
                    Answers(dlg).SaveToCSVFile(csv)
                    lines = IO.File.ReadAllLines(csv)
                    chosen = Answers(dlg).Item(2)
                    ChooseAndFinish(dlg, 3)
                End Sub)
            Assert.InRange(chosen.xaxbFreq, 109000000L, 125500000L)
            ' Plans are sorted by absolute error, so a zero in row 3 means rows 1 and 2 are exact
            ' too.
            Assert.Equal(0.0, chosen.foutError)
            Assert.Contains("XA-XB Frequency: " & (chosen.xaxbFreq / 1000000).ToString("f6") & " MHz", main.rtbPlan.Text)
            Assert.Contains("N32: " & chosen.N32, main.rtbPlan.Text)
            ' One header line plus one line per table row, so the file holds exactly the plans the
            ' table shows.
            Assert.Equal(rows + 1, lines.Length)
            Assert.Equal("CKIN1 (Hz),XA-XB (Hz),Desired CKOUT1 (Hz),Actual CKOUT1 (Hz),Error (ppm),Actual CKOUT1 / XA-XB,f3 (Hz),fosc (Hz),N1,N1_HS,NC1_LS,N2,N2_HS,N2_LS,N31,N32", lines(0))
            Dim c As FrequencyPlanValuesFreeRun = chosen
            ' lines(3) is the third plan, the one chosen. Desired and actual CKOUT1 print with
            ' three decimals, and the error and ratio with six.
            Assert.Equal(String.Join(",", {"19440000", c.xaxbFreq.ToString(), "155520000.000", "155520000.000", "0.000000", c.ratio.ToString("f6"),
                                            c.f3.ToString(), c.fosc.ToString(), c.N1.ToString(), c.N1_HS.ToString(), c.NC1_LS.ToString(),
                                            c.N2.ToString(), c.N2_HS.ToString(), c.N2_LS.ToString(), c.N31.ToString(), c.N32.ToString()}), lines(3))
        Finally
            main.Close()
            IO.File.Delete(csv)
        End Try
    End Sub

    ''' <summary>
    ''' At 1 ppm no plan fits the single XA-XB frequency, whose best error is -5.25 ppm. The dialog
    ''' therefore reports none and offers neither Next nor Save.
    ''' </summary>
    <Fact>
    Public Sub LimitsThatLeaveNoPlanSayNoAnswersAndDisableNext()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338)
        Try
            WithDialog(Of frmFrequencyPlannerFreeRun2)(AddressOf main.btnPlannerFreeRun.PerformClick,
                Sub(dlg)
                    Search(dlg, -1, 1D)
                    Assert.StartsWith("No answers were found.", dlg.lblPossibleDirections.Text)
                    Assert.False(dlg.btnNextPlans.Enabled)
                    Assert.False(dlg.btnSave.Visible)
                    dlg.btnCancelPlans.PerformClick()
                End Sub)
            ' Cancel leaves the main form's plan text empty.
            Assert.Equal("", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FreeRunSearchRoundsN32AndKeepsThePpmLimitSmallestErrorFirst()
        Dim search As New FrequencyPlanFreeRun()
        Try
            ' The limits are shared fields, so the Finally block puts them back for the other
            ' tests.
            FrequencyPlanFreeRun.MAXIMUM_FOUT_ERROR_PPM = 30
            FrequencyPlanFreeRun.MINIMUM_F3_LIMIT_HZ = 16000
            ' The arguments are XA-XB 114.285 MHz, CKIN1 19.44 MHz and the ratio 8 / 1.
            Dim plans As FrequencyPlanListFreeRun = search.GetFrequencyPlans(114285000, 19440000, 8, 1)
            Assert.True(plans.Count > 10)
            Dim lastError As Double = 0
            Dim seen As New HashSet(Of String)
            For i As Integer = 0 To plans.Count - 1
                Dim p As FrequencyPlanValuesFreeRun = plans.Item(i)
                Assert.Equal(114285000L, p.xaxbFreq)
                ' Exact for CKIN1: fosc = CKOUT1 x N1, f3 = CKIN1 / N31 from the floor up.
                Assert.Equal(19440000L, p.f3 * p.N31)
                Assert.True(p.f3 >= 16000)
                Assert.Equal(p.fosc, p.f3 * p.N2)
                Assert.Equal(155520000L * p.N1, p.fosc)
                Assert.Equal(p.N1, p.N1_HS * p.NC1_LS)
                ' N32 is XA-XB / f3 rounded to the nearest whole number: 114.285 MHz / 21.6 kHz ≈
                ' 5290.97 gives 5291. This rounding is what makes foutActual differ from the
                ' desired CKOUT1.
                Assert.Equal(CLng(Math.Round(114285000.0 / p.f3)), p.N32)
                Assert.Equal(114285000.0 / p.N32 * p.N2 / p.N1, p.foutActual, 6)
                Assert.Equal((p.foutActual - 155520000.0) / 155520000.0 * 1000000.0, p.foutError, 9)
                Assert.Equal(p.foutActual / 114285000.0, p.ratio, 12)
                ' The previous absolute error is the lower bound, so errors never decrease along
                ' the list and never exceed 30 ppm.
                Assert.InRange(Math.Abs(p.foutError), lastError, 30)
                lastError = Math.Abs(p.foutError)
                ' HashSet.Add returns false on a repeat, so no two plans may share N31, N1 and N2.
                Assert.True(seen.Add(p.N31 & "/" & p.N1 & "/" & p.N2), "one plan for each N31, N1 and N2")
            Next

            ' Each band tries the multiples of the plans' f3 nearest its middle: exact plans first.
            FrequencyPlanFreeRun.MAXIMUM_FOUT_ERROR_PPM = 1
            ' Band bounds in Hz, indexed like XAXBFreqBandType: 163 to 180, 109 to 125.5, 55 to 61
            ' and 37 to 41 MHz.
            Dim lows() As Long = {163000000, 109000000, 55000000, 37000000}
            Dim highs() As Long = {180000000, 125500000, 61000000, 41000000}
            For band As Integer = 0 To 3
                Dim inBand As FrequencyPlanListFreeRun = search.GetFrequencyPlansXAXBRange(CType(band, FrequencyPlanFreeRun.XAXBFreqBandType), 19440000, 8, 1)
                ' Each band's first plan has zero error, so every band holds at least one exact
                ' plan.
                Assert.Equal(0.0, inBand.Item(0).foutError)
                For i As Integer = 0 To inBand.Count - 1
                    Assert.InRange(inBand.Item(i).xaxbFreq, lows(band), highs(band))
                    Assert.True(Math.Abs(inBand.Item(i).foutError) <= 1)
                Next
            Next
        Finally
            ' Restored to 1 ppm and 16 kHz whether or not the asserts passed.
            FrequencyPlanFreeRun.MAXIMUM_FOUT_ERROR_PPM = 1
            FrequencyPlanFreeRun.MINIMUM_F3_LIMIT_HZ = 16000
        End Try
    End Sub

End Class
