''' <summary>
''' Wraps a NumericUpDown and a Label into one control, passing settings straight through to them
''' and reporting edits through one event that carries no data. The event fires on Enter key-up, on
''' losing focus and on every value change. Setting ControlValue or ControlValueDouble raises it
''' again, so one edit can notify listeners more than once. Listeners must read ControlValue or
''' ControlValueDouble themselves.
''' </summary>
Public Class ctlNumberBox

    Public Delegate Sub ControlValueChangedEventHandler()
    Public Event ControlValueChangedEvent As ControlValueChangedEventHandler

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub NumericUpDown_KeyUp(sender As Object, e As KeyEventArgs) Handles NumericUpDown.KeyUp
        ' Only the Enter key raises the event here; other keystrokes are left to the ValueChanged
        ' handler.
        If e.KeyCode = Keys.Return Then
            RaiseEvent ControlValueChangedEvent()
        End If
    End Sub

    Private Sub NumericUpDown_Leave(sender As Object, e As EventArgs) Handles NumericUpDown.Leave
        ' Fires on every focus loss, even when the value did not change.
        RaiseEvent ControlValueChangedEvent()
    End Sub

    Private Sub NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown.ValueChanged
        ' The library fires ValueChanged only when Value really differs, including on programmatic
        ' sets.
        RaiseEvent ControlValueChangedEvent()
    End Sub

    Public Property ControlDecimalPlaces() As Integer
        Get
            Return NumericUpDown.DecimalPlaces
        End Get
        Set(ByVal Value As Integer)
            NumericUpDown.DecimalPlaces = Value
        End Set
    End Property
    Public Property ControlEnable() As Boolean
        Get
            Return NumericUpDown.Enabled
        End Get
        Set(ByVal Value As Boolean)
            NumericUpDown.Enabled = Value
        End Set
    End Property
    Public Property ControlHexadecimal() As Boolean
        Get
            Return NumericUpDown.Hexadecimal
        End Get
        Set(ByVal Value As Boolean)
            NumericUpDown.Hexadecimal = Value
        End Set
    End Property
    Public Property ControlIncrement() As Decimal
        Get
            Return NumericUpDown.Increment
        End Get
        Set(ByVal Value As Decimal)
            NumericUpDown.Increment = Value
        End Set
    End Property
    ''' <summary>
    ''' ControlMax and ControlMaximum both read and write the same Maximum, so either name can be
    ''' used.
    ''' </summary>
    Public Property ControlMax() As Decimal
        Get
            Return NumericUpDown.Maximum
        End Get
        Set(ByVal Value As Decimal)
            NumericUpDown.Maximum = Value
        End Set
    End Property
    Public Property ControlMaximum() As Decimal
        Get
            Return NumericUpDown.Maximum
        End Get
        Set(ByVal Value As Decimal)
            NumericUpDown.Maximum = Value
        End Set
    End Property
    ''' <summary>
    ''' ControlMin and ControlMinimum share Minimum the same way.
    ''' </summary>
    Public Property ControlMin() As Decimal
        Get
            Return NumericUpDown.Minimum
        End Get
        Set(ByVal Value As Decimal)
            NumericUpDown.Minimum = Value
        End Set
    End Property
    Public Property ControlMinimum() As Decimal
        Get
            Return NumericUpDown.Minimum
        End Get
        Set(ByVal Value As Decimal)
            NumericUpDown.Minimum = Value
        End Set
    End Property
    Public Property ControlReadOnly() As Boolean
        Get
            Return NumericUpDown.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            NumericUpDown.ReadOnly = Value
        End Set
    End Property
    Public Property ControlText() As String
        Get
            Return Label.Text
        End Get
        Set(ByVal Value As String)
            Label.Text = Value
        End Set
    End Property
    Public Property ControlToolTip() As String
        Get
            ' Only the NumericUpDown's tip is read back; the setter gives both controls the same
            ' text.
            Return ToolTip.GetToolTip(NumericUpDown)
        End Get
        Set(ByVal Value As String)
            ToolTip.SetToolTip(NumericUpDown, Value)
            ToolTip.SetToolTip(Label, Value)
        End Set
    End Property
    Public Property ControlValue() As Int64
        Get
            ' CLng rounds half to even, so a shown 2.5 returns 2 and 3.5 returns 4.
            Return CLng(NumericUpDown.Value)
        End Get
        Set(ByVal Value As Int64)
            ' A value outside Minimum..Maximum makes NumericUpDown throw
            ' ArgumentOutOfRangeException instead of clamping.
            NumericUpDown.Value = Value

            ' Raised even when ValueChanged already fired, so a changed set notifies twice.
            RaiseEvent ControlValueChangedEvent()
        End Set
    End Property
    Public Property ControlValueDouble() As Double
        Get
            Return CDbl(NumericUpDown.Value)
        End Get
        Set(ByVal Value As Double)
            ' The Double is converted to Decimal first, and the same range check applies to the
            ' result.
            NumericUpDown.Value = CDec(Value)

            RaiseEvent ControlValueChangedEvent()
        End Set
    End Property
    Public Property ControlVisible() As Boolean
        Get
            Return NumericUpDown.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' The label is hidden or shown with the box so the caption never stands alone.
            NumericUpDown.Visible = Value
            Label.Visible = Value
        End Set
    End Property
End Class
