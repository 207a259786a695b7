''' <summary>
''' A user control that shows and evaluates CKOUT = FOSC / (N1_HS × NCn_LS), where the user edits
''' only the low-speed divider in a numeric box. Each change to the divider, oscillator frequency or
''' high-speed divider goes through ChangeCkoutFreq, which recomputes _fout and refreshes the text
''' boxes. UpdateLabels only renames the labels for the chosen output and shows FOSC and N1_HS. Host
''' code sets FOSC and N1_HS, reads OutputClockFrequencyHz and handles ChangedLSValueEvent.
''' </summary>
Public Class ctlNCLSWithMath

    ''' <summary>
    ''' Oscillator frequency in Hz; with the defaults HS = 5 and LS = 2 the output is 4860000000 /
    ''' 10 = 486000000 Hz.
    ''' </summary>
    Private _fosc As Long = 4860000000
    Private _fout As Integer
    Private _HS As Integer = 5
    Private _LS As Integer = 2
    Private _mode As CKOUTModeType


#Region "Public Properties"

    Public Enum CKOUTModeType
        CKOUT1
        CKOUT2
        CKOUT3
        CKOUT4
        CKOUT5
    End Enum

    Public Property CKOUTMode() As CKOUTModeType
        Get
            Return _mode
        End Get
        Set(ByVal value As CKOUTModeType)
            _mode = value

            ' Only relabels the equation; the frequency is not recomputed here.
            UpdateLabels()

        End Set
    End Property

#End Region


    Private Sub ChangeCkoutFreq()
        Dim foscGHz As Double

        'valid divider values are 1 then only even values up to 2^20
        'if in range, set the next highest value
        If (nudNC_LS.Value = 1 Or nudNC_LS.Value Mod 2 = 0) Then
            'set low speed divider

            _LS = nudNC_LS.Value
            ' The Double quotient is rounded on assignment to the Integer field, which throws
            ' OverflowException if the result exceeds Integer range.
            _fout = _fosc / (_HS * _LS)

            ' Displayed in GHz with six decimals, e.g. 4.860000.
            foscGHz = _fosc / 1000000000

            tbxFosc.Text = foscGHz.ToString("f6")
            tbxN1HS.Text = _HS.ToString

            ' Shown in MHz, e.g. 486000000 gives 486.000000.
            tbxCkout.Text = (_fout / 1000000).ToString("f6")

        Else
            'it's not so if we can round up...
            If (nudNC_LS.Value + 1 <= nudNC_LS.Maximum) Then
                ' Raising Value fires ValueChanged, so this method runs again and accepts the even
                ' value; typing 3 becomes 4.
                nudNC_LS.Value = nudNC_LS.Value + 1
            Else
                ' If Maximum is odd and already reached, no change event follows and _LS keeps its
                ' previous value.
                nudNC_LS.Value = nudNC_LS.Maximum

            End If
        End If


    End Sub


#Region "Public Properties"

    Public Property EquationReadOnly() As Boolean
        Get
            Return nudNC_LS.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            nudNC_LS.ReadOnly = value
        End Set
    End Property

    Public Property EquationVisible() As Boolean
        Get
            Return nudNC_LS.Visible
        End Get
        Set(ByVal value As Boolean)
            lblCkout.Visible = value
            lblDivide.Visible = value
            lblEq.Visible = value
            lblFosc.Visible = value
            lblN1HS.Visible = value
            lblNCn_LS.Visible = value
            lblX.Visible = value

            tbxCkout.Visible = value
            tbxFosc.Visible = value
            tbxN1HS.Visible = value
            nudNC_LS.Visible = value

        End Set
    End Property

#End Region

    ''' <summary>
    ''' Labels first, then the default equation, so the boxes show values before the user edits
    ''' anything.
    ''' </summary>
    Private Sub ctlNCLSWithMath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        UpdateLabels()

        ChangeCkoutFreq()
    End Sub

    Private Sub UpdateLabels()
        Dim ncn_ls As String = ""
        Dim ckout As String = ""

        Select Case _mode
            Case CKOUTModeType.CKOUT1
                ncn_ls = "NC1_LS"
                ckout = "CKOUT1 (MHz)"
            Case CKOUTModeType.CKOUT2
                ncn_ls = "NC2_LS"
                ckout = "CKOUT2 (MHz)"
            Case CKOUTModeType.CKOUT3
                ncn_ls = "NC3_LS"
                ckout = "CKOUT3 (MHz)"
            Case CKOUTModeType.CKOUT4
                ncn_ls = "NC4_LS"
                ckout = "CKOUT4 (MHz)"
            Case CKOUTModeType.CKOUT5
                ncn_ls = "NC5_LS"
                ckout = "CKOUT5 (MHz)"
        End Select

        lblNCn_LS.Text = ncn_ls
        lblCkout.Text = ckout


        tbxFosc.Text = (_fosc / 1000000000).ToString("f6")
        tbxN1HS.Text = _HS.ToString

    End Sub

    ''' <summary>
    ''' Lets Enter recompute without leaving the box.
    ''' </summary>
    Private Sub nudNC_LS_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudNC_LS.KeyUp
        If e.KeyData = Keys.Enter Then
            ChangeCkoutFreq()
        End If
    End Sub

    ''' <summary>
    ''' Because Leave is also handled, the event is raised even when the value did not change.
    ''' </summary>
    Private Sub nudNC_LS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNC_LS.Leave, nudNC_LS.ValueChanged
        ChangeCkoutFreq()

        RaiseEvent ChangedLSValueEvent()


    End Sub


    Public Event ChangedLSValueEvent()

#Region "Public Properties"

    Public Property LowSpeedDivider() As Integer
        Get
            Return nudNC_LS.Value
        End Get
        Set(ByVal value As Integer)
            ' Values outside the box's Minimum and Maximum make NumericUpDown throw
            ' ArgumentOutOfRangeException.
            nudNC_LS.Value = value
            ChangeCkoutFreq()
        End Set
    End Property

    Public ReadOnly Property OutputClockFrequencyHz() As Long
        Get
            ' Stays zero until a divider has been accepted.
            Return _fout
        End Get
    End Property

#End Region


    Public WriteOnly Property FOSC() As Long
        Set(ByVal value As Long)
            _fosc = value

            ChangeCkoutFreq()

        End Set
    End Property

    Public WriteOnly Property N1_HS() As Integer
        Set(ByVal value As Integer)
            _HS = value
            ChangeCkoutFreq()
        End Set
    End Property
End Class
