''' <summary>
''' Runs a four-step wizard (configuration, input frequency, output frequency, results) that picks a
''' pin-controlled frequency plan for the chip type the caller assigns through ChipType. ChipType
''' sets the spinner limits and FSYNC visibility, and the load handler uses it in the title, so it
''' is assigned before the form is shown. Each Next handler fills the next panel from
''' FrequencyPlanner: input frequencies for the chosen frequency type, then plan entries for the
''' chosen input, then the chosen plan's text with loop bandwidth, lock range and, for LMK04828 and
''' LMK04926, divider values. The caller reads PlanAnswer, PlanAnswerBW and PlanDiv34 after an OK
''' result.
''' </summary>
Public Class frmFrequencyPlannerPin

#Region "Definitions"

    'text for form
    Private Const FORM_TITLE As String = "DSPLLsim: Frequency Planner"
    Private Const NO_ANSWER As String = "No frequency plan options are available for the defined configuration. Please try again or use an I2C/SPI-controlled device."

    ''' <summary>
    ''' Set only through ChipType. It decides the FrequencyPlanPin constructor flag, the FSYNC
    ''' handling and whether divider values are computed.
    ''' </summary>
    Private _chipType As PrecisionClock.ChipTypeOption
    ''' <summary>
    ''' Both lists stay in the same order as the list boxes built from them, so a list box
    ''' SelectedIndex indexes straight back into the matching list. Values are in Hz and are divided
    ''' by 1e6 for display.
    ''' </summary>
    Private _inputFreqList, _freqPlans As ArrayList
    Private _planAnswer As FrequencyPlanner.FrequencyPlanValuesPin
    Private _bwAnswer As FrequencyPlanner.LoopBandwidthValues
    ''' <summary>
    ''' Assigned only for LMK04828 and LMK04926. For any other chip it keeps whatever it held
    ''' before.
    ''' </summary>
    Private _div34Answer As FrequencyPlanner.Div34Values
    ''' <summary>
    ''' Set when leaving the configuration panel. If none of the three radio buttons is checked, it
    ''' keeps its previous value.
    ''' </summary>
    Private _freqType As FrequencyPlanner.FrequencyPlanPin.FrequencyTypeOption

#End Region

#Region "Form Loading"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Forms Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmFrequencyPlannerPin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        rtbAnswer.Text = ""
        Me.Text = FORM_TITLE & " for " & _chipType.ToString

        'disable buttons
        btnOk.Enabled = False

        'clear text
        lblCurrentOptions.Text = ""

        ' The wizard always starts at the configuration panel.
        MakePanelVisible(PanelOption.Configuration)

    End Sub
#End Region

#Region "Public Interfaces"
    Public ReadOnly Property CountInput() As Integer
        Get
            Return Convert.ToInt32(nudCountInput.Value)
        End Get
    End Property
    Public ReadOnly Property CountOutput() As Integer
        Get
            Return Convert.ToInt32(nudCountOutput.Value)
        End Get
    End Property

    Public ReadOnly Property PlanAnswer() As FrequencyPlanner.FrequencyPlanValuesPin
        Get
            Return _planAnswer
        End Get
    End Property
    Public ReadOnly Property PlanAnswerBW() As FrequencyPlanner.LoopBandwidthValues
        Get
            Return _bwAnswer
        End Get
    End Property
    Public ReadOnly Property PlanDiv34() As FrequencyPlanner.Div34Values
        Get
            Return _div34Answer
        End Get
    End Property

    Public WriteOnly Property ChipType() As PrecisionClock.ChipTypeOption
        Set(ByVal Value As PrecisionClock.ChipTypeOption)

            ' Chip types not listed here leave the spinner limits and the FSYNC checkbox as they
            ' were. LMK04828 is the only case that shows the FSYNC checkbox. It allows 4 inputs
            ' and 5 outputs, the same limits as LMK04926.
            Select Case Value
                Case PrecisionClock.ChipTypeOption.LMK04020
                    nudCountInput.Maximum = 2
                    nudCountOutput.Maximum = 1
                    cbxEnableFSYNC.Visible = False
                    cbxEnableFSYNC.Checked = False
                Case PrecisionClock.ChipTypeOption.LMX2531
                    nudCountInput.Maximum = 2
                    nudCountOutput.Maximum = 2
                    cbxEnableFSYNC.Visible = False
                    cbxEnableFSYNC.Checked = False
                Case PrecisionClock.ChipTypeOption.CDCM6208
                    nudCountInput.Maximum = 2
                    nudCountOutput.Maximum = 2
                    cbxEnableFSYNC.Visible = False
                    cbxEnableFSYNC.Checked = False
                Case PrecisionClock.ChipTypeOption.LMK04926
                    nudCountInput.Maximum = 4
                    nudCountOutput.Maximum = 5
                    cbxEnableFSYNC.Visible = False
                    cbxEnableFSYNC.Checked = False
                Case PrecisionClock.ChipTypeOption.LMK04828
                    nudCountInput.Maximum = 4
                    nudCountOutput.Maximum = 5
                    cbxEnableFSYNC.Visible = True
                    cbxEnableFSYNC.Checked = False
            End Select

            _chipType = Value

        End Set
    End Property

    Public ReadOnly Property UseFsync() As Boolean
        Get

            Return cbxEnableFSYNC.Checked

        End Get
    End Property

#End Region

#Region "Control Makers"

    Private Enum PanelOption
        Configuration
        InputFreq
        OutputFreq
        Results
    End Enum

    ''' <summary>
    ''' Shows exactly one of the four panels and hides the other three.
    ''' </summary>
    Private Sub MakePanelVisible(ByVal p As PanelOption)

        Select Case p
            Case PanelOption.Configuration
                pConfiguration.Visible = True
                pInputFreq.Visible = False
                pOutputFreq.Visible = False
                pResults.Visible = False

            Case PanelOption.InputFreq
                pConfiguration.Visible = False
                pInputFreq.Visible = True
                pOutputFreq.Visible = False
                pResults.Visible = False

            Case PanelOption.OutputFreq
                pConfiguration.Visible = False
                pInputFreq.Visible = False
                pOutputFreq.Visible = True
                pResults.Visible = False

            Case PanelOption.Results
                pConfiguration.Visible = False
                pInputFreq.Visible = False
                pOutputFreq.Visible = False
                pResults.Visible = True


        End Select


    End Sub

#End Region

#Region "Control Events"
    ''' <summary>
    ''' The Back buttons only switch panels and leave the list boxes filled, so earlier selections
    ''' are still there on return.
    ''' </summary>
    Private Sub btnBackInputFreq_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackIn.Click
        MakePanelVisible(PanelOption.Configuration)
    End Sub

    Private Sub btnBackOutputFreq_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackOut.Click
        MakePanelVisible(PanelOption.InputFreq)
    End Sub

    Private Sub btnBackResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackResults.Click
        MakePanelVisible(PanelOption.OutputFreq)
    End Sub


    ''' <summary>
    ''' One handler serves the Cancel buttons of all four panels.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelConfig.Click, btnCancelIn.Click, btnCancelOut.Click, btnCancelResults.Click

        'close w/o answer
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnNextConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextConfig.Click

        ' The flag is True only for CDCM6208 or LMK04828. btnNextIn_Click builds its planner with
        ' the same expression, so both lookups run in the same mode.
        Dim fpp As New FrequencyPlanner.FrequencyPlanPin((_chipType = PrecisionClock.ChipTypeOption.CDCM6208) Or (_chipType = PrecisionClock.ChipTypeOption.LMK04828))

        rtbAnswer.Text = ""
        'disable buttons
        btnOk.Enabled = False

        'get frequency types
        If rbDatacom.Checked Then
            _freqType = FrequencyPlanner.FrequencyPlanPin.FrequencyTypeOption.Datacom
        ElseIf rbSonet.Checked Then
            _freqType = FrequencyPlanner.FrequencyPlanPin.FrequencyTypeOption.Sonet
        ElseIf rbSonetToDatacom.Checked Then
            _freqType = FrequencyPlanner.FrequencyPlanPin.FrequencyTypeOption.SonetToDatacom
        End If

        _inputFreqList = fpp.GetInputFreqs(_freqType)

        'put unique frequencies into listbox
        lbxInputFreqs.Items.Clear()

        For i As Integer = 0 To _inputFreqList.Count - 1
            ' Shows the Hz value in MHz with six decimals. For example, 156250000 becomes
            ' "156.250000".
            lbxInputFreqs.Items.Add((CLng(_inputFreqList(i)) / 1000000.0).ToString("f6"))
        Next
        ' Selecting index 0 requires GetInputFreqs to have returned at least one frequency.
        lbxInputFreqs.SelectedIndex = 0

        MakePanelVisible(PanelOption.InputFreq)

    End Sub

    Private Sub btnNextIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextIn.Click

        Dim fpp As New FrequencyPlanner.FrequencyPlanPin((_chipType = PrecisionClock.ChipTypeOption.CDCM6208) Or (_chipType = PrecisionClock.ChipTypeOption.LMK04828))
        ' The selected row's index picks the same entry from _inputFreqList, so the exact Hz value
        ' is used rather than the rounded display text.
        Dim fin As Long = CLng(_inputFreqList(lbxInputFreqs.SelectedIndex))


        'set values
        _freqPlans = fpp.GetEntries(_freqType, fin, cbxEnableFSYNC.Checked)

        'put unique output frequencies into listbox
        lbxOutputFreqs.Items.Clear()

        For i As Integer = 0 To _freqPlans.Count - 1
            ' Each row shows that plan's fout in MHz. This keeps row i tied to _freqPlans(i) for
            ' the selection in btnNextOut_Click.
            lbxOutputFreqs.Items.Add((CType(_freqPlans(i), FrequencyPlanner.FrequencyPlanValuesPin).fout / 1000000.0).ToString("f6"))
        Next
        lbxOutputFreqs.SelectedIndex = 0
        ' Summarises the earlier choices above the output list, for example "Input Frequency =
        ' 25.000000 MHz".
        lblCurrentOptions.Text = "Frequency Type = " & _freqType.ToString & vbCrLf _
        & "Input Frequency = " & (fin / 1000000.0).ToString("f6") & " MHz"


        MakePanelVisible(PanelOption.OutputFreq)

    End Sub

    Private Sub btnNextOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextOut.Click

        ' Clearing the text and disabling OK before any calculation means a failure further down
        ' cannot leave an OK from an earlier run.
        rtbAnswer.Text = ""
        btnOk.Enabled = False

        'get selection information
        _planAnswer = CType(_freqPlans(lbxOutputFreqs.SelectedIndex), FrequencyPlanner.FrequencyPlanValuesPin)

        'fill answer
        rtbAnswer.Text = Glue.WriteFreqPlanAnswer(_planAnswer, cbxEnableFSYNC.Checked, _chipType)

        'calculate BW
        Try

            ' Bandwidth, lock range and dividers run in this order, each appending its text. An
            ' exception in any of them replaces all the text with the error message and skips
            ' enabling OK.
            _bwAnswer = New FrequencyPlanner.LoopBandwidth(_chipType).CalculateBandwidths(_planAnswer)

            rtbAnswer.Text &= Glue.CreateLoopBWAnswer(_chipType, _bwAnswer)

            'set lock range
            Dim lr As New FrequencyPlanner.LockRange(_chipType)
            rtbAnswer.Text &= lr.FindRange(_planAnswer).ToString

            'fill answer with prescalar information
            If (_chipType = PrecisionClock.ChipTypeOption.LMK04828) Or (_chipType = PrecisionClock.ChipTypeOption.LMK04926) Then
                'divider calculations
                _div34Answer = New FrequencyPlanner.Div34(_chipType).FindDividers(_planAnswer, False)
                rtbAnswer.Text &= Glue.CreateDIV34Answer(_div34Answer)
            End If

            ' OK becomes available only after every calculation above has succeeded.
            btnOk.Enabled = True


        Catch ex As Exception

            'no answer
            rtbAnswer.Text = "No answer is available for the provided inputs. " & ex.Message

        End Try


        ' The results panel is shown whether or not the calculation succeeded, so the user sees
        ' either the plan or the error.
        MakePanelVisible(PanelOption.Results)

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        'the right answer
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' The caller treats an OK result as the signal that the answer properties hold the
        ' selected plan.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checking FSYNC on LMK04828 forces the counts to 4 inputs and 5 outputs and locks both
    ''' spinners. Unchecking unlocks them again. For other chips ChipType hides and unchecks the
    ''' box, so only the unlock branch can run.
    ''' </summary>
    Private Sub cbxEnableFSYNC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEnableFSYNC.CheckedChanged

        If Not cbxEnableFSYNC.Checked Then
            nudCountInput.Enabled = True
            nudCountOutput.Enabled = True
        Else
            If _chipType = PrecisionClock.ChipTypeOption.LMK04828 Then
                'disable and set values for input/output counts
                nudCountInput.Value = 4
                nudCountOutput.Value = 5
                nudCountInput.Enabled = False
                nudCountOutput.Enabled = False

            End If
        End If
    End Sub

#End Region

End Class
