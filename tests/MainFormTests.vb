''' <summary>
''' Opens each of the four planners from one main form through WithDialog, records each dialog's
''' title and cancels it. It then checks the titles in the order they were opened and that no plan
''' text reached the main form. The chip is switched to LMK04828 after the first two planners, which
''' is why only the pin planner's title names that chip.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub MainFormListsEveryChipAndOpensEachPlanner()
        Dim main As frmMain = ShowMain(ChipTypeOption.Si5338)
        Try
            ' The combo box holds one item for each ChipTypeOption value.
            Assert.Equal([Enum].GetValues(GetType(ChipTypeOption)).Length, main.cbxChipType.Items.Count)
            Dim seen As New List(Of String)
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    seen.Add(dlg.Text)
                    dlg.btnCancel1.PerformClick()
                End Sub)
            WithDialog(Of frmFrequencyPlannerFreeRun2)(AddressOf main.btnPlannerFreeRun.PerformClick,
                Sub(dlg)
                    seen.Add(dlg.Text)
                    dlg.btnCancel1.PerformClick()
                End Sub)
            main.cbxChipType.SelectedItem = ChipTypeOption.LMK04828
            WithDialog(Of frmFrequencyPlannerPin)(AddressOf main.btnPlannerPin.PerformClick,
                Sub(dlg)
                    seen.Add(dlg.Text)
                    dlg.btnCancelConfig.PerformClick()
                End Sub)
            WithDialog(Of frmFrequencyPlannerSi5316)(AddressOf main.btnPlannerSi5316.PerformClick,
                Sub(dlg)
                    seen.Add(dlg.Text)
                    dlg.btnCancel1.PerformClick()
                End Sub)
            Assert.Equal(New String() {
                "DSPLLsim: Frequency Planner for Si5338",
                "DSPLLsim: Free Run Mode Frequency Planner for Si5338",
                "DSPLLsim: Frequency Planner for LMK04828",
                "DSPLLsim: Si5316 Frequency Planner"}, seen.ToArray())
            Assert.Equal("", main.rtbPlan.Text)
        Finally
            main.Close()
        End Try
    End Sub

End Class
