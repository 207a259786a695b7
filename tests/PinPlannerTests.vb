''' <summary>
''' Tests the pin-controlled planner, frmFrequencyPlannerPin, end to end from the main form, and its
''' lookup model FrequencyPlanPin directly. PlanFromMain walks the dialog's panels and returns the
''' results text. The UI tests compare that text with the first entry FrequencyPlanPin gives for the
''' same type and CKIN. AllPlans gathers every entry of the narrowband or wideband table through
''' GetInputFreqs and GetEntries. The model tests check those entries against the embedded CSV, the
''' Dspll limits, Div34 and LoopBandwidth.
''' </summary>
Public Class PinPlannerTests

    ''' <summary>
    ''' Indexed by the same integer that picks rbDatacom, rbSonet or rbSonetToDatacom in
    ''' PinPlanForEachFrequencyType.
    ''' </summary>
    Private Shared ReadOnly Types() As FrequencyPlanPin.FrequencyTypeOption = {
        FrequencyPlanPin.FrequencyTypeOption.Datacom, FrequencyPlanPin.FrequencyTypeOption.Sonet,
        FrequencyPlanPin.FrequencyTypeOption.SonetToDatacom}

    ''' <summary>
    ''' Walks the pin planner to its results for the chosen type and the first CKIN and CKOUT,
    ''' returns the results text and leaves the main form's plan text after OK.
    ''' </summary>
    Private Shared Function PlanFromMain(ByVal main As frmMain, ByVal pickType As Action(Of frmFrequencyPlannerPin), ByVal fsync As Boolean) As String
        ' Filled inside the steps, because WithDialog only returns after the dialog has closed.
        Dim results As String = ""
        WithDialog(Of frmFrequencyPlannerPin)(AddressOf main.btnPlannerPin.PerformClick,
            Sub(dlg)
                pickType(dlg)
                dlg.cbxEnableFSYNC.Checked = fsync
                ' Next through Config, In and Out, leaving each panel on its first CKIN and CKOUT
                ' choice.
                dlg.btnNextConfig.PerformClick()
                dlg.btnNextIn.PerformClick()
                dlg.btnNextOut.PerformClick()
                results = dlg.rtbAnswer.Text
                ' The results text is the assertion message, so a failure shows why OK stayed
                ' disabled.
                Assert.True(dlg.btnOk.Enabled, results)
                dlg.btnOk.PerformClick()
            End Sub)
        Return results
    End Function

    ''' <summary>
    ''' The integer picks the frequency type for the radio buttons and for Types.
    ''' </summary>
    <Theory>
    <InlineData(ChipTypeOption.CDCM6208, 0)>
    <InlineData(ChipTypeOption.LMK04020, 1)>
    <InlineData(ChipTypeOption.LMX2531, 2)>
    Public Sub PinPlanForEachFrequencyType(ByVal chip As ChipTypeOption, ByVal type As Integer)
        Dim main As frmMain = ShowMain(chip)
        Try
            Dim results As String = PlanFromMain(main,
                Sub(dlg) CType({dlg.rbDatacom, dlg.rbSonet, dlg.rbSonetToDatacom}(type), RadioButton).Checked = True, False)
            ' The expected plan uses the narrowband table only for the CDCM6208 case; the other
            ' two chips of this theory are expected to match the wideband table.
            Dim fpp As New FrequencyPlanPin(chip = ChipTypeOption.CDCM6208)
            ' The first entry of the type's first input frequency is the one PlanFromMain leaves
            ' selected.
            Dim plan As FrequencyPlanValuesPin = fpp.GetEntries(Types(type), fpp.GetInputFreqs(Types(type))(0), False)(0)
            Assert.Contains("CKOUT1: " & (plan.fout / 1000000).ToString("f6"), results)
            Assert.Contains("FRQSEL: " & plan.FRQSEL & vbCrLf & "  FRQTBL: " & plan.FRQTBL, results)
            Assert.Contains("Clock Multiplication Ratio: " & plan.multiFactor, results)
            Assert.Contains("(BWSEL = ", results)
            Assert.Contains("Lock Range (MHz)", results)
            ' None of these three chips print DIV34 lines, unlike LMK04926 and LMK04828 in the
            ' tests below.
            Assert.DoesNotContain("DIV34", results)
            ' The main form prints the table name in upper case.
            Assert.Contains("Table Name: " & plan.tableName.ToUpper, main.rtbPlan.Text)
            Assert.Contains("(BWSEL = ", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Div34LinesForLmk04926()
        Dim main As frmMain = ShowMain(ChipTypeOption.LMK04926)
        Try
            Dim results As String = PlanFromMain(main, Sub(dlg) dlg.rbSonet.Checked = True, False)
            ' The DIV34 values follow the heading one per line, each indented two spaces and
            ' ending in CRLF.
            Assert.Contains("using DIV34 (MHz)" & vbCrLf & "  19.440000" & vbCrLf & "  9.720000" & vbCrLf, results)
            Assert.Contains("  0.972000" & vbCrLf, main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FsyncOnLmk04828ShowsFsOut()
        Dim main As frmMain = ShowMain(ChipTypeOption.LMK04828)
        Try
            ' FSYNC is checked this time, so the results must carry an FS_OUT line.
            Dim results As String = PlanFromMain(main, Sub(dlg) dlg.rbSonet.Checked = True, True)
            ' Narrowband table, 19.44 MHz in and out: FS_OUT = 19.44 MHz / 2430.
            Assert.Contains("  FS_OUT: 0.008000" & vbCrLf, results)
            ' With FSYNC enabled, the main form's plan text carries CK_CONF = 1 and the DIV34
            ' lines as well.
            Assert.Contains("  CK_CONF = 1" & vbCrLf, main.rtbPlan.Text)
            Assert.Contains("using DIV34 (MHz)", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every plan of a table, reached through its types and CKINs.
    ''' </summary>
    Private Shared Function AllPlans(ByVal narrowband As Boolean, ByVal fsync As Boolean) As List(Of FrequencyPlanValuesPin)
        ' Input frequencies must be strictly ascending, which also rules out duplicates. Each one
        ' must give at least one entry whose fin is that frequency and whose useFSYNC echoes the
        ' argument.
        Dim fpp As New FrequencyPlanPin(narrowband)
        Dim plans As New List(Of FrequencyPlanValuesPin)
        For Each type As FrequencyPlanPin.FrequencyTypeOption In Types
            Dim fins = fpp.GetInputFreqs(type)
            Assert.NotEmpty(fins)
            For i As Integer = 0 To fins.Count - 1
                If i > 0 Then Assert.True(CLng(fins(i - 1)) < CLng(fins(i)))
                Dim entries = fpp.GetEntries(type, CLng(fins(i)), fsync)
                Assert.NotEmpty(entries)
                For Each plan As FrequencyPlanValuesPin In entries
                    Assert.Equal(CLng(fins(i)), plan.fin)
                    Assert.Equal(fsync, plan.useFSYNC)
                    plans.Add(plan)
                Next
            Next
        Next
        Return plans
    End Function

    <Fact>
    Public Sub LookUpsCoverEveryRowAndFindByPins()
        ' Splits the embedded CSV on LF only; any CR left at a line end does not affect the
        ' StartsWith count below.
        Dim rows As String() = New IO.StreamReader(GetType(FrequencyPlanPin).Assembly.GetManifestResourceStream(
            "PrecisionClockMgr.PinFrequencyTables.csv")).ReadToEnd().Trim().Split(ChrW(10))
        For Each narrowband As Boolean In {True, False}
            Dim plans = AllPlans(narrowband, False)
            Dim name As String = If(narrowband, "Narrowband", "Wideband")
            ' The first CSV column names the table. Matching the row count here, together with the
            ' single-match check below, means every row is reached exactly once.
            Assert.Equal(rows.Count(Function(r) r.StartsWith(name & ",")), plans.Count)
            Dim fpp As New FrequencyPlanPin(narrowband)
            For Each plan In plans
                Assert.Equal(name, plan.tableName)
                ' GetEntry finds a row by its FRQSEL and FRQTBL pins. Asking with FSYNC true still
                ' returns the same setting, now marked useFSYNC.
                Dim found As FrequencyPlanValuesPin = fpp.GetEntry(plan.FRQSEL, plan.FRQTBL, True)
                Assert.Equal(plan.settingNumber, found.settingNumber)
                Assert.True(found.useFSYNC)
                Assert.Single(plans, Function(p) p.FRQSEL = plan.FRQSEL AndAlso p.FRQTBL = plan.FRQTBL)
            Next
            ' Pins that match no row give Nothing rather than an exception.
            Assert.Null(fpp.GetEntry("HHHH", "H", False))
        Next
    End Sub

    <Fact>
    Public Sub EveryShippedRowIsInsideTheModel()
        For Each narrowband As Boolean In {True, False}
            For Each p In AllPlans(narrowband, True)
                Dim row As String = p.tableName & " " & p.settingNumber
                ' N3 must divide fin exactly, so f3 = fin / N3 is a whole number of Hz.
                Assert.True(p.N3 >= 1 AndAlso p.N3 <= Dspll.N3_MAX AndAlso p.fin Mod p.N3 = 0, row)
                Assert.True(p.N2_HS >= Dspll.HS_DIVIDER_MIN AndAlso p.N2_HS <= Dspll.HS_DIVIDER_MAX, row)
                Assert.True(p.N1_HS >= Dspll.HS_DIVIDER_MIN AndAlso p.N1_HS <= Dspll.HS_DIVIDER_MAX, row)
                ' N2_LS must be even; NC_LS may be 1 or even.
                Assert.True(p.N2_LS Mod 2 = 0 AndAlso p.N2_LS <= Dspll.LS_DIVIDER_MAX, row)
                Assert.True((p.NC_LS = 1 OrElse p.NC_LS Mod 2 = 0) AndAlso p.NC_LS <= Dspll.LS_DIVIDER_MAX, row)
                Assert.True(p.fosc >= Dspll.FOSC_MIN_HZ AndAlso p.fosc <= Dspll.FOSC_MAX_HZ, row)
                If narrowband Then
                    Assert.True(p.f3 >= Dspll.F3_MIN_NARROWBAND_HZ AndAlso p.f3 <= Dspll.F3_MAX_NARROWBAND_HZ, row)
                Else
                    Assert.True(p.f3 >= Dspll.F3_MIN_WIDEBAND_HZ, row)
                End If
                Assert.Equal(p.fin, p.f3 * p.N3)
                ' fosc = fout x N1_HS x NC_LS, with no remainder allowed.
                Assert.Equal(p.fosc, p.fout * p.N1_HS * p.NC_LS)
                Assert.Equal(0L, p.fout Mod p.fsyncout)
                ' fout must be an even multiple of fsyncout, e.g. 19.44 MHz / 8 kHz = 2430.
                Assert.True((p.fout \ p.fsyncout) Mod 2 = 0, row)
                Dim gcdValue As Long = GCD.ComputeGCD_Iterative(p.fout, p.fin)
                ' multiFactor is fout / fin reduced by their GCD, e.g. 155.52 MHz over 19.44 MHz
                ' prints "8 / 1".
                Assert.Equal((p.fout \ gcdValue) & " / " & (p.fin \ gcdValue), p.multiFactor)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Div34DividesEveryTableCkoutExactly()
        For Each narrowband As Boolean In {True, False}
            For Each p In AllPlans(narrowband, False)
                ' One frequency comes back per entry of Div34.DIVIDERS, and each times its divider
                ' must give fout back exactly.
                Dim values As Div34Values = New Div34(ChipTypeOption.LMK04828).FindDividers(p, False)
                Assert.Equal(Div34.DIVIDERS.Length, values.Count)
                For i As Integer = 0 To values.Count - 1
                    Assert.Equal(p.fout, values.GetItem_FrequencyHz(i) * Div34.DIVIDERS(i))
                Next
            Next
        Next
    End Sub

    <Fact>
    Public Sub PinPlanBandwidthsCarryBwselPins()
        For Each narrowband As Boolean In {True, False}
            ' Only the first plan of each table is checked.
            Dim p As FrequencyPlanValuesPin = AllPlans(narrowband, False)(0)
            Dim bw As LoopBandwidthValues = New LoopBandwidth(ChipTypeOption.LMK04828).CalculateBandwidths(p)
            Assert.True(bw.Count > 0)
            For i As Integer = 0 To bw.Count - 1
                Dim k As Integer = bw.GetkItem(i)
                ' Bandwidth k is f3 / 2^(k+1), rounded; k = 0 gives f3 / 2.
                Assert.Equal(CLng(Math.Round(p.f3 / 2 ^ (k + 1))), bw.Getf3dbItem(i))
                ' The pin pair writes k in base 3 with digits L, M and H: k = 5 gives "M" then
                ' "H".
                Assert.Equal("LMH"(k \ 3) & "LMH"(k Mod 3), bw.GetBwselPinItem(i))
            Next
        Next
    End Sub

End Class
