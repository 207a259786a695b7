''' <summary>
''' Tests the Si5316 frequency planner in two ways. The first two tests open the planner dialog from
''' the main form through the ShowMain and WithDialog helpers. They pick a listed band or type an
''' input frequency, then check the result text and whether the plan reaches the main form's plan
''' box. The other two tests call FindSolution directly over the six bands in the BAND_FRQSEL,
''' BAND_MIN_HZ and BAND_MAX_HZ tables, checking band edges, rejection outside a band, and exact
''' divider arithmetic within Dspll limits. Each UI test closes the main form in Finally, so a
''' failing assertion still leaves no form open.
''' </summary>
Public Class Si5316PlannerTests

    <Fact>
    Public Sub BandFromListGivesPlanBandwidthsAndLockRange()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5316)
        Try
            Dim results As String = ""
            WithDialog(Of frmFrequencyPlannerSi5316)(AddressOf main.btnPlannerSi5316.PerformClick,
                Sub(dlg)
                    ' Choosing list entry 3 sets CKIN from that band, and the asserts below expect
                    ' 155.52 MHz in band ML (155.00 to 178.25 MHz).
                    dlg.cbxCkin1Range.SelectedIndex = 3
                    dlg.btnNext1.PerformClick()
                    ' The text is captured before OK closes the dialog, because it is checked
                    ' after WithDialog returns. It is also the assertion message, so a disabled OK
                    ' shows the plan text.
                    results = dlg.rtbResults.Text
                    Assert.True(dlg.btnOk.Enabled, results)
                    dlg.btnOk.PerformClick()
                End Sub)
            Assert.Contains("CKIN: 155.520000" & vbCrLf, results)
            Assert.Contains("CKOUT: 155.520000" & vbCrLf, results)
            Assert.Contains("FRQSEL[1:0]: ML (CKIN 155.00 to 178.25 MHz)", results)
            Assert.Contains("(BWSEL = LL)", results)
            Assert.Contains("Lock Range (MHz)" & vbCrLf & "  CKIN: ", results)
            ' The main form's plan box is filled only after OK; the typed-frequency test shows
            ' that Cancel leaves it empty.
            Assert.StartsWith("Frequency Plan" & vbCrLf & vbCrLf & "CKIN Frequency (MHz)", main.rtbPlan.Text)
            Assert.Contains("(BWSEL = LL)", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TypedCkinOutsideEveryBandFindsNoPlan()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5316)
        Try
            WithDialog(Of frmFrequencyPlannerSi5316)(AddressOf main.btnPlannerSi5316.PerformClick,
                Sub(dlg)
                    ' 30 MHz is outside every band, so Next gives the no-plan message and OK stays
                    ' disabled.
                    dlg.nudFin.Value = 30D
                    dlg.btnNext1.PerformClick()
                    Assert.StartsWith("No frequency plan was found for the provided input frequency of 30", dlg.rtbResults.Text)
                    Assert.False(dlg.btnOk.Enabled)
                    dlg.btnCancel2.PerformClick()
                End Sub)
            Assert.Equal("", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BandChoiceAtEdgesAndGaps()
        Dim fp As New FrequencyPlanSi5316()
        For band As Integer = 0 To 5
            Dim frqsel As String = FrequencyPlanSi5316.BAND_FRQSEL(band)
            Dim low As Long = FrequencyPlanSi5316.BAND_MIN_HZ(band)
            Dim high As Long = FrequencyPlanSi5316.BAND_MAX_HZ(band)
            Assert.Equal(frqsel, fp.FindSolution(low).FRQSEL)
            Assert.Equal(frqsel, fp.FindSolution(high).FRQSEL)
            Assert.Equal(frqsel, fp.FindSolution(FrequencyPlanSi5316.NominalInputHz(frqsel)).FRQSEL)
            ' One hertz beyond either edge must throw, so no band covers it and adjacent bands
            ' never touch.
            Assert.ThrowsAny(Of Exception)(Function() fp.FindSolution(low - 1))
            Assert.ThrowsAny(Of Exception)(Function() fp.FindSolution(high + 1))
        Next
        Assert.Equal("MH", FrequencyPlanSi5316.BAND_FRQSEL(5))
        Assert.Equal(622080000L, FrequencyPlanSi5316.NominalInputHz("MH"))
    End Sub

    <Fact>
    Public Sub PlansAreExactAndInsideTheModel()
        Dim fp As New FrequencyPlanSi5316()
        For band As Integer = 0 To 5
            Dim low As Long = FrequencyPlanSi5316.BAND_MIN_HZ(band)
            Dim high As Long = FrequencyPlanSi5316.BAND_MAX_HZ(band)
            ' The midpoint plus 7 gives an odd, non-round input, so exactness can't come from
            ' round values.
            For Each fin As Long In {low, (low + high) \ 2 + 7, high}
                Dim p As FrequencyPlanValuesSi5316 = fp.FindSolution(fin)
                Assert.Equal(fin, p.fout)
                ' The cross-multiplied form demands fosc = fin·N2_HS·N2_LS/N3 with no remainder.
                ' The next line ties fout to the same fosc, so with fout = fin the plan is exact.
                Assert.Equal(fin * p.N2_HS * p.N2_LS, p.fosc * p.N3)
                Assert.Equal(p.fosc, p.fout * p.N1_HS * p.NC_LS)
                Assert.InRange(p.fosc, Dspll.FOSC_MIN_HZ, Dspll.FOSC_MAX_HZ)
                Assert.InRange(p.f3, Dspll.F3_MIN_NARROWBAND_HZ, Dspll.F3_MAX_NARROWBAND_HZ)
                Assert.InRange(p.N3, 1L, Dspll.N3_MAX)
                Assert.InRange(p.N1_HS, Dspll.HS_DIVIDER_MIN, Dspll.HS_DIVIDER_MAX)
                Assert.InRange(p.N2_HS, Dspll.HS_DIVIDER_MIN, Dspll.HS_DIVIDER_MAX)
                ' N2_LS must be even, and NC_LS must be 1 or even; the input is passed as the
                ' failure message.
                Assert.True(p.N2_LS Mod 2 = 0 AndAlso (p.NC_LS = 1 OrElse p.NC_LS Mod 2 = 0), fin.ToString())
                Assert.Equal(0, New LoopBandwidth(ChipTypeOption.Si5316).CalculateBandwidths(p).GetkItem(0))
            Next
        Next
    End Sub

End Class
