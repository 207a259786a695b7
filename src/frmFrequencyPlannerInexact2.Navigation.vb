' Drives the page-by-page navigation of a clock frequency-planning wizard. Each Next handler
' checks the current panel's frequencies with Range validators, shows a message box and stays put
' on failure, and otherwise prepares and shows the following panel through MakePanelVisible. The
' exact path runs Configuration, Inputs, Outputs, where FrequencyPlanMultiple searches for
' dividers; frame sync adds a detour through Ckinrate, and a failed exact search or a forced
' inexact mode leads to SearchRefinements, PossiblePlans, OtherN3 and OtherLS, which the Back
' handlers walk in reverse. The handlers share form state: _planAnswer feeds the results text, two
' flags pick where Back leaves Results, and a saved input count lets Back from the plans panel
' undo changes.
Imports PrecisionClock
Imports PrecisionClock.PhaseLockedLoopControl
Imports FrequencyPlanner

Partial Public Class frmFrequencyPlannerInexact2

    Public Sub New()
        ' InitializeComponent must run first so the hint labels exist before their text is set.
        Me.InitializeComponent()
        Me.lblHintRatio.Text = HINT
        Me.lblHintRatio2.Text = HINT
    End Sub

    ' Handle Back Buttons
    Private Sub btnBackCkinrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackCkinrate.Click
        ' Ckinrate is reached only from Outputs in frame-sync mode, so Back returns there.
        MakePanelVisible(PanelOption.Outputs)
    End Sub

    Private Sub btnBackInputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackInputs.Click
        MakePanelVisible(PanelOption.Configuration)
    End Sub

    Private Sub btnBackN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackN3.Click
        MakePanelVisible(PanelOption.PossiblePlans)
    End Sub

    Private Sub btnBackNCLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackNCLS.Click
        MakePanelVisible(PanelOption.OtherN3)
    End Sub

    Private Sub btnBackOutputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackOutputs.Click
        MakePanelVisible(PanelOption.Inputs)
    End Sub

    Private Sub btnBackPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackPlans.Click
        ' Restores the input-clock count and its upper bound to the values saved when leaving
        ' Configuration, so whatever the inexact steps set is undone before the user edits search
        ' refinements again.
        Me.lblFreeRunNote.Visible = False
        Me.nudCountInput.Value = _originalInputCount
        Me.nudCountInput.Maximum = _originalInputMax
        ' With a single input clock there is no second clock to divide, so the CKIN2 equation is
        ' hidden and its N3 is reset to 1.
        If Me.nudCountInput.Value = 1 Then
            Me.CtlN32.EquationVisible = False
            Me.CtlN32.N3 = 1
        End If
        MakePanelVisible(PanelOption.SearchRefinements)
    End Sub

    Private Sub btnBackResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackResults.Click
        ' The flags are checked in priority order: the exact-mode flag wins, then Ckinrate, and
        ' when neither is set the user came through the inexact chain ending at OtherLS.
        ' btnNextNCLS clears both flags so this branch lands on OtherLS.
        If _cameFromExactMode = True Then
            MakePanelVisible(PanelOption.Outputs)
        ElseIf _cameFromCkinrate = True Then
            MakePanelVisible(PanelOption.Ckinrate)
        Else
            MakePanelVisible(PanelOption.OtherLS)
        End If
    End Sub

    Private Sub btnBackSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackSearch.Click
        MakePanelVisible(PanelOption.Configuration)
    End Sub


    ' Handle Cancel
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel1.Click, btnCancel2.Click, btnCancel3.Click, btnCancel4.Click, btnCancelPlans.Click, btnCancelCkinrate.Click, btnCancelSearch.Click, btnCancelN3.Click, btnCancelNCLS.Click
        ' One handler serves the Cancel button of every panel; it closes the dialog with Cancel so
        ' the caller can ignore any partial plan.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnNextCkinrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextCkinrate.Click
        ' _planAnswer was chosen in btnNextOutputs on the frame-sync path; only the CKIN3 and
        ' CKIN4 rate bits and their resulting input frequencies are filled in here, before the
        ' results are written from it.
        _planAnswer.N33 = Me.ckinrate3.CKINxRATEBit
        _planAnswer.N34 = Me.ckinrate4.CKINxRATEBit
        _planAnswer.fin3 = Me.ckinrate3.CalculatedInputFrequency
        _planAnswer.fin4 = Me.ckinrate4.CalculatedInputFrequency
        Me.WriteResultsText()

        Me.MakePanelVisible(PanelOption.Results)
        Me.btnOk.Enabled = True
        ' Set after the panel switch so Back from Results returns to Ckinrate; btnNextOutputs has
        ' already cleared _cameFromExactMode on this path.
        _cameFromCkinrate = True
    End Sub

    'Handle Next
    Private Sub btnNextConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextConfiguration.Click
        ' Cleared so inexact-mode text from an earlier pass through the wizard is not carried into
        ' a new result.
        _inexactModeDetails = ""
        Dim str As String = ""

        ' check for out of range numbers
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.ctlFreqs.InputFrequencyHz), 1, True)

        ' The output frequency is only checked once the input passes, so just one error kind is
        ' reported at a time.
        If Not str.Length > 0 Then
            str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.ctlFreqs.OutputFrequencyHz), 1, False)
        Else
            MsgBox("Input Clock Error: " & str)
            Exit Sub
        End If

        If Not str.Length > 0 Then

            ' CKIN1 is the reference from which the CKIN2 to CKIN4 ratio controls derive their
            ' frequencies, and CKOUT1 plays the same role for the CKOUT2 to CKOUT5 controls.
            Dim ckinFreq As Int64 = Me.ctlFreqs.InputFrequencyHz

            Me.CtlRatioIn2.InputFrequencyHz = ckinFreq
            Me.CtlRatioIn3.InputFrequencyHz = ckinFreq
            Me.CtlRatioIn4.InputFrequencyHz = ckinFreq

            Me.CtlRatioOut2.InputFrequencyHz = Me.ctlFreqs.OutputFrequencyHz
            Me.CtlRatioOut3.InputFrequencyHz = Me.ctlFreqs.OutputFrequencyHz
            Me.CtlRatioOut4.InputFrequencyHz = Me.ctlFreqs.OutputFrequencyHz
            Me.CtlRatioOut5.InputFrequencyHz = Me.ctlFreqs.OutputFrequencyHz
            ' The frame-sync divider control is also given the CKOUT1 frequency as its reference.
            Me.CtlNCLSFsyncWithMath1.CKOUT2 = Me.ctlFreqs.OutputFrequencyHz

            If _chipType = ChipTypeOption.Si5319 Then
                Me.lblSi5319Note.Visible = True
            Else
                Me.lblSi5319Note.Visible = False
            End If

            ' The input-clock directions label is hidden for the Si5319 and shown for every other
            ' chip, the opposite of the Si5319 note above.
            If _chipType <> ChipTypeOption.Si5319 Then
                Me.lblInputClocksDirections.Visible = True
            Else
                Me.lblInputClocksDirections.Visible = False
            End If

            Me.CtlNCLSFsyncWithMath1.EquationVisible = False

            ' Each branch shows ratio and N3 equation controls only for clocks beyond the first
            ' that the chosen count includes; for example a count of 3 shows CKIN2 and CKIN3 and
            ' hides CKIN4. A count of 1 hides them all and explains how to add clocks.
            If Not Me.nudCountInput.Value = 1 Then

                If Me.nudCountInput.Value = 2 Then
                    Me.lblInputClocksDirections.Text = "Enter the ratio for each input clock."
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = False
                    Me.CtlRatioIn4.RatioVisible = False
                    Me.lblN3Directions.Text = "Enter the other N3 values based on the calculated f3. N31 has already been calculated in previous steps."
                    Me.CtlN32.EquationVisible = True
                    Me.CtlN33.EquationVisible = False
                    Me.CtlN34.EquationVisible = False

                ElseIf Me.nudCountInput.Value = 3 Then
                    Me.lblInputClocksDirections.Text = "Enter the ratio for each input clock."
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = True
                    Me.CtlRatioIn4.RatioVisible = False
                    Me.lblN3Directions.Text = "Enter the other N3 values based on the calculated f3. N31 has already been calculated in previous steps."
                    Me.CtlN32.EquationVisible = True
                    Me.CtlN33.EquationVisible = True
                    Me.CtlN34.EquationVisible = False

                ElseIf Me.nudCountInput.Value = 4 Then
                    Me.lblInputClocksDirections.Text = "Enter the ratio for each input clock."
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = True
                    Me.CtlRatioIn4.RatioVisible = True
                    Me.lblN3Directions.Text = "Enter the other N3 values based on the calculated f3. N31 has already been calculated in previous steps."
                    Me.CtlN32.EquationVisible = True
                    Me.CtlN33.EquationVisible = True
                    Me.CtlN34.EquationVisible = True

                End If
            Else
                Me.lblInputClocksDirections.Text = "There are no other input clocks to configure. " & _
                    "Change the number of input clocks in the Configuation window to add more signals. " & _
                    "Or click Next to continue configuring the output clocks."
                Me.CtlRatioIn2.RatioVisible = False
                Me.CtlRatioIn3.RatioVisible = False
                Me.CtlRatioIn4.RatioVisible = False
                Me.lblN3Directions.Text = "There are no other input clocks to configure. " & _
                    "Change the number of input clocks in the Configuation window to add more signals. " & _
                    "Or click Next to continue configuring the output clocks."
                Me.CtlN32.EquationVisible = False
                Me.CtlN33.EquationVisible = False
                Me.CtlN34.EquationVisible = False
            End If

            ' Same pattern for outputs: for a count of n, the ratio controls and low speed divider
            ' equations for CKOUT2 through CKOUTn are shown and the rest are hidden.
            If Not Me.nudCountOutput.Value = 1 Then
                If Me.nudCountOutput.Value = 2 Then
                    Me.lblOutputClocksDirections.Text = "Enter the ratio for each output clock."
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = False
                    Me.CtlRatioOut4.RatioVisible = False
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblNCLSDirections.Text = "Enter the other low speed dividers for the output clocks based on N1_HS and fosc. NC1_LS has already been calculated in the previous steps."
                    Me.CtlNC2LS.EquationVisible = True
                    Me.CtlNC3LS.EquationVisible = False
                    Me.CtlNC4LS.EquationVisible = False
                    Me.CtlNC5LS.EquationVisible = False


                ElseIf Me.nudCountOutput.Value = 3 Then
                    Me.lblOutputClocksDirections.Text = "Enter the ratio for each output clock."
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = True
                    Me.CtlRatioOut4.RatioVisible = False
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblNCLSDirections.Text = "Enter the other low speed dividers for the output clocks based on N1_HS and fosc. NC1_LS has already been calculated in the previous steps."
                    Me.CtlNC2LS.EquationVisible = True
                    Me.CtlNC3LS.EquationVisible = True
                    Me.CtlNC4LS.EquationVisible = False
                    Me.CtlNC5LS.EquationVisible = False


                ElseIf Me.nudCountOutput.Value = 4 Then
                    Me.lblOutputClocksDirections.Text = "Enter the ratio for each output clock."
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = True
                    Me.CtlRatioOut4.RatioVisible = True
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblNCLSDirections.Text = "Enter the other low speed dividers for the output clocks based on N1_HS and fosc. NC1_LS has already been calculated in the previous steps."
                    Me.CtlNC2LS.EquationVisible = True
                    Me.CtlNC3LS.EquationVisible = True
                    Me.CtlNC4LS.EquationVisible = True
                    Me.CtlNC5LS.EquationVisible = False


                ElseIf Me.nudCountOutput.Value = 5 Then
                    Me.lblOutputClocksDirections.Text = "Enter the ratio for each output clock."
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = True
                    Me.CtlRatioOut4.RatioVisible = True
                    Me.CtlRatioOut5.RatioVisible = True
                    Me.lblNCLSDirections.Text = "Enter the other low speed dividers for the output clocks based on N1_HS and fosc. NC1_LS has already been calculated in the previous steps."
                    Me.CtlNC2LS.EquationVisible = True
                    Me.CtlNC3LS.EquationVisible = True
                    Me.CtlNC4LS.EquationVisible = True
                    Me.CtlNC5LS.EquationVisible = True
                End If
            Else
                Me.lblOutputClocksDirections.Text = "There are no other output clocks to configure. " & _
                    "Change the number of output clocks in the Configuration window to add more signals. " & _
                    "Or click Next to continue with the wizard."
                Me.CtlRatioOut2.RatioVisible = False
                Me.CtlRatioOut3.RatioVisible = False
                Me.CtlRatioOut4.RatioVisible = False
                Me.CtlRatioOut5.RatioVisible = False
                Me.lblNCLSDirections.Text = "There are no other output clocks to configure. " & _
                    "Change the number of output clocks in the Configuration window to add more signals. " & _
                    "Or click Next to continue with the wizard."
                Me.CtlNC2LS.EquationVisible = False
                Me.CtlNC3LS.EquationVisible = False
                Me.CtlNC4LS.EquationVisible = False
                Me.CtlNC5LS.EquationVisible = False

            End If

            ' Runs after the count-based setup on purpose: in frame-sync mode it overrides the
            ' input directions and visibility so only CKIN2 takes a ratio, hides the CKOUT5 ratio
            ' and shows the frame-sync divider control instead, whatever counts were chosen.
            If Me.cbxEnableFSYNC.Checked Then
                Me.lblInputClocksDirections.Text = "Enter the ratio for CKIN2. CKIN3 and CKIN4 are configured later using CLKIN3RATE and CLKIN4RATE."
                Me.CtlRatioIn2.RatioVisible = True
                Me.CtlRatioIn3.RatioVisible = False
                Me.CtlRatioIn4.RatioVisible = False
                Me.CtlNCLSFsyncWithMath1.EquationVisible = True
                Me.CtlRatioOut5.RatioVisible = False
            End If

            ' Snapshot taken before any inexact step can change the input count; btnBackPlans
            ' restores both values from it.
            _originalInputCount = Me.nudCountInput.Value
            _originalInputMax = Me.nudCountInput.Maximum

            If Me.cbxForceInexact.Checked Then
                ' Below the crossover output frequency the minimum f3 is pinned: the spin box
                ' shows 16 and is locked, and MINIMUM_F3_LIMIT_HZ is set to 16000. That field is
                ' assigned through the type name, so it is shared and keeps this value for later
                ' searches.
                If FrequencyPlanInexact.CROSS_OVER_FREQ_HZ > Me.ctlFreqs.OutputFrequencyHz Then
                    Me.nudMinimumF3.Value = 16
                    Me.nudMinimumF3.Enabled = False
                    FrequencyPlanInexact.MINIMUM_F3_LIMIT_HZ = 16000
                Else
                    Me.nudMinimumF3.Enabled = True
                End If

                lblSearchDirections.Text = "Using an approximate value for the output clock frequency has been chosen. Enter the search refinements for the inexact mode frequency planning. This will help reduce the number of possible frequency plans."
                Me.MakePanelVisible(PanelOption.SearchRefinements)
            Else
                ' Without forced inexact mode the exact path continues with the input-clock
                ' ratios.
                Me.MakePanelVisible(PanelOption.Inputs)
            End If


        Else
            MsgBox("Output Clock Error: " & str)
            Exit Sub
        End If
    End Sub

    ' Handle Next button clicks
    Private Sub btnNextInputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextInputs.Click
        ' Each check receives the text returned by the previous one, so all four clocks are
        ' checked and any non-empty result blocks the step; CKIN1 is checked again because it is
        ' the base of the other ratios.
        _inexactModeDetails = ""
        Dim str As String = ""

        ' check for out of range numbers
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.ctlFreqs.InputFrequencyHz), 1, True)
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.CtlRatioIn2.OutputFrequencyHz), 2, True)
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.CtlRatioIn3.OutputFrequencyHz), 3, True)
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.CtlRatioIn4.OutputFrequencyHz), 4, True)
        If str.Length > 0 Then
            MsgBox("Input Clocks Error: " & str)
            Exit Sub
        End If
        Me.MakePanelVisible(PanelOption.Outputs)
    End Sub

    Private Sub btnNextN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextN3.Click

        Dim str As String = ""

        ' Only CKIN2 to CKIN4 are checked here, as N31 and CKIN1 come from the chosen inexact
        ' plan.
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.CtlN32.CKIN_Hz), 2, True)
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.CtlN33.CKIN_Hz), 3, True)
        str = HandleError(str, Range.IsValidInputFrequency(_chipType, False, Me.CtlN34.CKIN_Hz), 4, True)

        If str.Length > 0 Then
            MsgBox("Input Clocks Error: " & str)
            Exit Sub
        End If

        Me.MakePanelVisible(PanelOption.OtherLS)

    End Sub

    Private Sub btnNextNCLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextNCLS.Click
        Dim str As String = ""

        ' CKOUT1 is not checked here because its actual frequency comes from the selected inexact
        ' plan.
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlNC2LS.OutputClockFrequencyHz), 2, False)
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlNC3LS.OutputClockFrequencyHz), 3, False)
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlNC4LS.OutputClockFrequencyHz), 4, False)
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlNC5LS.OutputClockFrequencyHz), 5, False)

        If str.Length > 0 Then
            MsgBox("Output Clocks Error: " & str)
            Exit Sub
        End If

        Dim strCkout1 As String = ""
        Dim strCkout2 As String = ""
        Dim strCkout3 As String = ""
        Dim strCkout4 As String = ""
        Dim strCkout5 As String = ""

        ' A fresh plan object replaces any answer left from the exact path, so the results reflect
        ' only the inexact selection.
        _planAnswer = New FrequencyPlanner.FrequencyPlanValuesM

        Dim Current As FrequencyPlanner.FrequencyPlanValuesInexact
        ' The inexact plan picked earlier, indexed by _selected; its fin, foutActual and dividers
        ' are the reference for everything built below.
        Current = _answers.Item(_selected)

        ' Create Input Ratios
        Dim inputRatios As New RatioList(False)
        inputRatios.SetRatio(2, New Ratio(Me.CtlN32.CKIN_Hz, Current.fin))
        inputRatios.SetRatio(3, New Ratio(Me.CtlN33.CKIN_Hz, Current.fin))
        inputRatios.SetRatio(4, New Ratio(Me.CtlN34.CKIN_Hz, Current.fin))
        inputRatios.ReduceAll()

        Dim outputRatios As New RatioList(True)
        outputRatios.SetRatio(2, New Ratio(Me.CtlNC2LS.OutputClockFrequencyHz, Current.foutActual))
        outputRatios.SetRatio(3, New Ratio(Me.CtlNC3LS.OutputClockFrequencyHz, Current.foutActual))
        outputRatios.SetRatio(4, New Ratio(Me.CtlNC4LS.OutputClockFrequencyHz, Current.foutActual))
        outputRatios.SetRatio(5, New Ratio(Me.CtlNC5LS.OutputClockFrequencyHz, Current.foutActual))
        outputRatios.ReduceAll()

        With _planAnswer
            .inputRatios = inputRatios.Clone
            .outputRatios = outputRatios.Clone

            .denominator = Current.denominator
            .f3 = Current.f3
            .fin1 = Current.fin
            .fin2 = Me.CtlN32.CKIN_Hz
            .fin3 = Me.CtlN33.CKIN_Hz
            .fin4 = Me.CtlN34.CKIN_Hz
            .fosc = Current.fosc
            .fout1 = Current.foutActual
            .fout2 = Me.CtlNC2LS.OutputClockFrequencyHz
            .fout3 = Me.CtlNC3LS.OutputClockFrequencyHz
            .fout4 = Me.CtlNC4LS.OutputClockFrequencyHz
            .fout5 = Me.CtlNC5LS.OutputClockFrequencyHz
            .N1 = Current.N1
            .N1_HS = Current.N1_HS
            .N2 = Current.N2
            .N2_HS = Current.N2_HS
            .N2_LS = Current.N2_LS
            .N31 = Current.N31
            .N32 = Me.CtlN32.N3
            .N33 = Me.CtlN33.N3
            .N34 = Me.CtlN34.N3
            .NC1_LS = Current.NC1_LS
            .NC2_LS = Me.CtlNC2LS.LowSpeedDivider
            .NC3_LS = Me.CtlNC3LS.LowSpeedDivider
            .NC4_LS = Me.CtlNC4LS.LowSpeedDivider
            .NC5_LS = Me.CtlNC5LS.LowSpeedDivider
            .numerator = Current.numerator

            ' The inexact path always records frame sync off and narrowband on, whatever the chip
            ' range reports.
            .useFSYNC = False
            .useNarrowband = True
            .useFreeRun = Me.cbxEnableFreeRunMode.Checked
            ' In free-run mode the frequency entered for CKIN2 is also stored as xaxbFreq.
            If .useFreeRun Then
                .xaxbFreq = Me.CtlN32.CKIN_Hz
            End If
        End With

        ' The results text is written first and the inexact details are appended to it below, so
        ' the order of these steps decides the layout of rtbAnswer.
        WriteResultsText()
        ' foutActual is divided by one million to show MHz with six decimals; for example
        ' 155520000 Hz shows as 155.520000 MHz. The error is shown in ppm as the plan holds it.
        _inexactModeDetails = "Inexact Mode Details:" & ControlChars.NewLine & _
            "  Actual CKOUT1: " & (Current.foutActual / 1000000).ToString("f6") & " MHz" & ControlChars.NewLine & _
            "  Error between Actual and Desired CKOUT1 Frequency: " & Current.foutError.ToString("f6") & " ppm" & ControlChars.NewLine & ControlChars.NewLine


        ' Each ratio line appears only when the output count reaches that clock; CKOUT1 is listed
        ' for any count of at least 1.
        If Not Me.nudCountOutput.Value < 1 Then
            ' CKOUT1 to CKIN1 is N2 over N1 times N31, reduced; for example N2 = 100, N1 = 10 and
            ' N31 = 5 gives 100 over 50, which reduces to 2 over 1.
            Dim ckout1ToCkin1 As New Ratio(_planAnswer.N2, _planAnswer.N1 * _planAnswer.N31)
            Call ckout1ToCkin1.Reduce()
            strCkout1 = "    CKOUT1 to CKIN1: " & ckout1ToCkin1.ToString & ControlChars.CrLf
        End If

        If Not Me.nudCountOutput.Value < 2 Then
            ' The divider of CKOUT1 goes in the numerator and that of CKOUT2 in the denominator,
            ' so a larger divider gives a smaller ratio; for example NC1_LS = 4 and NC2_LS = 8
            ' gives 4 over 8, reduced to 1 over 2.
            Dim ckout2ToCkout1 As New Ratio(_planAnswer.NC1_LS, _planAnswer.NC2_LS)
            Call ckout2ToCkout1.Reduce()
            strCkout2 = "    CKOUT2 to CKOUT1: " & ckout2ToCkout1.ToString & ControlChars.CrLf
        End If

        If Not Me.nudCountOutput.Value < 3 Then
            Dim ckout3ToCkout1 As New Ratio(_planAnswer.NC1_LS, _planAnswer.NC3_LS)
            Call ckout3ToCkout1.Reduce()
            strCkout3 = "    CKOUT3 to CKOUT1: " & ckout3ToCkout1.ToString & ControlChars.CrLf
        End If

        If Not Me.nudCountOutput.Value < 4 Then
            Dim ckout4ToCkout1 As New Ratio(_planAnswer.NC1_LS, _planAnswer.NC4_LS)
            Call ckout4ToCkout1.Reduce()
            strCkout4 = "    CKOUT4 to CKOUT1: " & ckout4ToCkout1.ToString & ControlChars.CrLf
        End If

        ' Five is the largest output count this form handles, so equality is enough for the last
        ' clock.
        If Me.nudCountOutput.Value = 5 Then
            Dim ckout5ToCkout1 As New Ratio(_planAnswer.NC1_LS, _planAnswer.NC5_LS)
            Call ckout5ToCkout1.Reduce()
            strCkout5 = "    CKOUT5 to CKOUT1: " & ckout5ToCkout1.ToString & ControlChars.CrLf
        End If

        _inexactModeDetails = _inexactModeDetails & _
            "  Actual Output Clock Multiplication Ratios " & ControlChars.CrLf & strCkout1 & strCkout2 & strCkout3 & strCkout4 & strCkout5


        ' Appended with &= after WriteResultsText, so the details follow whatever that call placed
        ' in the box.
        Me.rtbAnswer.Text &= _inexactModeDetails
        ' Cleared so Back from Results does not jump to the Outputs or Ckinrate panel.
        _cameFromExactMode = False
        _cameFromCkinrate = False
        Me.MakePanelVisible(PanelOption.Results)

    End Sub

    Private Sub btnNextOutputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextOutputs.Click
        ' All five outputs are checked before any search; CKOUT5 is taken from the frame-sync
        ' divider control when frame sync is on, since its ratio control is hidden then.
        _inexactModeDetails = ""
        Dim str As String = ""

        ' check for out of range numbers
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.ctlFreqs.OutputFrequencyHz), 1, False)
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlRatioOut2.OutputFrequencyHz), 2, False)
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlRatioOut3.OutputFrequencyHz), 3, False)
        str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlRatioOut4.OutputFrequencyHz), 4, False)

        If Me.cbxEnableFSYNC.Checked Then
            str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlNCLSFsyncWithMath1.OutputClock5FrequencyHz), 5, False)
        Else
            str = HandleError(str, Range.IsValidOutputFrequency(_chipType, False, False, Me.CtlRatioOut5.OutputFrequencyHz), 5, False)
        End If


        If Not str.Length > 0 Then

            Dim inputRatio As New RatioList(False)
            inputRatio.SetRatio(2, New Ratio(Me.CtlRatioIn2.RatioNumerator, Me.CtlRatioIn2.RatioDenominator))
            ' In frame-sync mode CKIN3 and CKIN4 get a placeholder 1 over 1 ratio, because their
            ' rates are set later on the Ckinrate panel.
            If Me.cbxEnableFSYNC.Checked = True Then
                inputRatio.SetRatio(3, New Ratio(1L, 1L))
                inputRatio.SetRatio(4, New Ratio(1L, 1L))
            Else
                inputRatio.SetRatio(3, New Ratio(Me.CtlRatioIn3.RatioNumerator, Me.CtlRatioIn3.RatioDenominator))
                inputRatio.SetRatio(4, New Ratio(Me.CtlRatioIn4.RatioNumerator, Me.CtlRatioIn4.RatioDenominator))
            End If
            inputRatio.ReduceAll()

            Dim outputRatio As New RatioList(True)
            outputRatio.SetRatio(2, New Ratio(Me.CtlRatioOut2.RatioNumerator, Me.CtlRatioOut2.RatioDenominator))
            outputRatio.SetRatio(3, New Ratio(Me.CtlRatioOut3.RatioNumerator, Me.CtlRatioOut3.RatioDenominator))
            outputRatio.SetRatio(4, New Ratio(Me.CtlRatioOut4.RatioNumerator, Me.CtlRatioOut4.RatioDenominator))

            ' With frame sync, CKOUT5 is defined by its low speed divider, so its ratio is 1 over
            ' that divider; for example a divider of 8 gives 1 over 8.
            If Me.cbxEnableFSYNC.Checked Then
                outputRatio.SetRatio(5, New Ratio(1L, Me.CtlNCLSFsyncWithMath1.LowSpeedDivider))
            Else
                outputRatio.SetRatio(5, New Ratio(Me.CtlRatioOut5.RatioNumerator, Me.CtlRatioOut5.RatioDenominator))
            End If
            outputRatio.ReduceAll()

            ' calculate the dividers
            Dim freqplan1 As New FrequencyPlanner.FrequencyPlanMultiple
            ' These caps bound how far the divider search looks for N1 and N2; raising them widens
            ' the search at the cost of run time.
            freqplan1.N1_MAX_FIND = 10000
            freqplan1.N2_MAX_FIND = 100

            Dim chipRange As New FrequencyPlanner.Range(_chipType)

            Dim list As FrequencyPlanner.FrequencyPlanListM

            ' The search uses CKIN1, the CKOUT1 to CKIN1 ratio from ctlFreqs, the chip's
            ' narrowband setting and the frame-sync choice, along with the reduced input and
            ' output ratio lists built above.
            list = freqplan1.FindDividers(Me.ctlFreqs.InputFrequencyHz, Me.ctlFreqs.RatioNumerator, Me.ctlFreqs.RatioDenominator, chipRange.UseNarrowband, Me.cbxEnableFSYNC.Checked, inputRatio, outputRatio)

            ' An empty list means no exact plan exists: the wizard either moves to inexact search
            ' refinements or, when inexact mode is not allowed, shows a message and disables OK.
            If Not list.Count > 0 Then

                'check inexact allowed
                If _allowInexact Then

                    ' Same minimum-f3 rule as in btnNextConfiguration, applied here when falling
                    ' back to inexact mode.
                    If FrequencyPlanInexact.CROSS_OVER_FREQ_HZ > Me.ctlFreqs.OutputFrequencyHz Then
                        Me.nudMinimumF3.Value = 16
                        Me.nudMinimumF3.Enabled = False
                        FrequencyPlanInexact.MINIMUM_F3_LIMIT_HZ = 16000
                    Else
                        Me.nudMinimumF3.Enabled = True
                    End If


                    MakePanelVisible(PanelOption.SearchRefinements)
                    lblSearchDirections.Text = "No solution was found using the exact output frequency value. Now an approximate value will be used. Enter the search refinements for the inexact mode frequency planning. This will help reduce the number of possible frequency plans."
                ElseIf Not _allowInexact Then

                    Me.btnOk.Enabled = False
                    ' The explanation shown differs between narrowband and wideband chip ranges.
                    If chipRange.UseNarrowband Then
                        rtbAnswer.Text = "No answer is available for the provided inputs. " & ControlChars.NewLine & ControlChars.NewLine & _
                                                                       NO_PLAN_MSG & ControlChars.NewLine & ControlChars.NewLine & NO_PLAN_MSG2
                    Else
                        rtbAnswer.Text = "No answer is available for the provided inputs. " & ControlChars.NewLine & ControlChars.NewLine & _
                                                                        NO_PLAN_MSG_WB & ControlChars.NewLine & ControlChars.NewLine & NO_PLAN_MSG2_WB
                    End If
                    MakePanelVisible(PanelOption.Results)
                    ' Set so Back from Results returns to Outputs, where the user can change the
                    ' values that had no solution.
                    _cameFromExactMode = True
                End If

            Else

                ' After an ascending sort on f3, the first item is the plan with the lowest f3.
                list.Sortf3Ascending()
                _planAnswer = list.Item(0)

                ' In frame-sync mode NC5_LS must fit in 19 bits, so any value above 524287 stops
                ' the step here, before any panel change.
                If (cbxEnableFSYNC.Checked) And (_planAnswer.NC5_LS > (2 ^ 19 - 1)) Then
                    MsgBox("NC5_LS is out of range. NC5_LS when using frame sync mode (CK_CONFIG_REG = 1) is limited to 19 bits. attempted value = 0x" & _planAnswer.NC5_LS.ToString("X") & "Please contact BradeVan for assistance.")
                    Exit Sub
                End If

                If Me.cbxEnableFSYNC.Checked Then
                    ' The frame-sync path goes through Ckinrate, where CKIN3 and CKIN4 rates are
                    ' set against fout5 of the chosen plan; the exact-mode flag is cleared so Back
                    ' from Results later returns to Ckinrate.
                    Me.MakePanelVisible(PanelOption.Ckinrate)
                    Me.ckinrate3.SetFsout(_planAnswer.fout5)
                    Me.ckinrate4.SetFsout(_planAnswer.fout5)
                    _cameFromExactMode = False
                Else
                    _cameFromExactMode = True
                    WriteResultsText()
                    MakePanelVisible(PanelOption.Results)
                    Me.btnOk.Enabled = True
                End If
            End If
        Else
            MsgBox("Output Clocks Error: " & str)
        End If

    End Sub

End Class
