<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlRatioWithMath
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tbxInputFreq = New System.Windows.Forms.TextBox()
        Me.lblInputName = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblDivide = New System.Windows.Forms.Label()
        Me.nudNumerator = New System.Windows.Forms.NumericUpDown()
        Me.nudDenominator = New System.Windows.Forms.NumericUpDown()
        Me.lblEq = New System.Windows.Forms.Label()
        Me.lblAnswerName = New System.Windows.Forms.Label()
        Me.tbxAnswerFreq = New System.Windows.Forms.TextBox()
        Me.lblRatio = New System.Windows.Forms.Label()
        CType(Me.nudNumerator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDenominator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbxInputFreq
        '
        Me.tbxInputFreq.Location = New System.Drawing.Point(8, 56)
        Me.tbxInputFreq.Name = "tbxInputFreq"
        Me.tbxInputFreq.ReadOnly = True
        Me.tbxInputFreq.TabIndex = 0
        Me.tbxInputFreq.Text = ""
        '
        'lblInputName
        '
        Me.lblInputName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputName.Location = New System.Drawing.Point(8, 32)
        Me.lblInputName.Name = "lblInputName"
        Me.lblInputName.Size = New System.Drawing.Size(100, 24)
        Me.lblInputName.TabIndex = 1
        Me.lblInputName.Text = "CKIN1 (MHz)"
        Me.lblInputName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(112, 48)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(24, 24)
        Me.lblX.TabIndex = 2
        Me.lblX.Text = "X"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDivide
        '
        Me.lblDivide.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivide.Location = New System.Drawing.Point(136, 40)
        Me.lblDivide.Name = "lblDivide"
        Me.lblDivide.Size = New System.Drawing.Size(168, 24)
        Me.lblDivide.TabIndex = 3
        Me.lblDivide.Text = "___________________"
        Me.lblDivide.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'nudNumerator
        '
        Me.nudNumerator.Location = New System.Drawing.Point(144, 32)
        Me.nudNumerator.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.nudNumerator.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumerator.Name = "nudNumerator"
        Me.nudNumerator.Size = New System.Drawing.Size(152, 21)
        Me.nudNumerator.TabIndex = 8
        Me.nudNumerator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNumerator.ThousandsSeparator = True
        Me.nudNumerator.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudDenominator
        '
        Me.nudDenominator.Location = New System.Drawing.Point(144, 64)
        Me.nudDenominator.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.nudDenominator.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDenominator.Name = "nudDenominator"
        Me.nudDenominator.Size = New System.Drawing.Size(152, 21)
        Me.nudDenominator.TabIndex = 9
        Me.nudDenominator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudDenominator.ThousandsSeparator = True
        Me.nudDenominator.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblEq
        '
        Me.lblEq.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEq.Location = New System.Drawing.Point(296, 48)
        Me.lblEq.Name = "lblEq"
        Me.lblEq.Size = New System.Drawing.Size(30, 24)
        Me.lblEq.TabIndex = 10
        Me.lblEq.Text = "="
        Me.lblEq.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAnswerName
        '
        Me.lblAnswerName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnswerName.Location = New System.Drawing.Point(328, 32)
        Me.lblAnswerName.Name = "lblAnswerName"
        Me.lblAnswerName.Size = New System.Drawing.Size(100, 24)
        Me.lblAnswerName.TabIndex = 12
        Me.lblAnswerName.Text = "CKOUT1 (MHz)"
        Me.lblAnswerName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbxAnswerFreq
        '
        Me.tbxAnswerFreq.Location = New System.Drawing.Point(328, 56)
        Me.tbxAnswerFreq.Name = "tbxAnswerFreq"
        Me.tbxAnswerFreq.ReadOnly = True
        Me.tbxAnswerFreq.TabIndex = 11
        Me.tbxAnswerFreq.Text = ""
        '
        'lblRatio
        '
        Me.lblRatio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRatio.Location = New System.Drawing.Point(144, 8)
        Me.lblRatio.Name = "lblRatio"
        Me.lblRatio.Size = New System.Drawing.Size(136, 24)
        Me.lblRatio.TabIndex = 13
        Me.lblRatio.Text = "CKIN1 to CKOUT1 Ratio"
        Me.lblRatio.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ctlRatioWithMath
        '
        Me.Controls.Add(Me.lblRatio)
        Me.Controls.Add(Me.lblAnswerName)
        Me.Controls.Add(Me.tbxAnswerFreq)
        Me.Controls.Add(Me.nudDenominator)
        Me.Controls.Add(Me.nudNumerator)
        Me.Controls.Add(Me.lblDivide)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblInputName)
        Me.Controls.Add(Me.tbxInputFreq)
        Me.Controls.Add(Me.lblEq)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlRatioWithMath"
        Me.Size = New System.Drawing.Size(440, 96)
        CType(Me.nudNumerator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDenominator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbxInputFreq As System.Windows.Forms.TextBox
    Friend WithEvents lblInputName As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblDivide As System.Windows.Forms.Label
    Friend WithEvents nudNumerator As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDenominator As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEq As System.Windows.Forms.Label
    Friend WithEvents lblAnswerName As System.Windows.Forms.Label
    Friend WithEvents tbxAnswerFreq As System.Windows.Forms.TextBox
    Friend WithEvents lblRatio As System.Windows.Forms.Label

End Class
