''' <summary>
''' A Windows Forms user control that multiplies an input frequency in Hz by a numerator/denominator
''' ratio from two up-down fields, and shows both frequencies in MHz to six decimals. Setting
''' InputFrequencyHz, changing or leaving either ratio field, or pressing Enter in one, recomputes
''' the output through ChangeOutputFreq. Only changes and leaves raise ChangedOutputFrequencyValue.
''' Setting either name rebuilds the labels, which Load also does. OutputFrequencyHz returns the
''' last computed value.
''' </summary>
Public Class ctlRatioWithMath

    Private _inputName As String
    Private _inputValue As Long
    Private _outputName As String
    Private _outputValue As Long


    Private Sub ChangeOutputFreq()
        ' A zero denominator is forced to 1 before dividing, and setting Value fires ValueChanged,
        ' which runs this method again with the new denominator.
        If Me.nudDenominator.Value = 0 Then
            Me.nudDenominator.Value = 1
        End If

        Try
            ' For example, 10,000,000 Hz with ratio 3/2 gives 15,000,000 Hz, shown as "15.000000".
            ' CLng rounds the Double result and throws on overflow, which lands in the Catch.
            _outputValue = CLng(Me._inputValue * CDbl(Me.nudNumerator.Value / Me.nudDenominator.Value))
            Me.tbxAnswerFreq.Text = (_outputValue / 1000000.0).ToString("f6")
        Catch ex As Exception
            '# just make a safe value and display NA -- indicate no freq
            _outputValue = 1
            Me.tbxAnswerFreq.Text = "NA"
        End Try

    End Sub


#Region "Properties"

    Public WriteOnly Property InputFrequencyHz() As Long
        Set(ByVal Value As Long)
            Me._inputValue = Value

            ' Display only: 125000000 Hz shows as "125.000000".
            Me.tbxInputFreq.Text = (Value / 1000000.0).ToString("f6")

            '#Ratio control -- update anything necessary
            Me.ChangeOutputFreq()
        End Set
    End Property

    Public Overloads Property InputName() As String
        Get
            Return _inputName
        End Get
        Set(ByVal value As String)
            Me._inputName = value
            Me.UpdateLabels()
        End Set
    End Property

    Public ReadOnly Property OutputFrequencyHz() As Long
        Get
            Return Me._outputValue
        End Get
    End Property

    Public Property OutputName() As String
        Get
            Return _outputName
        End Get
        Set(ByVal value As String)
            Me._outputName = value
            Me.UpdateLabels()
        End Set
    End Property

    Public ReadOnly Property RatioDenominator() As Long
        Get
            ' CLng rounds any fractional up-down value to a whole number.
            Return CLng(Me.nudDenominator.Value)
        End Get
    End Property

    Public ReadOnly Property RatioNumerator() As Long
        Get
            Return CLng(Me.nudNumerator.Value)
        End Get
    End Property
    Public Property RatioVisible() As Boolean
        Get
            ' Reports only the denominator's visibility, which the setter keeps in step with the
            ' other controls.
            Return Me.nudDenominator.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.nudDenominator.Visible = Value
            Me.nudNumerator.Visible = Value
            Me.lblDivide.Visible = Value
            Me.lblRatio.Visible = Value
            Me.lblX.Visible = Value
            Me.lblEq.Visible = Value

            Me.lblInputName.Visible = Value
            Me.lblAnswerName.Visible = Value

            Me.tbxAnswerFreq.Visible = Value
            Me.tbxInputFreq.Visible = Value
        End Set
    End Property
#End Region

#Region "Events"

    Private Sub ctlRatioWithMath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.UpdateLabels()
    End Sub

    Private Sub ratio_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudDenominator.KeyUp, nudNumerator.KeyUp
        ' Enter recomputes the output without raising ChangedOutputFrequencyValue.
        If e.KeyData = Keys.Enter Then ChangeOutputFreq()
    End Sub

    ''' <summary>
    ''' Leave is handled here too, so tabbing out recomputes and raises the event even when nothing
    ''' changed.
    ''' </summary>
    Private Sub ratio_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDenominator.ValueChanged, nudNumerator.ValueChanged, nudDenominator.Leave, nudNumerator.Leave
        Me.ChangeOutputFreq()

        '# Raise the change event
        RaiseEvent ChangedOutputFrequencyValue()
    End Sub
#End Region

#Region "Public Method"

    ''' <summary>
    ''' Each assignment that changes a value fires ValueChanged, so a reset can recompute and raise
    ''' the event twice.
    ''' </summary>
    Public Sub RatioReset()
        Me.nudDenominator.Value = 1
        Me.nudNumerator.Value = 1
    End Sub


#End Region

#Region "Private"

    Private Sub UpdateLabels()
        Me.lblAnswerName.Text = Me._outputName & " (MHz)"
        Me.lblInputName.Text = Me._inputName & " (MHz)"
        Me.lblRatio.Text = Me._outputName & " to " & Me._inputName & " Ratio"
    End Sub

#End Region

#Region "IEvent"
    Public Event ChangedOutputFrequencyValue()
#End Region
    
End Class
