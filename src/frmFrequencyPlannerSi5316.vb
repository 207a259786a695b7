' Lets the user pick or type an input frequency for the Si5316, then finds a frequency plan, its
' loop bandwidths and its lock range, and shows them as text. The options panel collects the
' frequency, and Next runs the analysis and swaps to the results panel, from which Back returns.
' The plan and the bandwidths are kept in fields and exposed as read-only properties. OK is
' disabled when the analysis fails.
Imports PrecisionClockMgr.FrequencyPlanner
Public Class frmFrequencyPlannerSi5316
    Private _answer As FrequencyPlanValuesSi5316
    Private _bwAnswer As LoopBandwidthValues
#Region " Constructors "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " UI Event Handlers "
    Private Sub btnBack2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        'back
        pOptions.Visible = True
        pResults.Visible = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel1.Click, btnCancel2.Click
        'close
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnNext1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext1.Click
        'Do analysis to find best frequency plan.
        lblInstructions.Visible = True
        btnOk.Enabled = True
        Dim fp As FrequencyPlanSi5316 = New FrequencyPlanSi5316()
        Try
            ' nudFin is in MHz, so multiplying by 1,000,000 gives Hz: for example, 19.44 becomes
            ' 19440000 before it is converted to Long.
            _answer = fp.FindSolution(CLng(nudFin.Value * 1000000D))
            ' The bandwidths are derived from the plan just found, so this step must follow
            ' FindSolution.
            _bwAnswer = New LoopBandwidth(PrecisionClock.ChipTypeOption.Si5316).CalculateBandwidths(_answer)
            rtbResults.Text = _answer.ToString() + Glue.CreateLoopBWAnswer(PrecisionClock.ChipTypeOption.Si5316, _bwAnswer)

            'calc lock range
            Dim lr As LockRange = New LockRange(PrecisionClock.ChipTypeOption.Si5316)
            ' The lock range text is appended, so the results read plan, then bandwidth, then lock
            ' range.
            rtbResults.Text &= lr.FindRange(_answer).ToString()
        Catch ex As Exception
            ' An exception from the plan, bandwidth or lock range step replaces all earlier output
            ' with this message. The OK button is disabled, so a failed run can't be accepted.
            rtbResults.Text = "No frequency plan was found for the provided input frequency of " + nudFin.Value.ToString + "." + vbCrLf + vbCrLf + "The valid frequency ranges are about +\-15% around 19.44MHz, 38.88MHz, 77.76MHz, 155.52MHz, 311.04MHz, and 622.08MHz. Try one of the other Any-Rate Precision Clock devices for more frequency plan flexibilty."
            lblInstructions.Visible = False
            btnOk.Enabled = False
        End Try


        'show results
        pOptions.Visible = False
        ' The results panel is shown whether or not a plan was found.
        pResults.Visible = True
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        'ok
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cbxCkin1Range_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxCkin1Range.SelectedIndexChanged
        ' Each index sets the centre frequency, in MHz, of the matching range added in Load. Any
        ' other index leaves nudFin unchanged.
        If cbxCkin1Range.SelectedIndex = 0 Then
            nudFin.Value = 19.44
        ElseIf cbxCkin1Range.SelectedIndex = 1 Then
            nudFin.Value = 38.88
        ElseIf cbxCkin1Range.SelectedIndex = 2 Then
            nudFin.Value = 77.76
        ElseIf cbxCkin1Range.SelectedIndex = 3 Then
            nudFin.Value = 155.52
        ElseIf cbxCkin1Range.SelectedIndex = 4 Then
            nudFin.Value = 311.04
        ElseIf cbxCkin1Range.SelectedIndex = 5 Then
            nudFin.Value = 622.08
        End If
    End Sub

    Private Sub frmFrequencyPlannerSi5316_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pOptions.Visible = True
        pResults.Visible = False

        With cbxCkin1Range.Items
            .Add("19.38 to 22.28 MHz (FRQSEL[1:0] = LL)")
            .Add("38.75 to 44.56 MHz (FRQSEL[1:0] = LM)")
            .Add("77.50 to 89.13 MHz (FRQSEL[1:0] = LH)")
            .Add("155.00 to 178.25 MHz (FRQSEL[1:0] = ML)")
            .Add("310.00 to 356.50 MHz (FRQSEL[1:0] = MM)")
            .Add("620.00 to 710.00 MHz (FRQSEL[1:0] = MH)")
        End With
        ' Selecting index 0 raises SelectedIndexChanged, which already sets 19.44. The next line
        ' sets the same value again.
        cbxCkin1Range.SelectedIndex = 0
        nudFin.Value = 19.44
    End Sub
#End Region

#Region " Public Interface "
    ''' <summary>
    ''' Returns the plan from the last Next. It is Nothing if Next was never pressed.
    ''' </summary>
    Public ReadOnly Property PlanAnswer() As FrequencyPlanValuesSi5316
        Get
            Return _answer
        End Get
    End Property

    Public ReadOnly Property LoopBandwidthAnswer() As LoopBandwidthValues
        Get
            Return _bwAnswer
        End Get
    End Property
#End Region
End Class
