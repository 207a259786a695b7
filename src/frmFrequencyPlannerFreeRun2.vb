' Runs a step-by-step free-run frequency planner dialog for the chip chosen through ChipType. The
' configuration step checks the XA-XB frequency and the CKIN1/CKOUT1 ranges, the search step sets
' limits and collects candidate plans into _answers, and the plans step stores the chosen index in
' _selected. Two more steps collect the extra input and output clocks, and the last step combines
' them with the chosen candidate into _planAnswer and a text report. MakePanelVisible shows one
' panel per step, and each Next/Back handler moves to the neighbouring panel, so the handlers
' depend on the earlier steps having filled the shared fields. After OK, the caller reads the
' result through PlanAnswer, PlanAnswerBW, PartNumber, FreeRunAnswerDetailsString and the count
' properties.
Imports PrecisionClock

Public Class frmFrequencyPlannerFreeRun2

#Region "Constants"

  ''' <summary>
  ''' Caption prefix; the load handler appends the chip name, so ChipType should be set before the
  ''' form is shown.
  ''' </summary>
  Private Const FORM_TITLE As String = "DSPLLsim: Free Run Mode Frequency Planner"
  Private Const HINT As String = "Note: These are ratios of integers and are exact."

#End Region

#Region "Member Variables"

  ''' <summary>
  ''' Candidate plans from the most recent search; indexed by _selected and written out whole by
  ''' Save.
  ''' </summary>
  Private _answers As FrequencyPlanner.FrequencyPlanListFreeRun
  Private _chipType As ChipTypeOption
  ''' <summary>
  ''' Cleared by the Next handlers and filled only when the final step builds the results, so
  ''' FreeRunAnswerDetailsString is empty unless that step completed.
  ''' </summary>
  Private _freeRunModeDetails As String
  ''' <summary>
  ''' Stays Nothing until btnNextNCLS_Click builds it from the chosen candidate plus the extra clock
  ''' controls.
  ''' </summary>
  Private _planAnswer As FrequencyPlanner.FrequencyPlanValuesM
  Private _planAnswerBW As FrequencyPlanner.LoopBandwidthValues
  ''' <summary>
  ''' Zero-based index into _answers, taken from the one-based nudChoice value.
  ''' </summary>
  Private _selected As Integer

#End Region

#Region "Properties"

  ''' <summary>
  ''' Sets the range, default value and visibility of the input and output count spinners for each
  ''' known chip, then stores the chip for the range checks and planner calls. Maximum is always
  ''' assigned before Value so the new default never exceeds the limit. Hidden spinners still hold
  ''' their values, and HandleError and the panel setup read them. For example, LMK04906 leaves an
  ''' output count of 1, so no CKOUT2 to CKOUT5 is ever checked. A chip not listed here leaves the
  ''' spinners unchanged but is still stored.
  ''' </summary>
  Public WriteOnly Property ChipType() As ChipTypeOption
    Set(ByVal Value As ChipTypeOption)
      Select Case Value
        Case ChipTypeOption.CDCE906
          nudCountInput.Maximum = 2
          nudCountOutput.Maximum = 2
          nudCountInput.Value = 2
          nudCountOutput.Value = 2
          nudCountInput.Visible = False
          nudCountOutput.Visible = True
          lblCountInput.Visible = False
          lblCountOutput.Visible = True
          lblPartNumber.Visible = True
        Case ChipTypeOption.CDCE949
          nudCountInput.Maximum = 4
          nudCountInput.Minimum = 2
          nudCountOutput.Maximum = 5
          nudCountInput.Value = 4
          nudCountOutput.Value = 5
          nudCountInput.Visible = True
          nudCountOutput.Visible = True
          lblCountInput.Visible = True
          lblCountOutput.Visible = True
          lblPartNumber.Visible = True
        Case ChipTypeOption.LMK04906
          nudCountInput.Maximum = 2
          nudCountOutput.Maximum = 1
          nudCountInput.Value = 2
          nudCountOutput.Value = 1
          nudCountInput.Visible = False
          nudCountOutput.Visible = False
          lblCountInput.Visible = False
          lblCountOutput.Visible = False
          lblPartNumber.Visible = True
        Case ChipTypeOption.LMK04816
          nudCountInput.Maximum = 2
          nudCountOutput.Maximum = 2
          nudCountInput.Value = 2
          nudCountOutput.Value = 2
          nudCountInput.Visible = False
          nudCountOutput.Visible = True
          lblCountInput.Visible = False
          lblCountOutput.Visible = True
          lblPartNumber.Visible = True
        Case ChipTypeOption.LMK04832
          nudCountInput.Maximum = 4
          nudCountInput.Minimum = 2
          nudCountOutput.Maximum = 5
          nudCountInput.Value = 4
          nudCountOutput.Value = 5
          nudCountInput.Visible = True
          nudCountOutput.Visible = True
          lblCountInput.Visible = True
          lblCountOutput.Visible = True
          lblPartNumber.Visible = True
      End Select
      _chipType = Value
    End Set
  End Property
  Public ReadOnly Property CountInput() As Integer
    Get
      Return CType(nudCountInput.Value, Integer)
    End Get
  End Property
  Public ReadOnly Property CountOutput() As Integer
    Get
      Return CType(nudCountOutput.Value, Integer)
    End Get
  End Property
  ''' <summary>
  ''' Empty until the results step has run; each earlier Next step clears it.
  ''' </summary>
  Public ReadOnly Property FreeRunAnswerDetailsString() As String
    Get
      Return _freeRunModeDetails
    End Get
  End Property
  ''' <summary>
  ''' Text of the part number label, which the results step fills from the built plan.
  ''' </summary>
  Public ReadOnly Property PartNumber() As String
    Get
      Return lblPartNumber.Text
    End Get
  End Property
  Public ReadOnly Property PlanAnswer() As FrequencyPlanner.FrequencyPlanValuesM
    Get
      Return _planAnswer
    End Get
  End Property
  Public ReadOnly Property PlanAnswerBW() As FrequencyPlanner.LoopBandwidthValues
    Get
      Return _planAnswerBW
    End Get
  End Property

#End Region

#Region "Methods"

#Region "Constructor"

  Public Sub New()

    MyBase.New()
    InitializeComponent()
  End Sub

#End Region

#Region "Events and Delegates"

  ''' <summary>
  ''' The Back buttons retrace the forward order Configuration, SearchRefinements, PossiblePlans,
  ''' OtherN3, OtherLS, Results, and each one returns to the panel before its own.
  ''' </summary>
  Private Sub btnBackN3_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
              Handles btnBackN3.Click
        MakePanelVisible(PanelOption.PossiblePlans)
    End Sub
  Private Sub btnBackNCLS_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
              Handles btnBackNCLS.Click
    MakePanelVisible(PanelOption.OtherN3)
  End Sub
  Private Sub btnBackPlans_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
              Handles btnBackPlans.Click
    MakePanelVisible(PanelOption.SearchRefinements)
  End Sub
  Private Sub btnBackResults_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
              Handles btnBackResults.Click
    MakePanelVisible(PanelOption.OtherLS)
  End Sub

  Private Sub btnBackSearch_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
              Handles btnBackSearch.Click
    MakePanelVisible(PanelOption.Configuration)
  End Sub
  'when use clicks cancel simply send back cancel as dialog result
  Private Sub btnCancel_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
              Handles btnCancel3.Click, btnCancel1.Click, btnCancelN3.Click, _
                      btnCancelNCLS.Click, btnCancelSearch.Click
    ' One handler serves every Cancel button on every panel, so the caller sees Cancel whichever
    ' step was open.
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
  ''' <summary>
  ''' First Next step. It validates the XA-XB choice and the CKIN1/CKOUT1 frequencies, then sets up
  ''' which extra-clock equation controls the later panels will show.
  ''' </summary>
  Private Sub btnNextConfiguration_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
              Handles btnNextConfiguration.Click
    Dim answer As String
    Dim freq As Double
    Dim ri As FrequencyPlanner.Status
    Dim ro As FrequencyPlanner.Status

    ' Clears any details left over from an earlier pass through the wizard.
    _freeRunModeDetails = ""
    If rbXAXBFreq.Checked = True Then
      freq = CType(nudXAXBFreq.Value, Double)
      ' Rejects values that fall between or beyond the four bands, with the edges inclusive. For
      ' example, 50 MHz lies in the gap above 41 and below 55, so it is refused, while 41 itself
      ' passes. The check runs only for an explicit frequency; the range option picks one of the
      ' fixed bands instead.
      If freq < 37 Or (freq > 41 And freq < 55) Or _
         (freq > 61 And freq < 109) Or (freq > 125.5 And freq < 163) Or _
         freq > 180 Then
        MsgBox("XA-XB frequency is out of range. Valid ranges: " & _
                "37 to 41 MHz, 55 to 61 MHz, 109 to 125.5 MHz, 163 to 180 MHz")
        Exit Sub
      End If
    End If
    answer = ""
    ' Order 1 makes HandleError report CKIN1 as long as the input count is at least 1.
    ri = FrequencyPlanner.Range.IsValidInputFrequency(_chipType, False, ctlFreqs.InputFrequencyHz)
    ' answer starts empty, so any text coming back means a failed check.
    answer = HandleError(answer, ri, 1, True)
    If answer.Length > 0 Then
      MsgBox("Input Clock Error: " & answer)
      Exit Sub
    End If
    ro = FrequencyPlanner.Range.IsValidOutputFrequency(_chipType, False, False, ctlFreqs.OutputFrequencyHz)
    answer = HandleError(answer, ro, 1, False)
    If answer.Length > 0 Then
      MsgBox("Output Clock Error: " & answer)
      Exit Sub
    End If
    ' N31 and N32 come from the chosen plan, so with one or two inputs only CtlN32's equation is
    ' shown. Counts 3 and 4 also show N33 and N34. Any other count leaves the previous visibility
    ' in place.
    If nudCountInput.Value = 1 Or nudCountInput.Value = 2 Then
      lblN3Directions.Text = "There are no other input clocks to configure."
      CtlN32.EquationVisible = True
      CtlN33.EquationVisible = False
      CtlN34.EquationVisible = False
    ElseIf nudCountInput.Value = 3 Then
      lblN3Directions.Text = "Enter the other N3 values based" & _
          " on the calculated f3. N31 and N32 have already been calculated" & _
          " in previous steps."
      CtlN32.EquationVisible = True
      CtlN33.EquationVisible = True
      CtlN34.EquationVisible = False
    ElseIf nudCountInput.Value = 4 Then
      lblN3Directions.Text = "Enter the other N3 values based" & _
          " on the calculated f3. N31 and N32 have already been calculated" & _
          " in previous steps."
      CtlN32.EquationVisible = True
      CtlN33.EquationVisible = True
      CtlN34.EquationVisible = True
    End If
    ' NC1_LS comes from the chosen plan, so the number of visible low-speed divider equations is
    ' one less than the output count. For example, a count of 3 shows NC2 and NC3.
    If nudCountOutput.Value = 1 Then
      lblNCLSDirections.Text = "There are no other output clocks to configure."
      CtlNC2LS.EquationVisible = False
      CtlNC3LS.EquationVisible = False
      CtlNC4LS.EquationVisible = False
      CtlNC5LS.EquationVisible = False
    ElseIf nudCountOutput.Value = 2 Then
      lblNCLSDirections.Text = "Enter the other low speed dividers" & _
          " for the output clocks based on N1_HS and fosc. NC1_LS has" & _
          " already been calculated in the previous steps."
      CtlNC2LS.EquationVisible = True
      CtlNC3LS.EquationVisible = False
      CtlNC4LS.EquationVisible = False
      CtlNC5LS.EquationVisible = False
    ElseIf nudCountOutput.Value = 3 Then
      lblNCLSDirections.Text = "Enter the other low speed dividers" & _
          " for the output clocks based on N1_HS and fosc. NC1_LS has" & _
          " already been calculated in the previous steps."
      CtlNC2LS.EquationVisible = True
      CtlNC3LS.EquationVisible = True
      CtlNC4LS.EquationVisible = False
      CtlNC5LS.EquationVisible = False
    ElseIf nudCountOutput.Value = 4 Then
      lblNCLSDirections.Text = "Enter the other low speed dividers" & _
          " for the output clocks based on N1_HS and fosc. NC1_LS has" & _
          " already been calculated in the previous steps."
      CtlNC2LS.EquationVisible = True
      CtlNC3LS.EquationVisible = True
      CtlNC4LS.EquationVisible = True
      CtlNC5LS.EquationVisible = False
    ElseIf nudCountOutput.Value = 5 Then
      lblNCLSDirections.Text = "Enter the other low speed dividers" & _
          " for the output clocks based on N1_HS and fosc. NC1_LS has" & _
          " already been calculated in the previous steps."
      CtlNC2LS.EquationVisible = True
      CtlNC3LS.EquationVisible = True
      CtlNC4LS.EquationVisible = True
      CtlNC5LS.EquationVisible = True
    End If
    MakePanelVisible(PanelOption.SearchRefinements)
  End Sub
  ''' <summary>
  ''' Validates CKIN2 to CKIN4 in a single pass. HandleError skips any order above the input count,
  ''' so hidden controls cannot block the step. For example, with a count of 2 only CKIN2 is
  ''' checked.
  ''' </summary>
  Private Sub btnNextN3_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
            Handles btnNextN3.Click
    Dim answer As String

    _freeRunModeDetails = ""
    answer = ""
    answer = HandleError(answer, _
                         FrequencyPlanner.Range.IsValidInputFrequency(_chipType, False, CtlN32.CKIN_Hz), _
                         2, True)
    answer = HandleError(answer, _
                         FrequencyPlanner.Range.IsValidInputFrequency(_chipType, False, CtlN33.CKIN_Hz), _
                         3, True)
    answer = HandleError(answer, _
                         FrequencyPlanner.Range.IsValidInputFrequency(_chipType, False, CtlN34.CKIN_Hz), _
                         4, True)
    If answer.Length > 0 Then
      MsgBox("Input Clocks Error: " & answer)
      Exit Sub
    End If
    MakePanelVisible(PanelOption.OtherLS)
  End Sub
  ''' <summary>
  ''' Validates CKOUT2 to CKOUT5, skipping any order above the output count, and then assembles the
  ''' final plan and the report text.
  ''' </summary>
  Private Sub btnNextNCLS_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
            Handles btnNextNCLS.Click
    Dim answer As String
    Dim fo As FrequencyPlanner.FrequencyPlanValuesFreeRun

    answer = ""
    answer = HandleError(answer, _
           FrequencyPlanner.Range.IsValidOutputFrequency(_chipType, False, False, CtlNC2LS.OutputClockFrequencyHz), _
           2, False)
    answer = HandleError(answer, _
           FrequencyPlanner.Range.IsValidOutputFrequency(_chipType, False, False, CtlNC3LS.OutputClockFrequencyHz), _
           3, False)
    answer = HandleError(answer, _
           FrequencyPlanner.Range.IsValidOutputFrequency(_chipType, False, False, CtlNC4LS.OutputClockFrequencyHz), _
           4, False)
    answer = HandleError(answer, _
           FrequencyPlanner.Range.IsValidOutputFrequency(_chipType, False, False, CtlNC5LS.OutputClockFrequencyHz), _
           5, False)
    If answer.Length > 0 Then
      MsgBox("Output Clocks Error: " & answer)
      Exit Sub
    End If

    _planAnswer = New FrequencyPlanner.FrequencyPlanValuesM
    ' The candidate the user picked on the plans panel; its values fill most of the plan.
    fo = _answers.Item(_selected)
    'Fill in details

    Dim ri As New FrequencyPlanner.RatioList(False)
    ' Each extra input is paired with CKIN1 (fo.fin) and each extra output with the desired CKOUT1
    ' (fo.foutUser). Every slot is filled even for unused clocks, and ReduceAll runs only after
    ' all slots are set.
    ri.SetRatio(2, New FrequencyPlanner.Ratio(CtlN32.CKIN_Hz, fo.fin))
    ri.SetRatio(3, New FrequencyPlanner.Ratio(CtlN33.CKIN_Hz, fo.fin))
    ri.SetRatio(4, New FrequencyPlanner.Ratio(CtlN34.CKIN_Hz, fo.fin))
    ri.ReduceAll()
    Dim ro As New FrequencyPlanner.RatioList(True)
    ro.SetRatio(2, New FrequencyPlanner.Ratio( _
      CtlNC2LS.OutputClockFrequencyHz, fo.foutUser))
    ro.SetRatio(3, New FrequencyPlanner.Ratio( _
      CtlNC3LS.OutputClockFrequencyHz, fo.foutUser))
    ro.SetRatio(4, New FrequencyPlanner.Ratio( _
      CtlNC4LS.OutputClockFrequencyHz, fo.foutUser))
    ro.SetRatio(5, New FrequencyPlanner.Ratio( _
      CtlNC5LS.OutputClockFrequencyHz, fo.foutUser))
    ro.ReduceAll()
    ' Values fixed by the search (N1, N2, N31, N32, NC1_LS, fosc, f3) come from the candidate,
    ' while the extra clocks, N33, N34 and NC2_LS to NC5_LS come from the panel controls. The
    ' flags mark free-run mode with FSYNC off and narrowband on.
    With _planAnswer
      .useFreeRun = True
      .inputRatios = ri.Clone
      .outputRatios = ro.Clone
      .denominator = fo.denominator
      .f3 = fo.f3
      .fin1 = fo.fin
      .fin2 = CtlN32.CKIN_Hz
      .fin3 = CtlN33.CKIN_Hz
      .fin4 = CtlN34.CKIN_Hz
      .fosc = fo.fosc
      .fout1 = fo.foutUser
      .fout2 = CtlNC2LS.OutputClockFrequencyHz
      .fout3 = CtlNC3LS.OutputClockFrequencyHz
      .fout4 = CtlNC4LS.OutputClockFrequencyHz
      .fout5 = CtlNC5LS.OutputClockFrequencyHz
      .xaxbFreq = fo.xaxbFreq
      .N1 = fo.N1
      .N1_HS = fo.N1_HS
      .N2 = fo.N2
      .N2_HS = fo.N2_HS
      .N2_LS = fo.N2_LS
      .N31 = fo.N31
      .N32 = fo.N32
      .N33 = CtlN33.N3
      .N34 = CtlN34.N3
      .NC1_LS = fo.NC1_LS
      .NC2_LS = CtlNC2LS.LowSpeedDivider
      .NC3_LS = CtlNC3LS.LowSpeedDivider
      .NC4_LS = CtlNC4LS.LowSpeedDivider
      .NC5_LS = CtlNC5LS.LowSpeedDivider
      .numerator = fo.numerator
      .useFSYNC = False
      .useNarrowband = True
    End With

    ' The report is built in order from the plan text, loop bandwidth, lock range, phase offset
    ' resolution and free-run details. The bandwidth must be computed before CreateLoopBWAnswer
    ' reads _planAnswerBW.
    rtbAnswer.Text = Glue.WriteFreqPlanAnswer(_planAnswer, ro, _
      CType(nudCountInput.Value, Integer), CType(nudCountOutput.Value, Integer), _
      False, _chipType)
    Dim bw As New FrequencyPlanner.LoopBandwidth(_chipType)
    _planAnswerBW = bw.CalculateBandwidths(_planAnswer)
    lblPartNumber.Text = Glue.CreatePartNumber(_chipType, _planAnswer)
    lblPartNumber.Visible = True
    rtbAnswer.Text += Glue.CreateLoopBWAnswer(_chipType, _planAnswerBW)
    Dim lr As New FrequencyPlanner.LockRange(_chipType)
    rtbAnswer.Text += lr.FindRange(CType(nudCountInput.Value, Integer), _
                      CType(nudCountOutput.Value, Integer), _
                      _planAnswer).ToString()
    rtbAnswer.Text &= Glue.WritePhaseOffsetResolution( _
                      _planAnswer.N1_HS, _
                      _planAnswer.fosc)
    ' Actual CKOUT1 is converted from Hz to MHz with six decimals, so 155520000 Hz shows as
    ' 155.520000 MHz; the error is given in ppm.
    _freeRunModeDetails = "Free Run Mode Details: " & _
                      vbCrLf & _
         "  Actual CKOUT1 while in Free Run: " & (fo.foutActual / 1.0E+06).ToString("f6") & " MHz" & _
                      vbCrLf & _
         "  Error between Actual and Desired CKOUT1: " & fo.foutError.ToString("f6") & " ppm" & vbCrLf & _
         "  Actual CKOUT1/XA-XB Frequency Ratio: " & fo.ratio.ToString("f6") & vbCrLf & vbCrLf

    rtbAnswer.Text += _freeRunModeDetails
    MakePanelVisible(PanelOption.Results)
  End Sub
  ''' <summary>
  ''' Copies the chosen candidate into the N3 and low-speed divider controls so their equations use
  ''' its f3, fosc and N1_HS. nudChoice is one-based, so a choice of 3 selects item 2. Only N31, N32
  ''' and NC1_LS are set directly; the other controls get only the shared inputs.
  ''' </summary>
  Private Sub btnNextPlans_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
              Handles btnNextPlans.Click

    _freeRunModeDetails = ""
    _selected = CType(nudChoice.Value, Integer) - 1
    CtlN31.N3 = _answers.Item(_selected).N31
    CtlN32.N3 = _answers.Item(_selected).N32
    CtlN31.F3_Hz = _answers.Item(_selected).f3
    CtlN32.F3_Hz = _answers.Item(_selected).f3
    CtlN33.F3_Hz = _answers.Item(_selected).f3
    CtlN34.F3_Hz = _answers.Item(_selected).f3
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
  Private Sub btnNextSearch_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
              Handles btnNextSearch.Click
    ' The plans panel opens even when nothing was found; RunFreeRunMode then shows a message and
    ' disables moving on.
    RunFreeRunMode()
    MakePanelVisible(PanelOption.PossiblePlans)
  End Sub
  Private Sub btnOk_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
            Handles btnOk.Click
    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
            Handles btnSave.Click
    ' Writes every candidate from the last search, not only the chosen one. RunFreeRunMode hides
    ' this button when the search found nothing.
    If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
      _answers.SaveToCSVFile(SaveFileDialog.FileName)
    End If
  End Sub

  Private Sub frmFrequencyPlannerFreeRun2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    'Puts a variable in the window caption that indicates what chip this is for
    Me.Text = FORM_TITLE & " for " & _chipType.ToString()

    ' The order of these entries must match the index-to-band mapping in RunFreeRunMode: index 0
    ' maps to FREQ_BAND0, which is 163 to 180 MHz, and so on.
    cbxFreqRange.Items.Add("163 to 180 MHz")
    cbxFreqRange.Items.Add("109 to 125.5 MHz")
    cbxFreqRange.Items.Add("55 to 61 MHz")
    cbxFreqRange.Items.Add("37 to 41 MHz")
    cbxFreqRange.SelectedIndex = 0
    MakePanelVisible(PanelOption.Configuration)
  End Sub

#End Region

#Region "Private Subs"

  ''' <summary>
  ''' Adds one line per failed check to errStr and returns it. A check is ignored when its order
  ''' exceeds the active input or output count, or when the status is fine. For example, with 3
  ''' outputs a bad CKOUT4 is skipped. Each message starts with a line break, so the caller's prefix
  ''' sits on its own line.
  ''' </summary>
  Private Function HandleError(ByVal errStr As String, _
                               ByVal rangeStatus As FrequencyPlanner.Status, _
                               ByVal order As Integer, _
                               ByVal isInput As Boolean) As String
    If isInput Then
      If order > nudCountInput.Value OrElse rangeStatus.isFine Then
        Return errStr
      End If
      Return errStr & vbCrLf & "CKIN" & order.ToString & ": " & rangeStatus.Feedback
    Else
      If order > nudCountOutput.Value OrElse rangeStatus.isFine Then
        Return errStr
      End If
      Return errStr & vbCrLf & "CKOUT" & order.ToString & ": " & rangeStatus.Feedback
    End If
  End Function

  ''' <summary>
  ''' Each case shows one of the six panels and hides the other five.
  ''' </summary>
  Private Sub MakePanelVisible(ByVal p As PanelOption)
    Select Case p
      Case PanelOption.Configuration
        pConfiguration.Visible = True
        pResults.Visible = False
        pSearchRefinements.Visible = False
        pPossibleFrequencyPlans.Visible = False
        pN3.Visible = False
        pNCLS.Visible = False
      Case PanelOption.Results
        pConfiguration.Visible = False
        pResults.Visible = True
        pSearchRefinements.Visible = False
        pPossibleFrequencyPlans.Visible = False
        pN3.Visible = False
        pNCLS.Visible = False
      Case PanelOption.PossiblePlans
        pConfiguration.Visible = False
        pResults.Visible = False
        pSearchRefinements.Visible = False
        pPossibleFrequencyPlans.Visible = True
        pN3.Visible = False
        pNCLS.Visible = False
      Case PanelOption.SearchRefinements
        pConfiguration.Visible = False
        pResults.Visible = False
        pSearchRefinements.Visible = True
        pPossibleFrequencyPlans.Visible = False
        pN3.Visible = False
        pNCLS.Visible = False
      Case PanelOption.OtherN3
        pConfiguration.Visible = False
        pResults.Visible = False
        pSearchRefinements.Visible = False
        pPossibleFrequencyPlans.Visible = False
        pN3.Visible = True
        pNCLS.Visible = False
      Case PanelOption.OtherLS
        pConfiguration.Visible = False
        pResults.Visible = False
        pSearchRefinements.Visible = False
        pPossibleFrequencyPlans.Visible = False
        pN3.Visible = False
        pNCLS.Visible = True
    End Select
  End Sub
  Private Sub rbXAXBFreq_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles rbXAXBFreq.CheckedChanged
    ' CheckedChanged also fires on the button being unchecked, so only the newly checked button's
    ' handler changes which input is enabled.
    If rbXAXBFreq.Checked Then
      nudXAXBFreq.Enabled = True
      cbxFreqRange.Enabled = False
    End If
  End Sub
  Private Sub rbXAXBRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles rbXAXBRange.CheckedChanged
    If rbXAXBRange.Checked Then
      nudXAXBFreq.Enabled = False
      cbxFreqRange.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' Runs the planner search and fills the plans grid. The error and f3 limits are assigned through
  ''' the type name before the search starts. nudMinimumF3 is in kHz, so 2 becomes 2000 Hz, and the
  ''' XA-XB value is converted from MHz to Hz, so 40 becomes 40000000.
  ''' </summary>
  Private Sub RunFreeRunMode()
    Dim planner As New FrequencyPlanner.FrequencyPlanFreeRun
    Dim freerunRange As FrequencyPlanner.FrequencyPlanFreeRun.XAXBFreqBandType

    FrequencyPlanner.FrequencyPlanFreeRun.MAXIMUM_FOUT_ERROR_PPM = _
      CType(nudMaximumError.Value, Double)
    FrequencyPlanner.FrequencyPlanFreeRun.MINIMUM_F3_LIMIT_HZ = _
      CType((nudMinimumF3.Value * 1000), Long)
    If rbXAXBFreq.Checked Then
      _answers = planner.GetFrequencyPlans( _
        CType(CType(nudXAXBFreq.Value, Double) * 1000000, Long), _
        ctlFreqs.InputFrequencyHz, ctlFreqs.RatioNumerator, _
        ctlFreqs.RatioDenominator)
    Else
      ' Band 0 is the fallback when the list index is outside 0 to 3.
      freerunRange = FrequencyPlanner.FrequencyPlanFreeRun.XAXBFreqBandType.FREQ_BAND0
      Select Case cbxFreqRange.SelectedIndex
        Case 0 : freerunRange = FrequencyPlanner.FrequencyPlanFreeRun.XAXBFreqBandType.FREQ_BAND0
        Case 1 : freerunRange = FrequencyPlanner.FrequencyPlanFreeRun.XAXBFreqBandType.FREQ_BAND1
        Case 2 : freerunRange = FrequencyPlanner.FrequencyPlanFreeRun.XAXBFreqBandType.FREQ_BAND2
        Case 3 : freerunRange = FrequencyPlanner.FrequencyPlanFreeRun.XAXBFreqBandType.FREQ_BAND3
      End Select
      _answers = planner.GetFrequencyPlansXAXBRange(freerunRange, _
        ctlFreqs.InputFrequencyHz, ctlFreqs.RatioNumerator, _
        ctlFreqs.RatioDenominator)
    End If

    ' Unbinds the previous table before the grid is rebuilt or hidden.
    dgPlans.DataSource = Nothing
    ' With no candidates, the Next button and the choice spinner are disabled, so _selected can
    ' never index an empty list.
    If _answers.Count = 0 Then
      lblPossibleDirections.Text = "No answers were found. Click Back" & _
        " and redefine the search criteria to find some solutions. Remember" & _
        " that f3 can be as low as 2kHz."
      btnNextPlans.Enabled = False
      nudChoice.Enabled = False
      dgPlans.Visible = False
      btnSave.Visible = False
      lblDesiredOutput.Visible = False
    Else
      ' One ten-slot array is reused for every row; each Rows.Add creates a new row from the
      ' current values. All columns are padded strings for display. f3 is converted from Hz to kHz
      ' with three decimals, so 2000 Hz shows as 2.000.
      Dim row(9) As Object
      Dim plans As New DataTable
      plans.Columns.Add("Row Number", GetType(String))
      plans.Columns.Add("Error (PPM)", GetType(String))
      plans.Columns.Add("Actual CKOUT1 / XA-XB", GetType(String))
      plans.Columns.Add("XA-XB (MHz)", GetType(String))
      plans.Columns.Add("Actual CKOUT1 (MHz)", GetType(String))
      plans.Columns.Add("f3 (kHz)", GetType(String))
      plans.Columns.Add("N1", GetType(String))
      plans.Columns.Add("N2", GetType(String))
      plans.Columns.Add("N31", GetType(String))
      plans.Columns.Add("N32", GetType(String))

      For i As Integer = 0 To _answers.Count - 1
        row(0) = (i + 1).ToString.PadLeft(6, " "c)
        row(1) = _answers.Item(i).foutError.ToString("f6").PadLeft(10, " "c)
        row(2) = _answers.Item(i).ratio.ToString("f6").PadLeft(10, " "c)
        row(3) = (_answers.Item(i).xaxbFreq / 1000000).ToString("f6").PadLeft(12, " "c)
        row(4) = (_answers.Item(i).foutActual / 1000000).ToString("f6").PadLeft(12, " "c)
        row(5) = (_answers.Item(i).f3 / 1000).ToString("f3").PadLeft(9, " "c)
        row(6) = _answers.Item(i).N1.ToString.PadLeft(7, " "c)
        row(7) = _answers.Item(i).N2.ToString.PadLeft(9, " "c)
        row(8) = _answers.Item(i).N31.ToString.PadLeft(7, " "c)
        row(9) = _answers.Item(i).N32.ToString.PadLeft(7, " "c)
        plans.Rows.Add(row)
      Next
      dgPlans.DataSource = plans
      ' The desired output is read from the first candidate.
      lblDesiredOutput.Text = "Desired CKOUT1: " & (_answers.Item(0).foutUser / 1.0E+06).ToString("f6") & " MHz"
      lblPossibleDirections.Text = "Here are the possible free run solutions, sorted with " & _
       "the smallest error between " & _
       "the desired output clock frequency and the calculated output clock" & _
       " frequency first."
      ' The spinner is reset to the first row and its maximum is set to the row count, keeping
      ' _selected inside _answers.
      nudChoice.Value = 1
      nudChoice.Maximum = _answers.Count
      btnNextPlans.Enabled = True
      nudChoice.Enabled = True
      dgPlans.Visible = True
      btnSave.Visible = True
      lblDesiredOutput.Visible = True
    End If
  End Sub

#End Region

#Region "Enums"
  ''' <summary>
  ''' The numeric values are gaps and out of order, but the shown code uses them only as Select Case
  ''' keys.
  ''' </summary>
  Private Enum PanelOption
    Configuration = 0
    OtherLS = 7
    OtherN3 = 6
    PossiblePlans = 4
    Results = 3
    SearchRefinements = 5
  End Enum

#End Region
#End Region

End Class
