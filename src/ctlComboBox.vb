' Wraps a ComboBox and a caption label behind properties for items, caption, tooltip, visibility
' and selection. Every selection change, whether made by the user or from code, passes through the
' SelectedIndex setter, which is the only place Selected_Index_Changed is raised.
Partial Public Class ctlComboBox
    Inherits UserControl

    ''' <summary>
    ''' Carries no arguments; handlers read SelectedIndex to get the new selection.
    ''' </summary>
    Public Event Selected_Index_Changed()


    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Appends, so the new item's index equals the item count before the call.
    ''' </summary>
    Public Sub AddItem(ByVal item As Object)
        Me.ComboBox1.Items.Add(item)
    End Sub

    ''' <summary>
    ''' The combo already holds the new index here, so the setter takes its raising branch; for
    ''' example, picking item 2 sets SelectedIndex to 2, which matches, and the event fires once.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Me.SelectedIndex = Me.ComboBox1.SelectedIndex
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
    ''' Index is the zero-based position in ComboBox1.Items.
    ''' </summary>
    Public Property ControlItem(ByVal index As Integer) As Object
        Get
            Return Me.ComboBox1.Items(index)
        End Get
        Set(ByVal Value As Object)
            Me.ComboBox1.Items(index) = Value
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
    ''' <summary>
    ''' The getter reads the label's tip only, though the setter applies it to both children.
    ''' </summary>
    Public Property ControlToolTip() As String
        Get
            Return Me.ToolTip1.GetToolTip(Me.lblControlText)
        End Get
        Set(ByVal Value As String)
            Me.ToolTip1.SetToolTip(Me.lblControlText, Value)
            Me.ToolTip1.SetToolTip(Me.ComboBox1, Value)
        End Set
    End Property
    ''' <summary>
    ''' Also hides the whole user control; the getter reads only the ComboBox.
    ''' </summary>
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
            ' Raised once on every set, including sets from code, not only on a user selection. A
            ' new index raises it through ComboBox1_SelectedIndexChanged, which sets it again.
            If Me.ComboBox1.SelectedIndex <> Index Then
                Me.ComboBox1.SelectedIndex = Index
            Else
                RaiseEvent Selected_Index_Changed()
            End If
        End Set
    End Property


End Class
