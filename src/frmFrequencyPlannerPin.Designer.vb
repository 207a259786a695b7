<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFrequencyPlannerPin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFrequencyPlannerPin))
        Me.gbxFrequencyType = New System.Windows.Forms.GroupBox
        Me.rbSonetToDatacom = New System.Windows.Forms.RadioButton
        Me.rbDatacom = New System.Windows.Forms.RadioButton
        Me.rbSonet = New System.Windows.Forms.RadioButton
        Me.btnCancelConfig = New System.Windows.Forms.Button
        Me.cbxEnableFSYNC = New System.Windows.Forms.CheckBox
        Me.btnNextConfig = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudCountOutput = New System.Windows.Forms.NumericUpDown
        Me.nudCountInput = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.nudFin = New System.Windows.Forms.NumericUpDown
        Me.btnCancelIn = New System.Windows.Forms.Button
        Me.btnNextIn = New System.Windows.Forms.Button
        Me.pInputFreq = New System.Windows.Forms.Panel
        Me.lblOtherIdea = New System.Windows.Forms.Label
        Me.lbxInputFreqs = New System.Windows.Forms.ListBox
        Me.lblOptionsDirections = New System.Windows.Forms.Label
        Me.pOptionsSub = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnBackIn = New System.Windows.Forms.Button
        Me.btnCancelResults = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.rtbAnswer = New System.Windows.Forms.RichTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pConfiguration = New System.Windows.Forms.Panel
        Me.pConfigurationSub = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pResults = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnBackResults = New System.Windows.Forms.Button
        Me.pOutputFreq = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbxOutputFreqs = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblCurrentOptions = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnBackOut = New System.Windows.Forms.Button
        Me.btnNextOut = New System.Windows.Forms.Button
        Me.btnCancelOut = New System.Windows.Forms.Button
        Me.gbxFrequencyType.SuspendLayout()
        CType(Me.nudCountOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCountInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pInputFreq.SuspendLayout()
        Me.pConfiguration.SuspendLayout()
        Me.pConfigurationSub.SuspendLayout()
        Me.pResults.SuspendLayout()
        Me.pOutputFreq.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxFrequencyType
        '
        Me.gbxFrequencyType.Controls.Add(Me.rbSonetToDatacom)
        Me.gbxFrequencyType.Controls.Add(Me.rbDatacom)
        Me.gbxFrequencyType.Controls.Add(Me.rbSonet)
        Me.gbxFrequencyType.Location = New System.Drawing.Point(48, 32)
        Me.gbxFrequencyType.Name = "gbxFrequencyType"
        Me.gbxFrequencyType.Size = New System.Drawing.Size(240, 100)
        Me.gbxFrequencyType.TabIndex = 0
        Me.gbxFrequencyType.TabStop = False
        Me.gbxFrequencyType.Text = "Which type of frequency will be used?"
        '
        'rbSonetToDatacom
        '
        Me.rbSonetToDatacom.Location = New System.Drawing.Point(24, 72)
        Me.rbSonetToDatacom.Name = "rbSonetToDatacom"
        Me.rbSonetToDatacom.Size = New System.Drawing.Size(160, 16)
        Me.rbSonetToDatacom.TabIndex = 2
        Me.rbSonetToDatacom.Text = "SONET to Datacom"
        '
        'rbDatacom
        '
        Me.rbDatacom.Location = New System.Drawing.Point(24, 48)
        Me.rbDatacom.Name = "rbDatacom"
        Me.rbDatacom.Size = New System.Drawing.Size(160, 16)
        Me.rbDatacom.TabIndex = 1
        Me.rbDatacom.Text = "Datacom"
        '
        'rbSonet
        '
        Me.rbSonet.Checked = True
        Me.rbSonet.Location = New System.Drawing.Point(24, 24)
        Me.rbSonet.Name = "rbSonet"
        Me.rbSonet.Size = New System.Drawing.Size(160, 16)
        Me.rbSonet.TabIndex = 0
        Me.rbSonet.TabStop = True
        Me.rbSonet.Text = "SONET"
        '
        'btnCancelConfig
        '
        Me.btnCancelConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelConfig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelConfig.Location = New System.Drawing.Point(336, 480)
        Me.btnCancelConfig.Name = "btnCancelConfig"
        Me.btnCancelConfig.Size = New System.Drawing.Size(88, 23)
        Me.btnCancelConfig.TabIndex = 7
        Me.btnCancelConfig.Text = "Cancel"
        '
        'cbxEnableFSYNC
        '
        Me.cbxEnableFSYNC.Location = New System.Drawing.Point(24, 192)
        Me.cbxEnableFSYNC.Name = "cbxEnableFSYNC"
        Me.cbxEnableFSYNC.Size = New System.Drawing.Size(328, 56)
        Me.cbxEnableFSYNC.TabIndex = 4
        Me.cbxEnableFSYNC.Text = "Click here if the device will be used to realign a frame synchronization pulse wit" & _
            "h an associated high-speed clock."
        '
        'btnNextConfig
        '
        Me.btnNextConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextConfig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextConfig.Location = New System.Drawing.Point(216, 480)
        Me.btnNextConfig.Name = "btnNextConfig"
        Me.btnNextConfig.Size = New System.Drawing.Size(88, 23)
        Me.btnNextConfig.TabIndex = 6
        Me.btnNextConfig.Text = "Next >"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 248)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(272, 32)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Specify the number of output clocks."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Specify the number of input clocks."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label1.Visible = False
        '
        'nudCountOutput
        '
        Me.nudCountOutput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCountOutput.Location = New System.Drawing.Point(8, 280)
        Me.nudCountOutput.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCountOutput.Name = "nudCountOutput"
        Me.nudCountOutput.Size = New System.Drawing.Size(96, 21)
        Me.nudCountOutput.TabIndex = 3
        Me.nudCountOutput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudCountOutput.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCountOutput.Visible = False
        '
        'nudCountInput
        '
        Me.nudCountInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCountInput.Location = New System.Drawing.Point(8, 216)
        Me.nudCountInput.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCountInput.Name = "nudCountInput"
        Me.nudCountInput.Size = New System.Drawing.Size(96, 21)
        Me.nudCountInput.TabIndex = 2
        Me.nudCountInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudCountInput.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCountInput.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(288, 32)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "What is the frequency of CKIN1 (MHz)?"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label11.Visible = False
        '
        'nudFin
        '
        Me.nudFin.DecimalPlaces = 6
        Me.nudFin.Location = New System.Drawing.Point(8, 152)
        Me.nudFin.Maximum = New Decimal(New Integer() {1400, 0, 0, 0})
        Me.nudFin.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nudFin.Name = "nudFin"
        Me.nudFin.TabIndex = 1
        Me.nudFin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFin.Value = New Decimal(New Integer() {1944, 0, 0, 131072})
        Me.nudFin.Visible = False
        '
        'btnCancelIn
        '
        Me.btnCancelIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelIn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelIn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelIn.Location = New System.Drawing.Point(336, 480)
        Me.btnCancelIn.Name = "btnCancelIn"
        Me.btnCancelIn.Size = New System.Drawing.Size(88, 23)
        Me.btnCancelIn.TabIndex = 2
        Me.btnCancelIn.Text = "Cancel"
        '
        'btnNextIn
        '
        Me.btnNextIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextIn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextIn.Location = New System.Drawing.Point(216, 480)
        Me.btnNextIn.Name = "btnNextIn"
        Me.btnNextIn.Size = New System.Drawing.Size(88, 23)
        Me.btnNextIn.TabIndex = 0
        Me.btnNextIn.Text = "Next >"
        '
        'pInputFreq
        '
        Me.pInputFreq.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pInputFreq.Controls.Add(Me.lblOtherIdea)
        Me.pInputFreq.Controls.Add(Me.lbxInputFreqs)
        Me.pInputFreq.Controls.Add(Me.lblOptionsDirections)
        Me.pInputFreq.Controls.Add(Me.pOptionsSub)
        Me.pInputFreq.Controls.Add(Me.Label8)
        Me.pInputFreq.Controls.Add(Me.btnBackIn)
        Me.pInputFreq.Controls.Add(Me.btnNextIn)
        Me.pInputFreq.Controls.Add(Me.btnCancelIn)
        Me.pInputFreq.Location = New System.Drawing.Point(16, 16)
        Me.pInputFreq.Name = "pInputFreq"
        Me.pInputFreq.Size = New System.Drawing.Size(432, 512)
        Me.pInputFreq.TabIndex = 39
        '
        'lblOtherIdea
        '
        Me.lblOtherIdea.Location = New System.Drawing.Point(56, 344)
        Me.lblOtherIdea.Name = "lblOtherIdea"
        Me.lblOtherIdea.Size = New System.Drawing.Size(320, 40)
        Me.lblOtherIdea.TabIndex = 43
        Me.lblOtherIdea.Text = "To use an input frequency not provided from the list above, please select an I2C/S" & _
            "PI-controlled device."
        '
        'lbxInputFreqs
        '
        Me.lbxInputFreqs.Location = New System.Drawing.Point(56, 128)
        Me.lbxInputFreqs.Name = "lbxInputFreqs"
        Me.lbxInputFreqs.Size = New System.Drawing.Size(248, 212)
        Me.lbxInputFreqs.TabIndex = 8
        '
        'lblOptionsDirections
        '
        Me.lblOptionsDirections.Location = New System.Drawing.Point(56, 88)
        Me.lblOptionsDirections.Name = "lblOptionsDirections"
        Me.lblOptionsDirections.Size = New System.Drawing.Size(336, 40)
        Me.lblOptionsDirections.TabIndex = 7
        Me.lblOptionsDirections.Text = "Click on a number from the list below to select the input frequency. Click Next t" & _
            "o continue."
        Me.lblOptionsDirections.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pOptionsSub
        '
        Me.pOptionsSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pOptionsSub.AutoScroll = True
        Me.pOptionsSub.Location = New System.Drawing.Point(8, 24)
        Me.pOptionsSub.Name = "pOptionsSub"
        Me.pOptionsSub.Size = New System.Drawing.Size(416, 440)
        Me.pOptionsSub.TabIndex = 44
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(264, 24)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Input Clock Frequency"
        '
        'btnBackIn
        '
        Me.btnBackIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackIn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackIn.Location = New System.Drawing.Point(120, 480)
        Me.btnBackIn.Name = "btnBackIn"
        Me.btnBackIn.Size = New System.Drawing.Size(88, 23)
        Me.btnBackIn.TabIndex = 1
        Me.btnBackIn.Text = "< Back"
        '
        'btnCancelResults
        '
        Me.btnCancelResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelResults.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelResults.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelResults.Location = New System.Drawing.Point(336, 480)
        Me.btnCancelResults.Name = "btnCancelResults"
        Me.btnCancelResults.Size = New System.Drawing.Size(88, 23)
        Me.btnCancelResults.TabIndex = 2
        Me.btnCancelResults.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(216, 480)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(88, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK >"
        '
        'rtbAnswer
        '
        Me.rtbAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbAnswer.Location = New System.Drawing.Point(8, 56)
        Me.rtbAnswer.Name = "rtbAnswer"
        Me.rtbAnswer.ReadOnly = True
        Me.rtbAnswer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbAnswer.Size = New System.Drawing.Size(416, 368)
        Me.rtbAnswer.TabIndex = 2
        Me.rtbAnswer.Text = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(392, 32)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Frequency plan and PLL dividers are shown below."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(144, 432)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(280, 40)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Would you like to use these settings?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pConfiguration
        '
        Me.pConfiguration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pConfiguration.Controls.Add(Me.pConfigurationSub)
        Me.pConfiguration.Controls.Add(Me.Label4)
        Me.pConfiguration.Controls.Add(Me.btnNextConfig)
        Me.pConfiguration.Controls.Add(Me.btnCancelConfig)
        Me.pConfiguration.Location = New System.Drawing.Point(16, 16)
        Me.pConfiguration.Name = "pConfiguration"
        Me.pConfiguration.Size = New System.Drawing.Size(432, 512)
        Me.pConfiguration.TabIndex = 40
        '
        'pConfigurationSub
        '
        Me.pConfigurationSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pConfigurationSub.AutoScroll = True
        Me.pConfigurationSub.Controls.Add(Me.gbxFrequencyType)
        Me.pConfigurationSub.Controls.Add(Me.Label2)
        Me.pConfigurationSub.Controls.Add(Me.nudCountOutput)
        Me.pConfigurationSub.Controls.Add(Me.nudCountInput)
        Me.pConfigurationSub.Controls.Add(Me.nudFin)
        Me.pConfigurationSub.Controls.Add(Me.cbxEnableFSYNC)
        Me.pConfigurationSub.Controls.Add(Me.Label11)
        Me.pConfigurationSub.Controls.Add(Me.Label1)
        Me.pConfigurationSub.Location = New System.Drawing.Point(16, 24)
        Me.pConfigurationSub.Name = "pConfigurationSub"
        Me.pConfigurationSub.Size = New System.Drawing.Size(400, 440)
        Me.pConfigurationSub.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 24)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Configuration"
        '
        'pResults
        '
        Me.pResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pResults.AutoScroll = True
        Me.pResults.Controls.Add(Me.Label6)
        Me.pResults.Controls.Add(Me.Label7)
        Me.pResults.Controls.Add(Me.Label5)
        Me.pResults.Controls.Add(Me.rtbAnswer)
        Me.pResults.Controls.Add(Me.btnOk)
        Me.pResults.Controls.Add(Me.btnCancelResults)
        Me.pResults.Controls.Add(Me.btnBackResults)
        Me.pResults.Location = New System.Drawing.Point(16, 16)
        Me.pResults.Name = "pResults"
        Me.pResults.Size = New System.Drawing.Size(432, 512)
        Me.pResults.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(264, 24)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Results"
        '
        'btnBackResults
        '
        Me.btnBackResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackResults.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackResults.Location = New System.Drawing.Point(120, 480)
        Me.btnBackResults.Name = "btnBackResults"
        Me.btnBackResults.Size = New System.Drawing.Size(88, 23)
        Me.btnBackResults.TabIndex = 1
        Me.btnBackResults.Text = "< Back"
        '
        'pOutputFreq
        '
        Me.pOutputFreq.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pOutputFreq.Controls.Add(Me.Label9)
        Me.pOutputFreq.Controls.Add(Me.lbxOutputFreqs)
        Me.pOutputFreq.Controls.Add(Me.Label12)
        Me.pOutputFreq.Controls.Add(Me.lblCurrentOptions)
        Me.pOutputFreq.Controls.Add(Me.Panel2)
        Me.pOutputFreq.Controls.Add(Me.Label14)
        Me.pOutputFreq.Controls.Add(Me.btnBackOut)
        Me.pOutputFreq.Controls.Add(Me.btnNextOut)
        Me.pOutputFreq.Controls.Add(Me.btnCancelOut)
        Me.pOutputFreq.Location = New System.Drawing.Point(16, 16)
        Me.pOutputFreq.Name = "pOutputFreq"
        Me.pOutputFreq.Size = New System.Drawing.Size(432, 512)
        Me.pOutputFreq.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(56, 344)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(320, 40)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "To generate an output frequency not provided from the list above, please select a" & _
            "n I2C/SPI-controlled device."
        '
        'lbxOutputFreqs
        '
        Me.lbxOutputFreqs.Location = New System.Drawing.Point(56, 128)
        Me.lbxOutputFreqs.Name = "lbxOutputFreqs"
        Me.lbxOutputFreqs.Size = New System.Drawing.Size(248, 212)
        Me.lbxOutputFreqs.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(56, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(336, 40)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Click on a number from the list below to select the output frequency. Click Next " & _
            "to continue."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCurrentOptions
        '
        Me.lblCurrentOptions.Location = New System.Drawing.Point(56, 32)
        Me.lblCurrentOptions.Name = "lblCurrentOptions"
        Me.lblCurrentOptions.Size = New System.Drawing.Size(336, 40)
        Me.lblCurrentOptions.TabIndex = 0
        Me.lblCurrentOptions.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.Location = New System.Drawing.Point(8, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(416, 432)
        Me.Panel2.TabIndex = 44
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(264, 24)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Output Clock Frequency"
        '
        'btnBackOut
        '
        Me.btnBackOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackOut.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackOut.Location = New System.Drawing.Point(120, 480)
        Me.btnBackOut.Name = "btnBackOut"
        Me.btnBackOut.Size = New System.Drawing.Size(88, 23)
        Me.btnBackOut.TabIndex = 1
        Me.btnBackOut.Text = "< Back"
        '
        'btnNextOut
        '
        Me.btnNextOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextOut.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextOut.Location = New System.Drawing.Point(216, 480)
        Me.btnNextOut.Name = "btnNextOut"
        Me.btnNextOut.Size = New System.Drawing.Size(88, 23)
        Me.btnNextOut.TabIndex = 0
        Me.btnNextOut.Text = "Next >"
        '
        'btnCancelOut
        '
        Me.btnCancelOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelOut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelOut.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelOut.Location = New System.Drawing.Point(336, 480)
        Me.btnCancelOut.Name = "btnCancelOut"
        Me.btnCancelOut.Size = New System.Drawing.Size(88, 23)
        Me.btnCancelOut.TabIndex = 2
        Me.btnCancelOut.Text = "Cancel"
        '
        'frmFrequencyPlannerPin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(464, 533)
        Me.ControlBox = False
        Me.Controls.Add(Me.pOutputFreq)
        Me.Controls.Add(Me.pInputFreq)
        Me.Controls.Add(Me.pConfiguration)
        Me.Controls.Add(Me.pResults)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFrequencyPlannerPin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = FORM_TITLE
        Me.gbxFrequencyType.ResumeLayout(False)
        CType(Me.nudCountOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCountInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pInputFreq.ResumeLayout(False)
        Me.pConfiguration.ResumeLayout(False)
        Me.pConfigurationSub.ResumeLayout(False)
        Me.pResults.ResumeLayout(False)
        Me.pOutputFreq.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBackIn As System.Windows.Forms.Button
    Friend WithEvents btnBackOut As System.Windows.Forms.Button
    Friend WithEvents btnBackResults As System.Windows.Forms.Button
    Friend WithEvents btnCancelConfig As System.Windows.Forms.Button
    Friend WithEvents btnCancelIn As System.Windows.Forms.Button
    Friend WithEvents btnCancelOut As System.Windows.Forms.Button
    Friend WithEvents btnCancelResults As System.Windows.Forms.Button
    Friend WithEvents btnNextConfig As System.Windows.Forms.Button
    Friend WithEvents btnNextIn As System.Windows.Forms.Button
    Friend WithEvents btnNextOut As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cbxEnableFSYNC As System.Windows.Forms.CheckBox
    Friend WithEvents gbxFrequencyType As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentOptions As System.Windows.Forms.Label
    Friend WithEvents lblOptionsDirections As System.Windows.Forms.Label
    Friend WithEvents lblOtherIdea As System.Windows.Forms.Label
    Friend WithEvents lbxInputFreqs As System.Windows.Forms.ListBox
    Friend WithEvents lbxOutputFreqs As System.Windows.Forms.ListBox
    Friend WithEvents nudCountInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCountOutput As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudFin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pConfiguration As System.Windows.Forms.Panel
    Friend WithEvents pConfigurationSub As System.Windows.Forms.Panel
    Friend WithEvents pInputFreq As System.Windows.Forms.Panel
    Friend WithEvents pOptionsSub As System.Windows.Forms.Panel
    Friend WithEvents pOutputFreq As System.Windows.Forms.Panel
    Friend WithEvents pResults As System.Windows.Forms.Panel
    Friend WithEvents rbDatacom As System.Windows.Forms.RadioButton
    Friend WithEvents rbSonet As System.Windows.Forms.RadioButton
    Friend WithEvents rbSonetToDatacom As System.Windows.Forms.RadioButton
    Friend WithEvents rtbAnswer As System.Windows.Forms.RichTextBox
End Class
