' Drives a step-by-step planner form in which exactly one panel shows at a time, from
' configuration through the search for inexact plans, the list of those plans, and the follow-on
' N3 and low-speed divider panels. RunInexactMode fills the shared _answers list and the grid, and
' btnNextPlans_Click later reads the row picked in nudChoice from that list, so a search must run
' before a plan can be chosen. The FSYNC and force-inexact checkboxes change which frequency feeds
' the fifth output and, for some chip types, fix the input and output counts. Frequency-change
' handlers pass CKOUT1 and CKOUT2 on to the dependent ratio controls so that later panels use
' current values.
Imports PrecisionClock
Imports FrequencyPlanner

Partial Public Class frmFrequencyPlannerInexact2

#Region "Form Control"
    Private Sub btnNextPlans_Click( _
                               ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles btnNextPlans.Click
        ' nudChoice is 1-based to match the grid's Row Number column, and RunInexactMode caps it
        ' at _answers.Count, so choice 3 picks _answers index 2.
        _selected = nudChoice.Value - 1

        ' Free-run mode needs at least two inputs: a single-input setup is raised to two and
        ' capped there so that CKIN2's N3 equation is shown. Leaving the mode restores the count
        ' and maximum saved in _originalInputCount and _originalInputMax.
        If cbxEnableFreeRunMode.Checked Then
            lblFreeRunNote.Visible = True
            If nudCountInput.Value = 1 Then
                nudCountInput.Maximum = 2
                nudCountInput.Value = 2
                CtlN32.EquationVisible = True
            End If
        Else
            lblFreeRunNote.Visible = False
            nudCountInput.Value = _originalInputCount
            nudCountInput.Maximum = _originalInputMax
            If nudCountInput.Value = 1 Then
                CtlN32.EquationVisible = False
                CtlN32.N3 = 1
            End If
        End If

        ' CKIN1's N3 comes straight from the plan, while the other inputs' N3 values are derived
        ' by rounding each ratio output against the plan's f3.
        CtlN31.N3 = _answers.Item(_selected).N31

        ' CKIN2 gets a computed N3 only when more than one input is in use. Otherwise it keeps the
        ' value of 1 set above in the non-free-run branch.
        If nudCountInput.Value > 1 Then CtlN32.N3 = CalculateN3(CtlRatioIn2.OutputFrequencyHz, _answers.Item(_selected).f3)
        CtlN33.N3 = CalculateN3(CtlRatioIn3.OutputFrequencyHz, _answers.Item(_selected).f3)
        CtlN34.N3 = CalculateN3(CtlRatioIn4.OutputFrequencyHz, _answers.Item(_selected).f3)

        ' All four N3 controls share the selected plan's single f3.
        CtlN31.F3_Hz = _answers.Item(_selected).f3
        CtlN32.F3_Hz = _answers.Item(_selected).f3
        CtlN33.F3_Hz = _answers.Item(_selected).f3
        CtlN34.F3_Hz = _answers.Item(_selected).f3

        ' Only the first low-speed control receives the plan's NC1_LS divider. All five receive
        ' the same fosc and N1_HS, so the later outputs are worked out from the plan's shared
        ' oscillator and high-speed divider.
        CtlNC1LS.LowSpeedDivider = _answers.Item(_selected).NC1_LS
        CtlNC1LS.FOSC = _answers.Item(_selected).fosc
        CtlNC2LS.FOSC = _answers.Item(_selected).fosc
        CtlNC3LS.FOSC = _answers.Item(_selected).fosc
        CtlNC4LS.FOSC = _answers.Item(_selected).fosc
        CtlNC5LS.FOSC = _answers.Item(_selected).fosc
        CtlNC1LS.N1_HS = _answers.Item(_selected).N1_HS
        CtlNC2LS.N1_HS = _answers.Item(_selected).N1_HS
        CtlNC3LS.N1_HS = _answers.Item(_selected).N1_HS
        CtlNC4LS.N1_HS = _answers.Item(_selected).N1_HS
        CtlNC5LS.N1_HS = _answers.Item(_selected).N1_HS

        MakePanelVisible(PanelOption.OtherN3)
    End Sub
    Private Sub btnNextSearch_Click(
                               ByVal sender As System.Object,
                               ByVal e As System.EventArgs) _
                               Handles btnNextSearch.Click

        ' Runs the search first, so the PossiblePlans panel opens on a freshly rebuilt _answers
        ' list and grid.
        RunInexactMode()

        MakePanelVisible(PanelOption.PossiblePlans)
    End Sub
    Private Sub btnOk_Click(
                       ByVal sender As System.Object,
                       ByVal e As System.EventArgs) Handles btnOk.Click
        ' Setting DialogResult before Close lets a caller that opened the form with ShowDialog see
        ' OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub btnSave_Click(
                               ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles btnSave.Click
        ' The plans are written only when the save dialog is confirmed. Cancelling leaves
        ' everything unchanged.
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            _answers.SaveToCSVFile(SaveFileDialog.FileName)
        End If
    End Sub
    Private Sub cbxEnableFSYNC_CheckedChanged(
                                        ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles cbxEnableFSYNC.CheckedChanged
        ' With FSYNC on, the fifth output becomes FS_OUT and is driven from CKOUT2 instead of
        ' CKOUT1. For the ADCLK946 and ADF41020 chip types this also fixes four inputs and five
        ' outputs and locks both counters. Turning FSYNC off unlocks the counters but does not
        ' restore their earlier values.
        If cbxEnableFSYNC.Checked Then
            CtlRatioOut5.InputName = "CKOUT2"
            CtlRatioOut5.OutputName = "FS_OUT"
            CtlRatioOut5.InputFrequencyHz = CtlRatioOut2.OutputFrequencyHz
            If _chipType = ChipTypeOption.ADCLK946 Or _chipType = ChipTypeOption.ADF41020 Then
                nudCountInput.Value = 4
                nudCountOutput.Value = 5
                nudCountInput.Enabled = False
                nudCountOutput.Enabled = False
            End If
        Else
            CtlRatioOut5.InputName = "CKOUT1"
            CtlRatioOut5.OutputName = "CKOUT5"
            CtlRatioOut5.InputFrequencyHz = ctlFreqs.OutputFrequencyHz
            nudCountInput.Enabled = True
            nudCountOutput.Enabled = True
        End If
    End Sub
    Private Sub cbxForceInexact_CheckedChanged(
                                ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles cbxForceInexact.CheckedChanged

        ' Only for the ADCLK946: forcing inexact mode clears FSYNC and greys it out, and unforcing
        ' enables FSYNC and checks it again. Changing Checked here runs
        ' cbxEnableFSYNC_CheckedChanged whenever the value actually changes.
        If _chipType = ChipTypeOption.ADCLK946 Then
            cbxEnableFSYNC.Enabled = Not cbxForceInexact.Checked
            cbxEnableFSYNC.Checked = Not cbxForceInexact.Checked
        End If

    End Sub
    Private Sub ctlFreqs_ChangedOutputFrequencyValue() Handles ctlFreqs.ChangedOutputFrequencyValue
        ' CKOUT1 feeds output ratios 2 to 4 directly. The fifth ratio's source depends on FSYNC,
        ' as in cbxEnableFSYNC_CheckedChanged.
        CtlRatioOut2.InputFrequencyHz = ctlFreqs.OutputFrequencyHz
        CtlRatioOut3.InputFrequencyHz = ctlFreqs.OutputFrequencyHz
        CtlRatioOut4.InputFrequencyHz = ctlFreqs.OutputFrequencyHz
        If cbxEnableFSYNC.Checked Then
            CtlRatioOut5.InputFrequencyHz = CtlRatioOut2.OutputFrequencyHz
        Else
            CtlRatioOut5.InputFrequencyHz = ctlFreqs.OutputFrequencyHz
        End If

    End Sub
    Private Sub CtlRatioOut2_ChangedOutputFrequencyValue() Handles CtlRatioOut2.ChangedOutputFrequencyValue
        ' Only with FSYNC on does a CKOUT2 change reach the FSYNC divider control and the fifth
        ' ratio. Otherwise the fifth ratio is pinned back to CKOUT1.
        If cbxEnableFSYNC.Checked Then
            CtlNCLSFsyncWithMath1.CKOUT2 = CtlRatioOut2.OutputFrequencyHz
            CtlRatioOut5.InputFrequencyHz = CtlRatioOut2.OutputFrequencyHz
        Else
            CtlRatioOut5.InputFrequencyHz = ctlFreqs.OutputFrequencyHz
        End If
    End Sub
    Private Sub frmFrequencyPlannerInexact2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "DSPLLsim: Frequency Planner for " & _chipType.ToString

        cbxEnableUniqueFosc.Visible = False

        ' Input rate panels 3 and 4 are told their channel numbers, so the same control type can
        ' serve both.
        ckinrate3.SetChannel(3)
        ckinrate4.SetChannel(4)

        ' Every ratio control and the FSYNC divider control start from the input frequency of
        ' ctlFreqs, so nothing downstream starts at an unset frequency.
        Dim f As Long
        f = ctlFreqs.InputFrequencyHz
        CtlRatioIn2.InputFrequencyHz = f
        CtlRatioIn3.InputFrequencyHz = f
        CtlRatioIn4.InputFrequencyHz = f
        CtlRatioOut2.InputFrequencyHz = f
        CtlRatioOut3.InputFrequencyHz = f
        CtlRatioOut4.InputFrequencyHz = f
        CtlRatioOut5.InputFrequencyHz = f
        CtlNCLSFsyncWithMath1.CKOUT2 = f

        ' The ADF4002 hides the input and output counters and their labels. Every other chip type
        ' shows them.
        If _chipType = ChipTypeOption.ADF4002 Then
            nudCountInput.Visible = False
            nudCountOutput.Visible = False
            lblCountInput.Visible = False
            lblCountOutput.Visible = False
        Else
            nudCountInput.Visible = True
            nudCountOutput.Visible = True
            lblCountInput.Visible = True
            lblCountOutput.Visible = True
        End If
        _inexactModeDetails = ""
        _cameFromCkinrate = False

        ' Forcing inexact mode is offered only when _allowInexact is set. The form then opens on
        ' the Configuration panel.
        cbxForceInexact.Visible = _allowInexact

        Call MakePanelVisible(PanelOption.Configuration)
    End Sub
    ''' <summary>
    ''' Adds one "CKINn: feedback" or "CKOUTn: feedback" line only when the channel is in use (order
    ''' up to the current count) and its status is not fine. In every other case errStr comes back
    ''' unchanged, so callers can chain calls over all channels. For example, order 3 with two
    ''' outputs configured adds nothing.
    ''' </summary>
    Private Function HandleError(ByVal errStr As String, ByVal rangeStatus As Status, ByVal order As Integer, ByVal isInput As Boolean) As String
        If Not isInput Then
            If order <= nudCountOutput.Value AndAlso Not rangeStatus.isFine Then
                Return errStr & vbCrLf & "CKOUT" & order.ToString & ": " & rangeStatus.Feedback
            Else
                Return errStr
            End If
        Else
            If order <= nudCountInput.Value AndAlso Not rangeStatus.isFine Then
                Return errStr & vbCrLf & "CKIN" & order.ToString & ": " & rangeStatus.Feedback
            Else
                Return errStr
            End If
        End If
    End Function
    ''' <summary>
    ''' Every case shows its own panel and hides the other eight, so adding a panel means adding it
    ''' to every case. A value with no matching case leaves all panels as they are.
    ''' </summary>
    Private Sub MakePanelVisible(ByVal p As PanelOption)
        Select Case p
            Case PanelOption.Configuration
                pConfiguration.Visible = True
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.Inputs
                pConfiguration.Visible = False
                pInputs.Visible = True
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.Outputs
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = True
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.Results
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = True
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.PossiblePlans
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = True
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.SearchRefinements
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = True
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.OtherN3
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = True
                pNCLS.Visible = False
                pCkinrate.Visible = False
            Case PanelOption.OtherLS
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = True
                pCkinrate.Visible = False
            Case PanelOption.Ckinrate
                pConfiguration.Visible = False
                pInputs.Visible = False
                pOutputs.Visible = False
                pResults.Visible = False
                pSearchRefinements.Visible = False
                pPossibleFrequencyPlans.Visible = False
                pN3.Visible = False
                pNCLS.Visible = False
                pCkinrate.Visible = True
        End Select
    End Sub
    Private Sub RunInexactMode()
        Dim planner As New FrequencyPlanInexact
        Dim plans As FrequencyPlanListInexact
        Dim data() As Object
        Dim table As DataTable
        Dim i As Integer
        Dim max As Integer

        ' These limits are set through the FrequencyPlanInexact type rather than through planner,
        ' so they take effect before GetFrequencyPlans runs. The minimum f3 is entered in kHz and
        ' stored in Hz, for example 12.5 becomes 12500.
        FrequencyPlanInexact.MAXIMUM_FOUT_ERROR_PPM = nudMaximumError.Value
        FrequencyPlanInexact.MINIMUM_F3_LIMIT_HZ = CLng(nudMinimumF3.Value * 1000)

        plans = planner.GetFrequencyPlans(ctlFreqs.InputFrequencyHz, ctlFreqs.RatioNumerator, ctlFreqs.RatioDenominator)

        ' When the unique-fosc option is checked, the list is reduced by GetUniqueFoscValues
        ' before it is shown. Otherwise every plan found is kept.
        If cbxEnableUniqueFosc.Checked Then
            _answers = planner.GetUniqueFoscValues(plans)
        Else
            _answers = plans
        End If

        ' Unbinding the grid first means a search with no results does not leave the previous
        ' table behind.
        dgPlans.DataSource = Nothing

        ' With no answers, choosing and saving are disabled and hidden, so btnNextPlans_Click
        ' cannot index an empty list.
        If _answers.Count = 0 Then
            lblPossibleDirections.Text = "No answers were found. Click Back and redefine the search criteria to find some solutions."
            btnNextPlans.Enabled = False
            nudChoice.Enabled = False
            dgPlans.Visible = False
            btnSave.Visible = False
            lblDesiredOutput.Visible = False
        Else
            ' ReDim data(6) gives seven slots, one per column. The same array is reused for every
            ' row that Rows.Add copies into the table.
            ReDim data(6)
            table = New DataTable()
            table.Columns.Add("Row Number", GetType(String))
            table.Columns.Add("Actual CKOUT1 (MHz)", GetType(String))
            table.Columns.Add("Error (PPM)", GetType(String))
            table.Columns.Add("f3 (kHz)", GetType(String))
            table.Columns.Add("N1", GetType(String))
            table.Columns.Add("N2", GetType(String))
            table.Columns.Add("N3", GetType(String))

            max = _answers.Count - 1
            i = 0
            Do While i <= max

                ' Each value is scaled for display and right-padded into a fixed width. For
                ' example, a foutActual of 155520000 Hz becomes "155.520000" MHz padded to 12
                ' characters, and an f3 of 12500 Hz becomes "12.500" kHz.
                data(0) = (i + 1).ToString.PadLeft(6, " ")
                data(1) = (_answers.Item(i).foutActual / 1000000).ToString("f6").PadLeft(12, " ")
                data(2) = _answers.Item(i).foutError.ToString("f6").PadLeft(10, " ")
                data(3) = (_answers.Item(i).f3 / 1000).ToString("f3").PadLeft(9, " ")
                data(4) = _answers.Item(i).N1.ToString.PadLeft(7, " ")
                data(5) = _answers.Item(i).N2.ToString.PadLeft(9, " ")
                ' The grid's N3 column shows N31, the CKIN1 divider.
                data(6) = _answers.Item(i).N31.ToString.PadLeft(7, " ")
                table.Rows.Add(data)
                i += 1
            Loop

            dgPlans.DataSource = table

            ' The desired CKOUT1 is read from the first answer only.
            lblDesiredOutput.Text = "Desired CKOUT1: " & (_answers.Item(0).foutUser / 1000000).ToString("f6") & " MHz"
            lblPossibleDirections.Text = "Here are the possible inexact solutions, sorted with the smallest error between the desired output clock frequency and the calculated output clock frequency first."
            ' Value is reset to 1 before the new Maximum is applied, so the choice never points
            ' past the end of the fresh list.
            nudChoice.Value = 1
            nudChoice.Maximum = _answers.Count
            btnNextPlans.Enabled = True
            nudChoice.Enabled = True
            dgPlans.Visible = True
            btnSave.Visible = True
            lblDesiredOutput.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Rounds fout/f3 to the nearest integer and never returns less than 1. For example,
    ''' 19440000/12960000 = 1.5 rounds to 2. Math.Round rounds halves to the even integer by
    ''' default, so 2.5 gives 2, and a ratio below 0.5 is raised to 1.
    ''' </summary>
    Private Function CalculateN3(ByVal fout As Decimal, ByVal f3 As Decimal) As Decimal
        Dim v As Long = CLng(Math.Round(fout / f3))
        If v < 1 Then
            Return 1
        Else
            Return v
        End If
    End Function
    ''' <summary>
    ''' Builds the results text in this order: the plan, the lock range, the loop bandwidth and, for
    ''' every chip type except the ADF4002, the phase offset resolution.
    ''' </summary>
    Private Sub WriteResultsText()
        Dim bw As LoopBandwidth

        'Write the result of a frequency plan
        rtbAnswer.Text = WriteFreqPlanAnswer(_planAnswer, _planAnswer.outputRatios, CInt(nudCountInput.Value), CInt(nudCountOutput.Value), cbxEnableFSYNC.Checked, _chipType)

        ' useFSYNC is stored after the plan text is written but before the bandwidth calculation
        ' and part number, so both of those see the current FSYNC setting.
        _planAnswer.useFSYNC = cbxEnableFSYNC.Checked

        bw = New LoopBandwidth(_chipType)
        ' The bandwidth result is kept in _planAnswerBW and is also used below for the loop
        ' bandwidth text.
        _planAnswerBW = bw.CalculateBandwidths(_planAnswer)

        lblPartNumber.Text = CreatePartNumber(_chipType, _planAnswer)
        lblPartNumber.Visible = True

        'Calculate the vco limits based in input and output counter settings.
        Dim lr As New LockRange(_chipType)
        ' The lock range depends on the current input and output counts as well as the plan, so
        ' changing either counter changes this section.
        rtbAnswer.Text &= lr.FindRange(CInt(nudCountInput.Value), CInt(nudCountOutput.Value), _planAnswer).ToString()

        'Write the loop Bandwidth information
        rtbAnswer.Text &= CreateLoopBWAnswer(_chipType, _planAnswerBW)

        'Write clock output phase offset information
        If _chipType <> ChipTypeOption.ADF4002 Then
            ' The phase offset resolution is worked out from the plan's N1_HS and fosc.
            rtbAnswer.Text &= WritePhaseOffsetResolution(_planAnswer.N1_HS, _planAnswer.fosc)
        End If
    End Sub

#End Region
End Class
