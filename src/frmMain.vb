''' <summary>
''' The main window: choose a chip type, open one of the four planners for it, and see the plan
''' that the planner returns. Once a chip is connected (or opened offline on the driver's own
''' image), a plan goes to the chip and is shown as read back from it, and the chip's settings and
''' pins can be shown and changed.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Fills the combo box with every ChipTypeOption value. Selecting Si5338 afterwards works only
    ''' because the loop has already added that value as an item.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For Each chip As ChipTypeOption In [Enum].GetValues(GetType(ChipTypeOption))
            cbxChipType.Items.Add(chip)
        Next
        cbxChipType.SelectedItem = ChipTypeOption.Si5338
    End Sub

    Private ReadOnly Property ChipType() As ChipTypeOption
        Get
            ' Casts the selected item straight back to the enum. This works because the items are
            ' the enum values themselves, not their names.
            Return CType(cbxChipType.SelectedItem, ChipTypeOption)
        End Get
    End Property

    ''' <summary>
    ''' Opens the inexact planner for the chip chosen in the combo box. On OK, the plan text is
    ''' built from five pieces in this order: the plan, the part number, two blank lines, the loop
    ''' bandwidth and the inexact-mode details. The lambda passed to SendPlan copies the dialog's
    ''' answers into the board, but it runs only if SendPlan decides to send, so the board keeps its
    ''' old plan otherwise.
    ''' </summary>
    Private Sub btnPlanner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlanner.Click
        Using dlg As New frmFrequencyPlannerInexact2()
            dlg.ChipType = Me.ChipType
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = Glue.WriteFreqPlanAnswer(dlg.PlanAnswer, dlg.PlanAnswer.outputRatios, dlg.CountInput, dlg.CountOutput, dlg.UseFsync, Me.ChipType) &
                               dlg.PartNumber & vbCrLf & vbCrLf &
                               Glue.CreateLoopBWAnswer(Me.ChipType, dlg.PlanAnswerBW) &
                               dlg.InexactModeDetailsString
                Me.SendPlan(Sub()
                                board.planAnswer = dlg.PlanAnswer
                                board.planAnswerBW = dlg.PlanAnswerBW
                                board.inputCount = dlg.CountInput
                                board.outputCount = dlg.CountOutput
                                board.useFsync = dlg.UseFsync
                            End Sub, dlg.PlanAnswer.fin1, board.DeviceHasRegisters, "chip with registers")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Follows the same path as the inexact planner, but frame sync is forced off in both places:
    ''' False goes to WriteFreqPlanAnswer and to board.useFsync, whatever the dialog holds.
    ''' </summary>
    Private Sub btnPlannerFreeRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlannerFreeRun.Click
        Using dlg As New frmFrequencyPlannerFreeRun2()
            dlg.ChipType = Me.ChipType
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = Glue.WriteFreqPlanAnswer(dlg.PlanAnswer, dlg.PlanAnswer.outputRatios, dlg.CountInput, dlg.CountOutput, False, Me.ChipType) &
                               dlg.PartNumber & vbCrLf & vbCrLf &
                               Glue.CreateLoopBWAnswer(Me.ChipType, dlg.PlanAnswerBW) &
                               dlg.FreeRunAnswerDetailsString
                Me.SendPlan(Sub()
                                board.planAnswer = dlg.PlanAnswer
                                board.planAnswerBW = dlg.PlanAnswerBW
                                board.inputCount = dlg.CountInput
                                board.outputCount = dlg.CountOutput
                                board.useFsync = False
                            End Sub, dlg.PlanAnswer.fin1, board.DeviceHasRegisters, "chip with registers")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The pin planner uses the shorter WriteFreqPlanAnswer overload and fills planAnswerPin rather
    ''' than planAnswer. The DIV34 text is appended only when the dialog returns one, yet
    ''' planAnswerDiv34 is copied even when it is Nothing. The plan is sent only to a chip without
    ''' registers that is not an Si5316.
    ''' </summary>
    Private Sub btnPlannerPin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlannerPin.Click
        Using dlg As New frmFrequencyPlannerPin()
            dlg.ChipType = Me.ChipType
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = Glue.WriteFreqPlanAnswer(dlg.PlanAnswer, dlg.UseFsync, Me.ChipType) &
                               Glue.CreateLoopBWAnswer(Me.ChipType, dlg.PlanAnswerBW)
                If dlg.PlanDiv34 IsNot Nothing Then
                    rtbPlan.Text &= Glue.CreateDIV34Answer(dlg.PlanDiv34)
                End If
                Me.SendPlan(Sub()
                                board.planAnswerPin = dlg.PlanAnswer
                                board.planAnswerBW = dlg.PlanAnswerBW
                                board.planAnswerDiv34 = dlg.PlanDiv34
                                board.inputCount = dlg.CountInput
                                board.outputCount = dlg.CountOutput
                                board.useFsync = dlg.UseFsync
                            End Sub, dlg.PlanAnswer.fin, Not board.DeviceHasRegisters AndAlso board.CurrentChipType <> ChipTypeOption.Si5316, "pin chip other than the Si5316")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The dialog gets no chip type, and the text always uses Si5316. SendPlan still compares the
    ''' connected chip with the combo box, so sending needs both the combo box and the board to be
    ''' on Si5316.
    ''' </summary>
    Private Sub btnPlannerSi5316_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlannerSi5316.Click
        Using dlg As New frmFrequencyPlannerSi5316()
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = "Frequency Plan" & vbCrLf & vbCrLf & dlg.PlanAnswer.ToString() &
                               Glue.CreateLoopBWAnswer(ChipTypeOption.Si5316, dlg.LoopBandwidthAnswer)
                Me.SendPlan(Sub()
                                board.planAnswerSi5316 = dlg.PlanAnswer
                                board.planAnswerBW = dlg.LoopBandwidthAnswer
                            End Sub, dlg.PlanAnswer.fin, board.CurrentChipType = ChipTypeOption.Si5316, "Si5316")
            End If
        End Using
    End Sub

#Region "The board"

    ''' <summary>
    ''' Links the form to the chip on the board.
    ''' </summary>
    Friend WithEvents board As New Glue()

    ''' <summary>
    ''' Becomes True only after Open, the device check and the default writes all succeed. Every
    ''' button handler and SendPlan return early while it is False.
    ''' </summary>
    Private _opened As Boolean
    ''' <summary>
    ''' True while the controls follow a read or write, so that they do not write back.
    ''' </summary>
    Private _following As Boolean
    ''' <summary>
    ''' The keys of these two dictionaries decide which settings and pins ReadAll reads back. They
    ''' also decide which Updated events change a control; events for any other key are ignored.
    ''' </summary>
    Private ReadOnly _settingControls As New Dictionary(Of PrecisionClockSettingType, Control)
    Private ReadOnly _pinControls As New Dictionary(Of String, Control)

    ''' <summary>
    ''' Checks the board (when connecting), opens the chip with or without the reset register map,
    ''' writes the pin and register defaults and loads the settings panel.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConnect.Click
        ' State is cleared before anything else, so a connect that fails at any step leaves
        ' _opened False and an empty settings panel.
        _opened = False
        txtMessages.Clear()
        lblBoard.Text = ""
        flpSettings.Controls.Clear()
        ' The chip type is set first, so both the connectivity check and the later SendPlan
        ' comparisons use the chip chosen now.
        board.SetChipType(Me.ChipType)
        board.allowUpdate = True
        If chkConnect.Checked Then
            Dim status As Glue.EVBStatusType = board.CheckEVBConnectivity(txtSerial.Text)
            lblStatus.Text = "EVB status: " & status.ToString()
            ' A board that cannot be reached gets only the status label and no message.
            If status = Glue.EVBStatusType.CannotCommunicateWithEVB Then Return
            If status = Glue.EVBStatusType.EVBTypeDoesNotMatchUserChipType Then
                Me.ShowMessage("The EVB (" & board.CurrentEVBType.ToString() & ") does not carry a " & Me.ChipType.ToString() & ".")
                Return
            End If
            If Not board.ConfigureCPLD() Then Return
        Else
            lblStatus.Text = "Offline: the driver's own image"
        End If
        Try
            board.Open(chkConnect.Checked, chkResetMap.Checked)
            ' The device answer check runs only when connected; offline, the driver's image is
            ' always taken as present.
            If chkConnect.Checked AndAlso Not board.CheckDeviceControl() Then
                lblStatus.Text = "EVB status: the clock device does not answer"
                Return
            End If
            board.WritePinAndRegDefaults()
            ' _opened must be True before the check box handler is called on the next line,
            ' because that handler returns at once while _opened is False. The call pushes the
            ' check box's current state to the chip.
            _opened = True
            Me.chkCSOutputEnable_CheckedChanged(chkCSOutputEnable, EventArgs.Empty)
            Me.ShowBoard()
            Me.LoadSettingsPanel()
        Catch ex As Exception
            ' An exception thrown after _opened was set, for example in LoadSettingsPanel, is
            ' reported here but leaves _opened True.
            Me.ShowError("Cannot open the clock device.", ex)
        End Try
    End Sub

    Private Sub ShowBoard()
        lblBoard.Text = "EVB type: " & board.CurrentEVBType.ToString() & "   Registers: " & board.DeviceHasRegisters.ToString() & vbCrLf &
                        "Frame sync: " & board.IsFsyncEnabled.ToString() & "   Narrowband: " & board.IsNarrowband.ToString()
    End Sub

    ''' <summary>
    ''' Hands the planner's plan to Glue, sends it to the chip and adds the plan read back from it,
    ''' when the chip connected is the one chosen and takes a plan of the planner's kind.
    ''' </summary>
    Private Sub SendPlan(ByVal handOff As Action, ByVal finHz As Long, ByVal takesPlan As Boolean, ByVal kind As String)
        ' When nothing is open, the plan stays shown as text and nothing is sent, with no message.
        If Not _opened Then Return
        ' If the chip types differ but the chip kind fits, the message names the chosen chip.
        ' Otherwise it names the kind, for example "The plan is for a Si5316; connect one to send
        ' it."
        If board.CurrentChipType <> Me.ChipType OrElse Not takesPlan Then
            Me.ShowMessage("The plan is for a " & If(takesPlan, Me.ChipType.ToString(), kind) & "; connect one to send it.")
            Return
        End If
        Try
            ' Runs the handed-over lambda here, after both checks, so the board's plan fields
            ' change only when a send is attempted.
            handOff()
            board.SetFreqPlanInDevice()
            ' finHz is the planner's own input frequency, used when reading the plan back. The
            ' read-back text is appended below the planner's text.
            rtbPlan.Text &= vbCrLf & "Read back from the device" & vbCrLf & vbCrLf &
                            board.GetFreqPlanFromDevice(finHz) & board.CreatePartNumberWithMembers()
            Me.ShowBoard()
            Me.ReadAll()
        Catch ex As Exception
            Me.ShowError("Cannot send the plan to the device.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' A handful of the chip's settings (register chips) or pins (pin chips), and RSTb.
    ''' </summary>
    Private Sub LoadSettingsPanel()
        ' Only the dictionaries are cleared here; the panel itself relies on btnConnect having
        ' already cleared flpSettings.
        _settingControls.Clear()
        _pinControls.Clear()
        If board.DeviceHasRegisters Then
            For Each type As PrecisionClockSettingType In {PrecisionClockSettingType.BWSEL_REG, PrecisionClockSettingType.N1_HS}
                Dim box As New ctlNumberBox() With {.ControlMaximum = 15}
                board.LoadControl(type, box)
                ' Each iteration's handler captures that iteration's type and box, so BWSEL_REG
                ' and N1_HS each write their own value.
                AddHandler box.ControlValueChangedEvent, Sub() Me.WriteSetting(type, box.ControlValue)
                Me.AddControl(_settingControls, type, box)
            Next
            Dim ckConfig As New ctlComboBox()
            board.LoadControl(PrecisionClockSettingType.CK_CONFIG_REG, ckConfig)
            ' The selected index is written as the register value, and board_UpdatedSetting sets
            ' SelectedIndex from that value, so index and value must stay one to one.
            AddHandler ckConfig.Selected_Index_Changed, Sub() Me.WriteSetting(PrecisionClockSettingType.CK_CONFIG_REG, ckConfig.SelectedIndex)
            Me.AddControl(_settingControls, PrecisionClockSettingType.CK_CONFIG_REG, ckConfig)
            For Each type As PrecisionClockSettingType In {PrecisionClockSettingType.CKOUT1_EN, PrecisionClockSettingType.CKOUT2_EN}
                Dim check As New CheckBox() With {.AutoSize = True}
                board.LoadControl(type, check, ToolTip1)
                ' A checked box writes 1 and an unchecked one writes 0, which matches the read
                ' side, where only the value 1 checks the box.
                AddHandler check.CheckedChanged, Sub() Me.WriteSetting(type, If(check.Checked, 1, 0))
                Me.AddControl(_settingControls, type, check)
            Next
            Dim freeRun As New LEDControl() With {.LEDType = LEDControl.LEDColorType.YellowGray}
            board.LoadControl(PrecisionClockSettingType.FREE_RUN_EN, freeRun)
            AddHandler freeRun.LEDClickedEvent, Sub(s, ev) Me.WriteSetting(PrecisionClockSettingType.FREE_RUN_EN, If(freeRun.LEDIsOn, 1, 0))
            Me.AddControl(_settingControls, PrecisionClockSettingType.FREE_RUN_EN, freeRun)
        Else
            ' Only pins that the chosen chip actually has get a control; names missing from its
            ' description are skipped.
            Dim pins As Dictionary(Of String, pinDescriptionType) = ChipDescriptions.Pins(Me.ChipType)
            For Each name As String In {"FRQSEL3", "FRQSEL2", "FRQSEL1", "FRQSEL0", "FRQTBL", "BWSEL1", "BWSEL0"}
                If Not pins.ContainsKey(name) Then Continue For
                Dim combo As New ctlComboBoxIndexByString()
                board.LoadControlPin(name, combo)
                AddHandler combo.SelectedIndexChangedEvent, Sub() Me.WriteSettingPin(name, combo.SelectedString)
                Me.AddControl(_pinControls, name, combo)
            Next
        End If
        ' RSTb gets a control for both kinds of chip.
        Dim reset As New LEDControl() With {.LEDType = LEDControl.LEDColorType.YellowGray}
        board.LoadControlPin("RSTb", reset)
        AddHandler reset.LEDClickedEvent, Sub(s, ev) Me.WriteSettingPin("RSTb", If(reset.LEDIsOn, "1", "0"))
        Me.AddControl(_pinControls, "RSTb", reset)
        ' Reads every value just registered, so the new controls start from the chip's state
        ' rather than their defaults.
        Me.ReadAll()
    End Sub

    ''' <summary>
    ''' Dictionary.Add throws if a key is added twice. Each key is added once per load, after the
    ''' clear above.
    ''' </summary>
    Private Sub AddControl(Of TKey)(ByVal controls As Dictionary(Of TKey, Control), ByVal key As TKey, ByVal ctl As Control)
        controls.Add(key, ctl)
        flpSettings.Controls.Add(ctl)
    End Sub

    Private Sub WriteSetting(ByVal type As PrecisionClockSettingType, ByVal value As Long)
        ' Writes from control changes are dropped while _following is set, so a value that was
        ' just read is not written back. CInt throws OverflowException for a value outside Int32,
        ' but the values on this panel are small indexes and counts.
        If Not _following Then board.WriteSetting(type, CInt(value), True)
    End Sub

    Private Sub WriteSettingPin(ByVal name As String, ByVal value As String)
        If Not _following Then board.WriteSettingPin(name, value, True)
    End Sub

    ''' <summary>
    ''' Reads every shown setting and pin back; the controls follow through the Updated events.
    ''' </summary>
    Private Sub ReadAll()
        ' Looping over Keys is fine here because the Updated handlers only read the dictionaries
        ' and never change them.
        For Each type As PrecisionClockSettingType In _settingControls.Keys
            board.ReadSetting(type, False)
        Next
        For Each name As String In _pinControls.Keys
            board.ReadSettingPin(name, False)
        Next
    End Sub

    ''' <summary>
    ''' Settings that are not on the panel are ignored. _following stays True while the control
    ''' changes, so its change handler skips the write. For example, N1_HS read as 7 sets the box to
    ''' 7 with no write back.
    ''' </summary>
    Private Sub board_UpdatedSetting(ByVal type As PrecisionClockSettingType, ByVal value As ULong) Handles board.UpdatedSetting
        If Not _settingControls.ContainsKey(type) Then Return
        _following = True
        Dim ctl As Control = _settingControls(type)
        If TypeOf ctl Is ctlNumberBox Then
            CType(ctl, ctlNumberBox).ControlValue = CLng(value)
        ElseIf TypeOf ctl Is ctlComboBox Then
            CType(ctl, ctlComboBox).SelectedIndex = CInt(value)
        ElseIf TypeOf ctl Is CheckBox Then
            ' Only exactly 1 checks the box; any other value, 2 included, clears it.
            CType(ctl, CheckBox).Checked = value = 1
        Else
            ' This branch treats every remaining control as an LEDControl. Among the setting
            ' controls, only FREE_RUN_EN is one.
            CType(ctl, LEDControl).LEDIsOn = value = 1
        End If
        _following = False
    End Sub

    Private Sub board_UpdatedSettingPin(ByVal name As String, ByVal value As String) Handles board.UpdatedSettingPin
        If Not _pinControls.ContainsKey(name) Then Return
        _following = True
        Dim ctl As Control = _pinControls(name)
        If TypeOf ctl Is ctlComboBoxIndexByString Then
            CType(ctl, ctlComboBoxIndexByString).SelectedString = value
        Else
            ' Any value other than the string "1" turns the LED off.
            CType(ctl, LEDControl).LEDIsOn = value = "1"
        End If
        _following = False
    End Sub

    ''' <summary>
    ''' Errors raised inside Glue are sent to the same message box as this form's own errors.
    ''' </summary>
    Private Sub board_CreatedErrorMsg(ByVal msg As String, ByVal ex As Exception) Handles board.CreatedErrorMsg
        Me.ShowError(msg, ex)
    End Sub

    Private Sub ShowError(ByVal msg As String, ByVal ex As Exception)
        Me.ShowMessage(msg & " " & ex.Message)
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        txtMessages.AppendText(msg & vbCrLf)
    End Sub

    Private Sub btnReadAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReadAll.Click
        If _opened Then Me.ReadAll()
    End Sub

    Private Sub btnWriteAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWriteAll.Click
        If Not _opened Then Return
        Try
            board.WriteAllSettings()
            Me.ShowMessage("Wrote all settings.")
        Catch ex As Exception
            Me.ShowError("Cannot write the settings.", ex)
        End Try
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        If Not _opened Then Return
        Try
            board.ResetDeviceViaPin()
            Me.ShowMessage("Reset the device through RSTb.")
            Me.ReadAll()
        Catch ex As Exception
            Me.ShowError("Cannot reset the device.", ex)
        End Try
    End Sub

    Private Sub btnStatusRegisters_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStatusRegisters.Click
        If Not _opened Then Return
        Try
            ' BitConverter gives hex pairs joined by dashes, and the Replace swaps the dashes for
            ' spaces. For example, the bytes 01 and A0 show as "01 A0".
            Me.ShowMessage("Status registers (128 to 132): " & BitConverter.ToString(board.ReadStatusRegisters()).Replace("-", " "))
        Catch ex As Exception
            Me.ShowError("Cannot read the status registers.", ex)
        End Try
    End Sub

    Private Sub chkCSOutputEnable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCSOutputEnable.CheckedChanged
        If Not _opened Then Return
        board.SetCSOutputEnableBits(chkCSOutputEnable.Checked)
        ' The label is refreshed after every change, including the call made from btnConnect, so
        ' it reflects the chip after the bits are set.
        lblAutosel.Text = "Autosel set to manual: " & board.IsAutoselSetToManual.ToString()
    End Sub

#End Region

End Class
