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
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(602, 512)
        Me.Controls.Add(Me.lblChipType)
        Me.Controls.Add(Me.cbxChipType)
        Me.Controls.Add(Me.btnPlanner)
        Me.Controls.Add(Me.btnPlannerFreeRun)
        Me.Controls.Add(Me.btnPlannerPin)
        Me.Controls.Add(Me.btnPlannerSi5316)
        Me.Controls.Add(Me.rtbPlan)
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
End Class
