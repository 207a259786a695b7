Imports PrecisionClock

''' <summary>
''' The main window: choose a chip type, open one of the four planners for it, and see the plan
''' that the planner returns.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For Each chip As ChipTypeOption In [Enum].GetValues(GetType(ChipTypeOption))
            cbxChipType.Items.Add(chip)
        Next
        cbxChipType.SelectedItem = ChipTypeOption.Si5338
    End Sub

    Private ReadOnly Property ChipType() As ChipTypeOption
        Get
            Return CType(cbxChipType.SelectedItem, ChipTypeOption)
        End Get
    End Property

    Private Sub btnPlanner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlanner.Click
        Using dlg As New frmFrequencyPlannerInexact2()
            dlg.ChipType = Me.ChipType
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = Glue.WriteFreqPlanAnswer(dlg.PlanAnswer, dlg.PlanAnswer.outputRatios, dlg.CountInput, dlg.CountOutput, dlg.UseFsync, Me.ChipType) &
                               dlg.PartNumber & vbCrLf & vbCrLf &
                               Glue.CreateLoopBWAnswer(Me.ChipType, dlg.PlanAnswerBW) &
                               dlg.InexactModeDetailsString
            End If
        End Using
    End Sub

    Private Sub btnPlannerFreeRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlannerFreeRun.Click
        Using dlg As New frmFrequencyPlannerFreeRun2()
            dlg.ChipType = Me.ChipType
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = Glue.WriteFreqPlanAnswer(dlg.PlanAnswer, dlg.PlanAnswer.outputRatios, dlg.CountInput, dlg.CountOutput, False, Me.ChipType) &
                               dlg.PartNumber & vbCrLf & vbCrLf &
                               Glue.CreateLoopBWAnswer(Me.ChipType, dlg.PlanAnswerBW) &
                               dlg.FreeRunAnswerDetailsString
            End If
        End Using
    End Sub

    Private Sub btnPlannerPin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlannerPin.Click
        Using dlg As New frmFrequencyPlannerPin()
            dlg.ChipType = Me.ChipType
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = Glue.WriteFreqPlanAnswer(dlg.PlanAnswer, dlg.UseFsync, Me.ChipType) &
                               Glue.CreateLoopBWAnswer(Me.ChipType, dlg.PlanAnswerBW)
                If dlg.PlanDiv34 IsNot Nothing Then
                    rtbPlan.Text &= Glue.CreateDIV34Answer(dlg.PlanDiv34)
                End If
            End If
        End Using
    End Sub

    Private Sub btnPlannerSi5316_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlannerSi5316.Click
        Using dlg As New frmFrequencyPlannerSi5316()
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                rtbPlan.Text = "Frequency Plan" & vbCrLf & vbCrLf & dlg.PlanAnswer.ToString() &
                               Glue.CreateLoopBWAnswer(ChipTypeOption.Si5316, dlg.LoopBandwidthAnswer)
            End If
        End Using
    End Sub

End Class
