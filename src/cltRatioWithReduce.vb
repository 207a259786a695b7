' A user control that links an input frequency to an output frequency through a
' numerator/denominator ratio. Entering the input frequency or the ratio calculates the output.
' Entering the output instead derives a ratio from the two frequencies. Both paths store the
' frequencies in hertz, expose them through read-only properties and then raise
' ChangedOutputFrequencyValue. Names assigned through InputName and OutputName are shown in the
' labels.
Imports System.ComponentModel
Public Class cltRatioWithReduce
    ''' <summary>
    ''' Raised only after the stored hertz values are updated, so handlers reading OutputFrequencyHz
    ''' get the new result.
    ''' </summary>
    Public Event ChangedOutputFrequencyValue()

    Private _inputName As String
    ''' <summary>
    ''' Frequencies are kept in hertz while the up-down controls show megahertz, so each crossing
    ''' multiplies or divides by 1,000,000.
    ''' </summary>
    Private _inputValue As Long
    Private _outputName As String
    Private _outputValue As Long
    Private _doNotRunFinHandler As Boolean
    Private _doNotRunFoutHandler As Boolean
    Private _wait As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _inputValue = 19440000
        nudNumerator.Value = 1
        nudDenominator.Value = 1

        _doNotRunFinHandler = True
        _doNotRunFoutHandler = True

        _wait = True

    End Sub

    Private Sub btnCalculateOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalOutput.Click
        ' Example: Fin 19.44 with ratio 8/1 gives 19440000 Hz in, 155520000 Hz out, and nudFout
        ' shows 155.520000.
        _inputValue = Convert.ToDouble(nudFin.Value) * 1000000
        _outputValue = _inputValue * Convert.ToDouble(Decimal.Divide(nudNumerator.Value, nudDenominator.Value))
        ' Formatting to six decimals keeps the shown megahertz value at whole-hertz resolution.
        nudFout.Value = CType((_outputValue / 1000000).ToString("f6"), Decimal)
        RaiseEvent ChangedOutputFrequencyValue()
    End Sub

    Private Sub btnUpdateRatio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalRatio.Click
        Dim OutputVal As Long = Convert.ToDouble(nudFout.Value) * 1000000
        Dim InputVal As Long = Convert.ToDouble(nudFin.Value) * 1000000
        ' Both values are converted to hertz first, so the quotients assigned below are whole
        ' numbers of hertz divided by the returned value.
        Dim GCD As Long = FrequencyPlanner.GCD.ComputeGCD_Iterative(OutputVal, InputVal)

        ' Assigning a NumericUpDown value outside its Minimum/Maximum throws, so the quotients
        ' must fit the controls' range.
        nudNumerator.Value = OutputVal / GCD
        nudDenominator.Value = InputVal / GCD

        _outputValue = OutputVal
        _inputValue = InputVal
        RaiseEvent ChangedOutputFrequencyValue()
    End Sub

    Private Sub cltRatioWithReduce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading sets the ratio to 1/1 and both frequencies to 19.44 MHz, and assigning the names
        ' refreshes the labels.
        RatioReset()
        _inputValue = 19440000
        _outputValue = 19440000
        nudFin.Value = 19.44D
        nudFout.Value = 19.44D
        OutputName = "CKOUT1"
        InputName = "CKIN1"
        UpdateLabels()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the ratio or Fin boxes runs the forward calculation, while Enter in
    ''' nudFout derives the ratio instead.
    ''' </summary>
    Private Sub ratioOrFin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudNumerator.KeyUp, nudDenominator.KeyUp, nudFin.KeyUp
        If (e.KeyData = Keys.Enter) Then
            btnCalculateOutput_Click(sender, e)
        End If
    End Sub

    Private Sub nudFout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudFout.KeyUp
        If (e.KeyData = Keys.Enter) Then
            btnUpdateRatio_Click(sender, e)
        End If
    End Sub

    Public Sub RatioReset()
        nudDenominator.Value = 1
        nudNumerator.Value = 1
    End Sub

    Private Sub UpdateLabels()
        ' All three labels are rebuilt from both names whenever either name changes.
        lblAnswerName.Text = OutputName + " (MHz)"
        lblInputName.Text = InputName + " (MHz)"
        lblRatio.Text = OutputName + " to " + InputName + " Ratio"
    End Sub

    Public ReadOnly Property InputFrequencyHz() As Long
        Get
            Return _inputValue
        End Get
    End Property

    Public Property InputName() As String
        Get
            Return _inputName
        End Get
        Set(ByVal value As String)
            _inputName = value
            UpdateLabels()
        End Set
    End Property

    Public ReadOnly Property OutputFrequencyHz() As Long
        Get
            Return _outputValue
        End Get
    End Property

    Public Property OutputName() As String
        Get
            Return _outputName
        End Get
        Set(ByVal value As String)
            _outputName = value
            UpdateLabels()
        End Set
    End Property

    ''' <summary>
    ''' Reads the control directly, so it returns what is shown even if no calculation has used it
    ''' yet.
    ''' </summary>
    Public ReadOnly Property RatioDenominator() As Long
        Get
            Return nudDenominator.Value
        End Get
    End Property

    Public ReadOnly Property RatioNumerator() As Long
        Get
            Return nudNumerator.Value
        End Get
    End Property

    ''' <summary>
    ''' The getter checks only the denominator, while the setter shows or hides the ratio boxes,
    ''' frequency boxes and their labels as one group.
    ''' </summary>
    Public Property RatioVisible() As Boolean
        Get
            Return nudDenominator.Visible
        End Get
        Set(ByVal value As Boolean)
            nudDenominator.Visible = value
            nudNumerator.Visible = value
            lblDivide.Visible = value
            lblRatio.Visible = value
            lblX.Visible = value
            lblEq.Visible = value
            lblInputName.Visible = value
            lblAnswerName.Visible = value
            nudFin.Visible = value
            nudFout.Visible = value
        End Set
    End Property

End Class
