' A two-state indicator made of a picture box and a label, whose image is chosen from two bitmap
' arrays by color type and on/off state. Clicking either child control toggles the state, unless
' IsReadOnly is set, and then raises LEDClickedEvent. Every path that changes _isOn or _ledType
' calls SetImage afterwards, so the picture always matches the current state.
Partial Public Class LEDControl
    Inherits System.Windows.Forms.UserControl

    Public Enum LEDColorType As Byte
        RedGreen = 0
        YellowGray = 1
    End Enum

    Public Delegate Sub LEDClickedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event LEDClickedEvent As LEDClickedEventHandler

    ''' <summary>
    ''' Two-element arrays indexed by the LEDColorType value (0 or 1); RedGreen pairs red when on
    ''' with green when off, and YellowGray pairs yellow with gray.
    ''' </summary>
    Private _ledOff() As Bitmap = New Bitmap(1) {}
    Private _ledOn() As Bitmap = New Bitmap(1) {}
    Private _isOn As Boolean
    Private _ledType As LEDColorType
    Private _isReadOnly As Boolean

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Retrieve the resource manager.
        Dim assem As System.Reflection.Assembly = Me.GetType().Assembly
        ' Each name must match an embedded resource exactly, or building the bitmap fails and the
        ' control cannot be created.
        Dim bmpLedOnRed As New Bitmap(assem.GetManifestResourceStream("PrecisionClockMgr.ledred.png"))
        _ledOn(LEDColorType.RedGreen) = bmpLedOnRed
        Dim bmpLedOnYellow As New Bitmap(assem.GetManifestResourceStream("PrecisionClockMgr.ledyellow.png"))
        _ledOn(LEDColorType.YellowGray) = bmpLedOnYellow
        Dim bmpLedOffGreen As New Bitmap(assem.GetManifestResourceStream("PrecisionClockMgr.ledgreen.png"))
        _ledOff(LEDColorType.RedGreen) = bmpLedOffGreen
        Dim bmpLedOffGray As New Bitmap(assem.GetManifestResourceStream("PrecisionClockMgr.ledgray.png"))
        _ledOff(LEDColorType.YellowGray) = bmpLedOffGray
        _isOn = False
        _ledType = LEDColorType.RedGreen
        _isReadOnly = False

        ' Shows the initial off image for RedGreen, which is green.
        Me.SetImage()
    End Sub

    ''' <summary>
    ''' Toggles before raising, so handlers already read the new LEDIsOn; the sender passed on is
    ''' the clicked child control, not this control.
    ''' </summary>
    Private Sub lblLEDText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLEDText.Click, pbxLed.Click
        If Me._isReadOnly Then Return
        Me._isOn = Not Me._isOn
        Me.SetImage()
        RaiseEvent LEDClickedEvent(sender, e)
    End Sub

    ''' <summary>
    ''' For example, _isOn True with _ledType YellowGray shows _ledOn(1), the yellow image.
    ''' </summary>
    Private Sub SetImage()
        If Me._isOn Then
            Me.pbxLed.Image = Me._ledOn(Me._ledType)
        Else
            Me.pbxLed.Image = Me._ledOff(Me._ledType)
        End If
    End Sub

    ''' <summary>
    ''' Blocks only clicks; LEDIsOn can still be changed from code.
    ''' </summary>
    Public Property IsReadOnly() As Boolean
        Get
            Return Me._isReadOnly
        End Get
        Set(ByVal Value As Boolean)
            Me._isReadOnly = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter reads only the label; disabling also hides the lamp while the label stays visible
    ''' but greyed.
    ''' </summary>
    Public Property LEDEnabled() As Boolean
        Get
            Return Me.lblLEDText.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.lblLEDText.Enabled = Value
            Me.pbxLed.Visible = Value
        End Set
    End Property


    ''' <summary>
    ''' Redraws the lamp but never raises LEDClickedEvent.
    ''' </summary>
    Public Property LEDIsOn() As Boolean
        Get
            Return Me._isOn
        End Get
        Set(ByVal Value As Boolean)
            Me._isOn = Value
            Me.SetImage()
        End Set
    End Property

    Public Property LEDText() As String
        Get
            Return Me.lblLEDText.Text

        End Get
        Set(ByVal Value As String)
            Me.lblLEDText.Text = Value

        End Set
    End Property
    Public WriteOnly Property LEDToolTipText() As String
        Set(ByVal Value As String)
            Me.ToolTip1.SetToolTip(lblLEDText, Value)
            Me.ToolTip1.SetToolTip(pbxLed, Value)
        End Set
    End Property

    Public Property LEDType() As LEDColorType
        Get
            Return Me._ledType
        End Get
        Set(ByVal Value As LEDColorType)
            Me._ledType = Value
            Me.SetImage()
        End Set
    End Property
    ''' <summary>
    ''' The getter reports only the label, but the setter shows or hides both children together.
    ''' </summary>
    Public Property LEDVisible() As Boolean
        Get
            Return Me.lblLEDText.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.lblLEDText.Visible = Value
            Me.pbxLed.Visible = Value
        End Set
    End Property


End Class
