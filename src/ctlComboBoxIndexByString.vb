' Pairs each combo item with a string key stored in a parallel list, so callers can read, replace
' and select items by key instead of by position. AddItem adds to both lists at once, which keeps
' the i-th key aligned with the i-th item; ControlItem and SelectedString rely on that alignment.
' Selection changes from the user or from code are passed straight through as
' SelectedIndexChangedEvent.
Partial Public Class ctlComboBoxIndexByString
    Inherits UserControl

    Public Delegate Sub SelectedIndexChangedEventHandler()

    Public Event SelectedIndexChangedEvent As SelectedIndexChangedEventHandler

    Public Sub New()
        InitializeComponent()
        Me._keys = New ArrayList
    End Sub

    ''' <summary>
    ''' Parallel to ComboBox1.Items; only AddItem adds to it, and nothing removes from it.
    ''' </summary>
    Private _keys As ArrayList
    Public Sub AddItem(ByVal key As String, ByVal item As Object)
        Me.ComboBox1.Items.Add(item)
        ' Duplicate keys are accepted, but IndexOf returns the first match, so a later item with
        ' the same key cannot be reached by that key.
        Me._keys.Add(key)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Also fires when SelectedIndex or SelectedString is set from code.
        RaiseEvent SelectedIndexChangedEvent()
    End Sub

    Public Property ControlEnabled() As Boolean
        Get
            Return Me.ComboBox1.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.ComboBox1.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' With keys {"a","b"}, key "b" gives I = 1 and returns item 1 as text; an unknown key makes
    ''' the getter return "" and the setter do nothing.
    ''' </summary>
    Public Property ControlItem(ByVal key As String) As String
        Get
            Dim I As Integer = Me._keys.IndexOf(key)
            Dim retval As String = ""
            If (I > -1) Then
                retval = CStr(Me.ComboBox1.Items(I))
            End If
            Return retval
        End Get
        Set(ByVal Value As String)
            Dim I As Integer = _keys.IndexOf(key)
            If I > -1 Then
                Me.ComboBox1.Items(I) = Value
            End If
        End Set
    End Property

    Public Property ControlText() As String
        Get
            Return Me.lblControlText.Text

        End Get
        Set(ByVal Value As String)
            Me.lblControlText.Text = Value

        End Set
    End Property
    Public Property ControlToolTip() As String
        Get
            Return Me.ToolTip1.GetToolTip(Me.lblControlText)
        End Get
        Set(ByVal Value As String)
            Me.ToolTip1.SetToolTip(Me.lblControlText, Value)
            Me.ToolTip1.SetToolTip(Me.ComboBox1, Value)
        End Set
    End Property
    Public Property ControlVisible() As Boolean
        Get
            Return Me.ComboBox1.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.ComboBox1.Visible = Value
            Me.lblControlText.Visible = Value
            Me.Visible = Value
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return Me.ComboBox1.SelectedIndex
        End Get
        Set(ByVal Index As Integer)
            Me.ComboBox1.SelectedIndex = Index
        End Set
    End Property

    Public Property SelectedString() As String
        Get
            ' Maps the combo's current index to the key at the same position, so it requires a
            ' selection.
            Return CStr(Me._keys.Item(Me.ComboBox1.SelectedIndex))
        End Get
        Set(ByVal key As String)
            ' An unknown key leaves the current selection unchanged.
            If (Me._keys.IndexOf(key) > -1) Then
                Me.ComboBox1.SelectedIndex = Me._keys.IndexOf(key)
            End If
        End Set
    End Property


End Class
