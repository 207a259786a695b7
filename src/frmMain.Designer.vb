<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblChipType = New System.Windows.Forms.Label()
        Me.cbxChipType = New System.Windows.Forms.ComboBox()
        Me.btnPlanner = New System.Windows.Forms.Button()
        Me.btnPlannerFreeRun = New System.Windows.Forms.Button()
        Me.btnPlannerPin = New System.Windows.Forms.Button()
        Me.btnPlannerSi5316 = New System.Windows.Forms.Button()
        Me.rtbPlan = New System.Windows.Forms.RichTextBox()
        Me.components = New System.ComponentModel.Container()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.chkConnect = New System.Windows.Forms.CheckBox()
        Me.chkResetMap = New System.Windows.Forms.CheckBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblBoard = New System.Windows.Forms.Label()
        Me.flpSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnReadAll = New System.Windows.Forms.Button()
        Me.btnWriteAll = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnStatusRegisters = New System.Windows.Forms.Button()
        Me.chkCSOutputEnable = New System.Windows.Forms.CheckBox()
        Me.lblAutosel = New System.Windows.Forms.Label()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblChipType
        '
        Me.lblChipType.Location = New System.Drawing.Point(12, 15)
        Me.lblChipType.Name = "lblChipType"
        Me.lblChipType.Size = New System.Drawing.Size(70, 20)
        Me.lblChipType.Text = "Chip type"
        '
        'cbxChipType
        '
        Me.cbxChipType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxChipType.Location = New System.Drawing.Point(88, 12)
        Me.cbxChipType.Name = "cbxChipType"
        Me.cbxChipType.Size = New System.Drawing.Size(150, 21)
        Me.cbxChipType.TabIndex = 0
        '
        'btnPlanner
        '
        Me.btnPlanner.Location = New System.Drawing.Point(12, 45)
        Me.btnPlanner.Name = "btnPlanner"
        Me.btnPlanner.Size = New System.Drawing.Size(140, 25)
        Me.btnPlanner.TabIndex = 1
        Me.btnPlanner.Text = "Frequency Planner..."
        '
        'btnPlannerFreeRun
        '
        Me.btnPlannerFreeRun.Location = New System.Drawing.Point(158, 45)
        Me.btnPlannerFreeRun.Name = "btnPlannerFreeRun"
        Me.btnPlannerFreeRun.Size = New System.Drawing.Size(140, 25)
        Me.btnPlannerFreeRun.TabIndex = 2
        Me.btnPlannerFreeRun.Text = "Free Run Planner..."
        '
        'btnPlannerPin
        '
        Me.btnPlannerPin.Location = New System.Drawing.Point(304, 45)
        Me.btnPlannerPin.Name = "btnPlannerPin"
        Me.btnPlannerPin.Size = New System.Drawing.Size(140, 25)
        Me.btnPlannerPin.TabIndex = 3
        Me.btnPlannerPin.Text = "Pin Planner..."
        '
        'btnPlannerSi5316
        '
        Me.btnPlannerSi5316.Location = New System.Drawing.Point(450, 45)
        Me.btnPlannerSi5316.Name = "btnPlannerSi5316"
        Me.btnPlannerSi5316.Size = New System.Drawing.Size(140, 25)
        Me.btnPlannerSi5316.TabIndex = 4
        Me.btnPlannerSi5316.Text = "Si5316 Planner..."
        '
        'rtbPlan
        '
        Me.rtbPlan.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.rtbPlan.Location = New System.Drawing.Point(12, 80)
        Me.rtbPlan.Name = "rtbPlan"
        Me.rtbPlan.ReadOnly = True
        Me.rtbPlan.Size = New System.Drawing.Size(578, 420)
        Me.rtbPlan.TabIndex = 5
        Me.rtbPlan.Text = ""
        '
        'lblSerial
        '
        Me.lblSerial.Location = New System.Drawing.Point(602, 15)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(80, 20)
        Me.lblSerial.Text = "Serial number"
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(686, 12)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(120, 20)
        Me.txtSerial.TabIndex = 6
        '
        'chkConnect
        '
        Me.chkConnect.Checked = True
        Me.chkConnect.Location = New System.Drawing.Point(816, 12)
        Me.chkConnect.Name = "chkConnect"
        Me.chkConnect.Size = New System.Drawing.Size(170, 20)
        Me.chkConnect.TabIndex = 7
        Me.chkConnect.Text = "connect to the board"
        '
        'chkResetMap
        '
        Me.chkResetMap.Checked = True
        Me.chkResetMap.Location = New System.Drawing.Point(602, 45)
        Me.chkResetMap.Name = "chkResetMap"
        Me.chkResetMap.Size = New System.Drawing.Size(200, 20)
        Me.chkResetMap.TabIndex = 8
        Me.chkResetMap.Text = "write the reset register map"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(816, 43)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(100, 25)
        Me.btnConnect.TabIndex = 9
        Me.btnConnect.Text = "Connect"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(602, 75)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(390, 20)
        Me.lblStatus.Text = "Not connected"
        '
        'lblBoard
        '
        Me.lblBoard.Location = New System.Drawing.Point(602, 97)
        Me.lblBoard.Name = "lblBoard"
        Me.lblBoard.Size = New System.Drawing.Size(390, 34)
        '
        'flpSettings
        '
        Me.flpSettings.AutoScroll = True
        Me.flpSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpSettings.Location = New System.Drawing.Point(602, 135)
        Me.flpSettings.Name = "flpSettings"
        Me.flpSettings.Size = New System.Drawing.Size(390, 225)
        Me.flpSettings.TabIndex = 10
        '
        'btnReadAll
        '
        Me.btnReadAll.Location = New System.Drawing.Point(602, 366)
        Me.btnReadAll.Name = "btnReadAll"
        Me.btnReadAll.Size = New System.Drawing.Size(94, 25)
        Me.btnReadAll.TabIndex = 11
        Me.btnReadAll.Text = "Read all"
        '
        'btnWriteAll
        '
        Me.btnWriteAll.Location = New System.Drawing.Point(700, 366)
        Me.btnWriteAll.Name = "btnWriteAll"
        Me.btnWriteAll.Size = New System.Drawing.Size(94, 25)
        Me.btnWriteAll.TabIndex = 12
        Me.btnWriteAll.Text = "Write all"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(798, 366)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(94, 25)
        Me.btnReset.TabIndex = 13
        Me.btnReset.Text = "Reset"
        '
        'btnStatusRegisters
        '
        Me.btnStatusRegisters.Location = New System.Drawing.Point(896, 366)
        Me.btnStatusRegisters.Name = "btnStatusRegisters"
        Me.btnStatusRegisters.Size = New System.Drawing.Size(96, 25)
        Me.btnStatusRegisters.TabIndex = 14
        Me.btnStatusRegisters.Text = "Status registers"
        '
        'chkCSOutputEnable
        '
        Me.chkCSOutputEnable.Location = New System.Drawing.Point(602, 398)
        Me.chkCSOutputEnable.Name = "chkCSOutputEnable"
        Me.chkCSOutputEnable.Size = New System.Drawing.Size(150, 20)
        Me.chkCSOutputEnable.TabIndex = 15
        Me.chkCSOutputEnable.Text = "CS output enable"
        '
        'lblAutosel
        '
        Me.lblAutosel.Location = New System.Drawing.Point(760, 400)
        Me.lblAutosel.Name = "lblAutosel"
        Me.lblAutosel.Size = New System.Drawing.Size(230, 20)
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(602, 424)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ReadOnly = True
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Size = New System.Drawing.Size(390, 76)
        Me.txtMessages.TabIndex = 16
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1004, 512)
        Me.Controls.Add(Me.lblChipType)
        Me.Controls.Add(Me.cbxChipType)
        Me.Controls.Add(Me.btnPlanner)
        Me.Controls.Add(Me.btnPlannerFreeRun)
        Me.Controls.Add(Me.btnPlannerPin)
        Me.Controls.Add(Me.btnPlannerSi5316)
        Me.Controls.Add(Me.rtbPlan)
        Me.Controls.Add(Me.lblSerial)
        Me.Controls.Add(Me.txtSerial)
        Me.Controls.Add(Me.chkConnect)
        Me.Controls.Add(Me.chkResetMap)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblBoard)
        Me.Controls.Add(Me.flpSettings)
        Me.Controls.Add(Me.btnReadAll)
        Me.Controls.Add(Me.btnWriteAll)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnStatusRegisters)
        Me.Controls.Add(Me.chkCSOutputEnable)
        Me.Controls.Add(Me.lblAutosel)
        Me.Controls.Add(Me.txtMessages)
        Me.Name = "frmMain"
        Me.Text = "Precision Clock Manager"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblChipType As System.Windows.Forms.Label
    Friend WithEvents cbxChipType As System.Windows.Forms.ComboBox
    Friend WithEvents btnPlanner As System.Windows.Forms.Button
    Friend WithEvents btnPlannerFreeRun As System.Windows.Forms.Button
    Friend WithEvents btnPlannerPin As System.Windows.Forms.Button
    Friend WithEvents btnPlannerSi5316 As System.Windows.Forms.Button
    Friend WithEvents rtbPlan As System.Windows.Forms.RichTextBox
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents chkConnect As System.Windows.Forms.CheckBox
    Friend WithEvents chkResetMap As System.Windows.Forms.CheckBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblBoard As System.Windows.Forms.Label
    Friend WithEvents flpSettings As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnReadAll As System.Windows.Forms.Button
    Friend WithEvents btnWriteAll As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnStatusRegisters As System.Windows.Forms.Button
    Friend WithEvents chkCSOutputEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblAutosel As System.Windows.Forms.Label
    Friend WithEvents txtMessages As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
