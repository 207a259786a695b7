<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFrequencyPlannerSi5316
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFrequencyPlannerSi5316))
        Me.pOptions = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnNext1 = New System.Windows.Forms.Button()
        Me.btnCancel1 = New System.Windows.Forms.Button()
        Me.pOptionsSub = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudFin = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pResults = New System.Windows.Forms.Panel()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel2 = New System.Windows.Forms.Button()
        Me.rtbResults = New System.Windows.Forms.RichTextBox()
        Me.cbxCkin1Range = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pOptions.SuspendLayout()
        Me.pOptionsSub.SuspendLayout()
        CType(Me.nudFin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'pOptions
        '
        Me.pOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pOptions.Controls.Add(Me.Label8)
        Me.pOptions.Controls.Add(Me.btnNext1)
        Me.pOptions.Controls.Add(Me.btnCancel1)
        Me.pOptions.Controls.Add(Me.pOptionsSub)
        Me.pOptions.Location = New System.Drawing.Point(8, 8)
        Me.pOptions.Name = "pOptions"
        Me.pOptions.Size = New System.Drawing.Size(432, 416)
        Me.pOptions.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(264, 24)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Input Frequency"
        '
        'btnNext1
        '
        Me.btnNext1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext1.Location = New System.Drawing.Point(208, 384)
        Me.btnNext1.Name = "btnNext1"
        Me.btnNext1.Size = New System.Drawing.Size(88, 23)
        Me.btnNext1.TabIndex = 0
        Me.btnNext1.Text = "Next >"
        '
        'btnCancel1
        '
        Me.btnCancel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel1.Location = New System.Drawing.Point(336, 384)
        Me.btnCancel1.Name = "btnCancel1"
        Me.btnCancel1.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel1.TabIndex = 2
        Me.btnCancel1.Text = "Cancel"
        '
        'pOptionsSub
        '
        Me.pOptionsSub.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pOptionsSub.AutoScroll = True
        Me.pOptionsSub.Controls.Add(Me.Label3)
        Me.pOptionsSub.Controls.Add(Me.cbxCkin1Range)
        Me.pOptionsSub.Controls.Add(Me.Label2)
        Me.pOptionsSub.Controls.Add(Me.nudFin)
        Me.pOptionsSub.Controls.Add(Me.Label11)
        Me.pOptionsSub.Location = New System.Drawing.Point(8, 24)
        Me.pOptionsSub.Name = "pOptionsSub"
        Me.pOptionsSub.Size = New System.Drawing.Size(416, 344)
        Me.pOptionsSub.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(64, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(288, 76)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Note: If two input frequencies are desired, put the lesser frequency on CKIN1 whe" & _
            "re CK1DIV is set to divide by 1 (L). Use CK2DIV later for configuring CKIN2."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'nudFin
        '
        Me.nudFin.DecimalPlaces = 6
        Me.nudFin.Location = New System.Drawing.Point(64, 144)
        Me.nudFin.Maximum = New Decimal(New Integer() {1400, 0, 0, 0})
        Me.nudFin.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nudFin.Name = "nudFin"
        Me.nudFin.TabIndex = 5
        Me.nudFin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFin.Value = New Decimal(New Integer() {1944, 0, 0, 131072})
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(64, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(288, 32)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "What is the specific frequency of CKIN1 (MHz)?"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pResults
        '
        Me.pResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pResults.Controls.Add(Me.lblInstructions)
        Me.pResults.Controls.Add(Me.Label1)
        Me.pResults.Controls.Add(Me.btnBack2)
        Me.pResults.Controls.Add(Me.btnOk)
        Me.pResults.Controls.Add(Me.btnCancel2)
        Me.pResults.Controls.Add(Me.rtbResults)
        Me.pResults.Location = New System.Drawing.Point(8, 8)
        Me.pResults.Name = "pResults"
        Me.pResults.Size = New System.Drawing.Size(432, 416)
        Me.pResults.TabIndex = 41
        '
        'lblInstructions
        '
        Me.lblInstructions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInstructions.Location = New System.Drawing.Point(144, 336)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(272, 32)
        Me.lblInstructions.TabIndex = 43
        Me.lblInstructions.Text = "Would you like to use these results for the Si5316? Click OK to continue with this" & _
            " as the frequency plan."
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 24)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Results"
        '
        'btnBack2
        '
        Me.btnBack2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.Location = New System.Drawing.Point(112, 384)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(88, 23)
        Me.btnBack2.TabIndex = 1
        Me.btnBack2.Text = "< Back"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(208, 384)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(88, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK >"
        '
        'btnCancel2
        '
        Me.btnCancel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel2.Location = New System.Drawing.Point(336, 384)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel2.TabIndex = 2
        Me.btnCancel2.Text = "Cancel"
        '
        'rtbResults
        '
        Me.rtbResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbResults.Location = New System.Drawing.Point(8, 40)
        Me.rtbResults.Name = "rtbResults"
        Me.rtbResults.Size = New System.Drawing.Size(400, 272)
        Me.rtbResults.TabIndex = 0
        Me.rtbResults.Text = ""
        '
        'cbxCkin1Range
        '
        Me.cbxCkin1Range.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCkin1Range.Location = New System.Drawing.Point(64, 64)
        Me.cbxCkin1Range.Name = "cbxCkin1Range"
        Me.cbxCkin1Range.Size = New System.Drawing.Size(256, 21)
        Me.cbxCkin1Range.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(64, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 32)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "What is the frequency range of CKIN1?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmFrequencyPlannerSi5316
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(448, 437)
        Me.ControlBox = False
        Me.Controls.Add(Me.pOptions)
        Me.Controls.Add(Me.pResults)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFrequencyPlannerSi5316"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DSPLLsim: Si5316 Frequency Planner"
        Me.pOptions.ResumeLayout(False)
        Me.pOptionsSub.ResumeLayout(False)
        CType(Me.nudFin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pResults.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents btnCancel1 As System.Windows.Forms.Button
    Friend WithEvents btnCancel2 As System.Windows.Forms.Button
    Friend WithEvents btnNext1 As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cbxCkin1Range As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents nudFin As System.Windows.Forms.NumericUpDown
    Friend WithEvents pOptions As System.Windows.Forms.Panel
    Friend WithEvents pOptionsSub As System.Windows.Forms.Panel
    Friend WithEvents pResults As System.Windows.Forms.Panel
    Friend WithEvents rtbResults As System.Windows.Forms.RichTextBox
End Class
