Partial Class frmFrequencyPlannerInexact2
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnNextSearch As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cbxEnableFreeRunMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbxEnableFSYNC As System.Windows.Forms.CheckBox
    Friend WithEvents cbxEnableUniqueFosc As System.Windows.Forms.CheckBox
    Friend WithEvents cbxForceInexact As System.Windows.Forms.CheckBox
    Public WriteOnly Property ChipType() As PrecisionClock.ChipTypeOption
        Set(ByVal Value As PrecisionClock.ChipTypeOption)
            _allowInexact = False
            Select Case Value

                Case PrecisionClock.ChipTypeOption.Si5338
                    Me.nudCountInput.Maximum = 2
                    Me.nudCountOutput.Maximum = 2
                    Me.nudCountInput.Value = 2
                    Me.nudCountOutput.Value = 2
                    Me.cbxEnableFSYNC.Visible = False
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = False
                    Me.CtlRatioIn4.RatioVisible = False
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = False
                    Me.CtlRatioOut4.RatioVisible = False
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblPartNumber.Visible = True


                Case PrecisionClock.ChipTypeOption.Si5338A
                    _allowInexact = True
                    Me.nudCountInput.Maximum = 2
                    Me.nudCountOutput.Maximum = 2
                    Me.nudCountInput.Value = 2
                    Me.nudCountOutput.Value = 2
                    Me.cbxEnableFSYNC.Visible = False
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = False
                    Me.CtlRatioIn4.RatioVisible = False
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = False
                    Me.CtlRatioOut4.RatioVisible = False
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblPartNumber.Visible = True


                Case PrecisionClock.ChipTypeOption.Si5351
                    Me.nudCountInput.Maximum = 4
                    Me.nudCountOutput.Maximum = 5
                    Me.nudCountInput.Value = 4
                    Me.nudCountOutput.Value = 5
                    Me.cbxEnableFSYNC.Visible = False
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = True
                    Me.CtlRatioIn4.RatioVisible = True
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = True
                    Me.CtlRatioOut4.RatioVisible = True
                    Me.CtlRatioOut5.RatioVisible = True
                    Me.lblPartNumber.Visible = True


                Case PrecisionClock.ChipTypeOption.Si5351A
                    _allowInexact = True
                    Me.nudCountInput.Maximum = 4
                    Me.nudCountOutput.Maximum = 5
                    Me.nudCountInput.Value = 4
                    Me.nudCountOutput.Value = 5
                    Me.cbxEnableFSYNC.Visible = True
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = True
                    Me.CtlRatioIn4.RatioVisible = True
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = True
                    Me.CtlRatioOut4.RatioVisible = True
                    Me.CtlRatioOut5.RatioVisible = True
                    Me.lblPartNumber.Visible = True

                Case PrecisionClock.ChipTypeOption.Si5351B
                    _allowInexact = True
                    Me.nudCountInput.Maximum = 1
                    Me.nudCountOutput.Maximum = 1
                    Me.nudCountInput.Value = 1
                    Me.nudCountOutput.Value = 1
                    Me.cbxEnableFSYNC.Visible = False
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = False
                    Me.CtlRatioIn3.RatioVisible = False
                    Me.CtlRatioIn4.RatioVisible = False
                    Me.CtlRatioOut2.RatioVisible = False
                    Me.CtlRatioOut3.RatioVisible = False
                    Me.CtlRatioOut4.RatioVisible = False
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblPartNumber.Visible = True


                Case PrecisionClock.ChipTypeOption.Si5340
                    _allowInexact = True
                    Me.nudCountInput.Maximum = 2
                    Me.nudCountOutput.Maximum = 2
                    Me.nudCountInput.Value = 2
                    Me.nudCountOutput.Value = 2
                    Me.cbxEnableFSYNC.Visible = False
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = False
                    Me.CtlRatioIn4.RatioVisible = False
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = False
                    Me.CtlRatioOut4.RatioVisible = False
                    Me.CtlRatioOut5.RatioVisible = False
                    Me.lblPartNumber.Visible = True

                Case PrecisionClock.ChipTypeOption.Si5341
                    _allowInexact = True
                    Me.nudCountInput.Maximum = 4
                    Me.nudCountOutput.Maximum = 5
                    Me.nudCountInput.Value = 4
                    Me.nudCountOutput.Value = 5
                    Me.cbxEnableFSYNC.Visible = True
                    Me.cbxEnableFSYNC.Checked = False
                    Me.CtlRatioIn2.RatioVisible = True
                    Me.CtlRatioIn3.RatioVisible = True
                    Me.CtlRatioIn4.RatioVisible = True
                    Me.CtlRatioOut2.RatioVisible = True
                    Me.CtlRatioOut3.RatioVisible = True
                    Me.CtlRatioOut4.RatioVisible = True
                    Me.CtlRatioOut5.RatioVisible = True
                    Me.lblPartNumber.Visible = True

            End Select

            _chipType = Value
        End Set
    End Property
    Friend WithEvents ckinrate3 As PrecisionClockMgr.ctlCkinWithRateAndFsout
    Friend WithEvents ckinrate4 As PrecisionClockMgr.ctlCkinWithRateAndFsout

    Public ReadOnly Property CountInput() As Integer
        Get
            CountInput = Me.nudCountInput.Value
        End Get
    End Property

    Public ReadOnly Property CountOutput() As Integer
        Get
            CountOutput = Me.nudCountOutput.Value
        End Get
    End Property

    Friend WithEvents ctlFreqs As PrecisionClockMgr.cltRatioWithReduce
    Friend WithEvents CtlN31 As PrecisionClockMgr.ctlN3WithMath
    Friend WithEvents CtlN32 As PrecisionClockMgr.ctlN3WithMath
    Friend WithEvents CtlN33 As PrecisionClockMgr.ctlN3WithMath
    Friend WithEvents CtlN34 As PrecisionClockMgr.ctlN3WithMath
    Friend WithEvents CtlNC1LS As PrecisionClockMgr.ctlNCLSWithMath
    Friend WithEvents CtlNC2LS As PrecisionClockMgr.ctlNCLSWithMath
    Friend WithEvents CtlNC3LS As PrecisionClockMgr.ctlNCLSWithMath
    Friend WithEvents CtlNC4LS As PrecisionClockMgr.ctlNCLSWithMath
    Friend WithEvents CtlNC5LS As PrecisionClockMgr.ctlNCLSWithMath
    Friend WithEvents CtlNCLSFsyncWithMath1 As PrecisionClockMgr.ctlNCLSFsyncWithMath
    Friend WithEvents CtlRatioIn2 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents CtlRatioIn3 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents CtlRatioIn4 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents CtlRatioOut2 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents CtlRatioOut3 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents CtlRatioOut4 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents CtlRatioOut5 As PrecisionClockMgr.ctlRatioWithMath
    Friend WithEvents dgPlans As System.Windows.Forms.DataGrid

    Public ReadOnly Property InexactModeDetailsString() As String
        Get
            InexactModeDetailsString = _inexactModeDetails
        End Get
    End Property

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCountInput As System.Windows.Forms.Label
    Friend WithEvents lblCountOutput As System.Windows.Forms.Label
    Friend WithEvents lblDesiredOutput As System.Windows.Forms.Label
    Friend WithEvents lblFreeRunNote As System.Windows.Forms.Label
    Friend WithEvents lblHintRatio As System.Windows.Forms.Label
    Friend WithEvents lblHintRatio2 As System.Windows.Forms.Label
    Friend WithEvents lblInputClocksDirections As System.Windows.Forms.Label
    Friend WithEvents lblN3Directions As System.Windows.Forms.Label
    Friend WithEvents lblNCLSDirections As System.Windows.Forms.Label
    Friend WithEvents lblOutputClocksDirections As System.Windows.Forms.Label
    Friend WithEvents lblPartNumber As System.Windows.Forms.Label
    Friend WithEvents lblPossibleDirections As System.Windows.Forms.Label

End Class
