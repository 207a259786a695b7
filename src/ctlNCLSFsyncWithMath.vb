' Divides an externally set CKOUT2 frequency by a low-speed divider from a NumericUpDown and shows
' both frequencies in MHz. ChangeCkoutFreq is the single place the math happens. The CKOUT2
' setter, the LowSpeedDivider setter, Load, Enter, Leave and ValueChanged all call it. It accepts
' only 1 or an even divider. An odd value is replaced, and that change re-enters through
' ValueChanged. Listeners learn of divider changes through ChangedLSValueEvent and read the result
' from OutputClock5FrequencyHz.
Partial Public Class ctlNCLSFsyncWithMath

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Source frequency in Hz, supplied only through the write-only CKOUT2 property.
    ''' </summary>
    Private _ckout2 As Int64
    Private _fout As Integer    'Calculated Ckout5 frequency
    ''' <summary>
    ''' Starts at 1 and is overwritten with the accepted divider on each completed calculation.
    ''' </summary>
    Private _LS As Integer = 1
    Public Delegate Sub ChangedLSValueEventHandler()
    Public Event ChangedLSValueEvent As ChangedLSValueEventHandler

    Private Sub ChangeCkoutFreq()

        ' Only 1 or an even divider is used. An odd value is raised by one, or lowered by one at the
        ' odd Maximum.
        ' That assignment raises ValueChanged, which redoes the math, so this pass stops here.
        If (Me.nudNC_LS.Value <> 1) And _
            (Me.nudNC_LS.Value Mod 2 <> 0) Then
            If nudNC_LS.Value + 1 <= nudNC_LS.Maximum Then
                nudNC_LS.Value = nudNC_LS.Value + 1
            Else
                nudNC_LS.Value = nudNC_LS.Maximum - 1
            End If
            Exit Sub
        End If
        Me.tbxCkout2.Text = (_ckout2 / (1000 * 1000)).ToString("f6")
        Me._LS = nudNC_LS.Value
        ' For example, 622,080,000 / 4 gives 155,520,000 Hz, shown as "155.520000".
        Me._fout = _ckout2 / _LS
        Me.tbxFsout.Text = (_fout / (1000 * 1000)).ToString("f6")
    End Sub

    Private Sub ctlNCLSFsyncWithMath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ChangeCkoutFreq()
    End Sub

    Private Sub nudNC_LS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudNC_LS.KeyUp
        If e.KeyData = Windows.Forms.Keys.Enter Then
            Me.ChangeCkoutFreq()
        End If
    End Sub

    ''' <summary>
    ''' Leave is routed here too. When an odd value is corrected, the nested ValueChanged raises the
    ''' event once, and this outer call raises it a second time.
    ''' </summary>
    Private Sub nudNC_LS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNC_LS.Leave, nudNC_LS.ValueChanged
        Me.ChangeCkoutFreq()
        RaiseEvent ChangedLSValueEvent()
    End Sub


    WriteOnly Property CKOUT2() As Int64
        Set(ByVal Value As Int64)
            _ckout2 = Value
            Me.ChangeCkoutFreq()
        End Set
    End Property

    ReadOnly Property OutputClock5FrequencyHz() As Long
        Get
            OutputClock5FrequencyHz = _fout
        End Get
    End Property

    ''' <summary>
    ''' The getter reflects only the divider's visibility, while the setter also hides or shows the
    ''' whole control.
    ''' </summary>
    Property EquationVisible() As Boolean
        Get
            EquationVisible = Me.nudNC_LS.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.lblDivide.Visible = Value
            Me.lblEq.Visible = Value
            Me.tbxCkout2.Visible = Value
            Me.tbxFsout.Visible = Value
            Me.nudNC_LS.Visible = Value
            Me.lblCkout2.Visible = Value
            Me.lblFsout.Visible = Value
            Me.lblNC5_LS.Visible = Value
            Me.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning an unchanged value raises no ValueChanged, so the explicit recalculation covers
    ''' that case.
    ''' </summary>
    Property LowSpeedDivider() As Integer
        Get
            LowSpeedDivider = CType(Me.nudNC_LS.Value, Integer)
        End Get
        Set(ByVal Value As Integer)
            nudNC_LS.Value = Value
            Me.ChangeCkoutFreq()
        End Set
    End Property

End Class
