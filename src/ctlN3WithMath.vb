Public Class ctlN3WithMath
    Private _ckinFrequency As Long
    Private _ckinMode As CKINModeType
    Private _ckinName As String
    Private _f3Frequency As Long = 16000
    Private _N3Name As String
    Public Enum CKINModeType
        N31
        N32
        N33
        N34
    End Enum
    Public Event ChangedN3Value()
    ''' <summary>
    ''' Recalculate the CKIN frequency from f3 and N3 and show it.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangeCkinFreq()
        ' The Long times Decimal product is narrowed back to Long; both factors are whole numbers,
        ' so nothing is rounded. With f3 = 16000 Hz and N3 = 1, CKIN is 16000 Hz and shows as
        ' "0.016000".
        _ckinFrequency = (_f3Frequency * (nudN3.Value))
        tbxCKIN.Text = (_ckinFrequency / 1000000.0).ToString("f6")

    End Sub
    Private Sub ctlN3WithMath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' f3 starts at 16000 Hz; a value given through F3_Hz before Load runs is kept.
        UpdateLabels()
        ChangeCkinFreq()
    End Sub

    ''' <summary>
    ''' Enter only refreshes the CKIN display and does not raise ChangedN3Value.
    ''' </summary>
    Private Sub nudN3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudN3.KeyUp
        If (e.KeyData = Keys.Enter) Then
            ChangeCkinFreq()
        End If
    End Sub

    ''' <summary>
    ''' Leave also runs this, so hosts can receive ChangedN3Value when N3 has not changed.
    ''' </summary>
    Private Sub nudN3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudN3.Leave, nudN3.ValueChanged
        ChangeCkinFreq()
        RaiseEvent ChangedN3Value()
    End Sub
    ''' <summary>
    ''' Update the labels doing all this with the value of ckin label.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateLabels()
        ' A new field starts as N31, its zero value.
        Select Case _ckinMode
            Case CKINModeType.N31
                _N3Name = "N31"
                _ckinName = "CKIN1 (MHz)"
            Case CKINModeType.N32
                _N3Name = "N32"
                _ckinName = "XA-XB/CKIN2 (MHz)"
            Case CKINModeType.N33
                _N3Name = "N33"
                _ckinName = "CKIN3 (MHz)"
            Case CKINModeType.N34
                _N3Name = "N34"
                _ckinName = "CKIN4 (MHz)"
        End Select
        lblCkin.Text = _ckinName
        lblN3.Text = _N3Name
        tbxF3.Text = (_f3Frequency / 1000000.0).ToString("f6")

    End Sub
    ''' <summary>
    ''' The calculated CKIN frequency in Hz.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CKIN_Hz() As Long
        Get
            Return _ckinFrequency ' returns F3 * N3
        End Get
    End Property
    ''' <summary>
    ''' ckinName sets the label
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CKINMode() As CKINModeType
        Get
            Return _ckinMode
        End Get
        Set(ByVal value As CKINModeType)
            _ckinMode = value
            UpdateLabels()
        End Set
    End Property

    Public Property EquationReadOnly() As Boolean
        Get
            Return nudN3.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            nudN3.ReadOnly = value
        End Set
    End Property
    Public Property EquationVisible() As Boolean
        Get
            Return nudN3.Visible
        End Get
        Set(ByVal value As Boolean)
            nudN3.Visible = value
            tbxF3.Visible = value
            tbxCKIN.Visible = value
            lblX.Visible = value
            lblEq.Visible = value
            lblF3.Visible = value
            lblN3.Visible = value
            lblCkin.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' When an f3 frequency is loaded from a file, it typically has F3 = CKIN /N3
    ''' We need to tell this function what F3 is so that the CKIN can change.
    ''' Also set the text.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property F3_Hz() As Long
        Set(ByVal value As Long)
            _f3Frequency = value
            tbxF3.Text = (value / 1000000.0).ToString("f6")
            ChangeCkinFreq()
        End Set
    End Property

    ''' <summary>
    ''' The N3 divider value.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property N3() As Integer
        Get
            ' The Decimal value narrows to Integer, which holds the whole 1 to 524288 range.
            Return nudN3.Value
        End Get
        Set(ByVal value As Integer)
            ' Values outside 1 to 524288 make NumericUpDown throw. A new value already
            ' recalculates through ValueChanged and raises the event; the next call also covers
            ' setting the same value.
            nudN3.Value = value
            ChangeCkinFreq()
        End Set
    End Property

End Class
