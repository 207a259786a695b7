' Lets the user pick a CKIN rate multiplier (1 to 128) and shows the nominal CKIN frequency, which
' is that multiplier times an fsout value supplied through SetFsout. The combo box selection and
' the stored fsout both feed _inputFreqHz. Both entry points, the selection handler and SetFsout,
' recompute it and redisplay it in MHz. Load fills the list and selects index 0 before calling
' SetFsout(1000000), so the control starts at 1 × 1 MHz = 1.000000.
Partial Public Class ctlCkinWithRateAndFsout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' fsout in Hz, kept so that a later rate change can be multiplied by it.
    ''' </summary>
    Dim _fsOut As Int64
    Dim _inputFreqHz As Int64

    ReadOnly Property CalculatedInputFrequency() As Int64
        Get
            CalculatedInputFrequency = _inputFreqHz
        End Get
    End Property

    Private Sub cbxCkinrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxCkinrate.SelectedIndexChanged
        ' The items are strings, so CType parses them, for example "8" × 2,000,000 = 16,000,000 Hz
        ' shown as "16.000000".
        _inputFreqHz = CType(cbxCkinrate.SelectedItem, Int64) * _fsOut
        tbxCkin.Text = (_inputFreqHz / (1000 * 1000)).ToString("f6")
    End Sub

    Private Sub ctlCkinWithRateAndFsout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.cbxCkinrate.Items
            .Add("1")
            .Add("2")
            .Add("4")
            .Add("8")
            .Add("16")
            .Add("32")
            .Add("64")
            .Add("128")
        End With
        ' This raises SelectedIndexChanged while _fsOut is still 0, so CKIN reads 0 until SetFsout
        ' runs on the next line.
        Me.cbxCkinrate.SelectedIndex = 0
        SetFsout(1000000)
    End Sub

    Sub SetChannel(ByVal channel As Byte)
        Me.lblCkinrate.Text = "CLKIN" & channel.ToString & "RATE"
        Me.lblCkinx.Text = "Nominal CKIN" & channel.ToString
    End Sub

    Sub SetFsout(ByVal fsout As Int64)
        _fsOut = fsout
        _inputFreqHz = CType(cbxCkinrate.SelectedItem, Int64) * _fsOut
        tbxFsout.Text = (fsout / (1000 * 1000)).ToString("f6")
        Me.tbxCkin.Text = (_inputFreqHz / (1000 * 1000)).ToString("f6")
    End Sub

    ''' <summary>
    ''' The index matches the exponent of the chosen rate because the list holds the powers of two
    ''' in order, so "16" has index 4.
    ''' </summary>
    ReadOnly Property CKINxRATEBit() As Integer
        Get
            CKINxRATEBit = Me.cbxCkinrate.SelectedIndex()
        End Get
    End Property

    ReadOnly Property CKINxRATEVal() As Integer
        Get
            CKINxRATEVal = CType(Me.cbxCkinrate.SelectedItem, Integer)
        End Get
    End Property

End Class
