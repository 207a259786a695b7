Namespace FrequencyPlanner

    ''' <summary>
    ''' The CKOUT3 and CKOUT4 frequencies that DIV34 gives: the plan's CKOUT divided by each of the
    ''' divider values the DIV34 setting selects.
    ''' </summary>
    Public Class Div34

        Public Shared ReadOnly DIVIDERS() As Long = {1, 2, 4, 5, 8, 10, 16, 20}

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        ''' <summary>
        ''' The frequencies (Hz) in the order of DIVIDERS. Every caller passes False for flag, which
        ''' does not change the result.
        ''' </summary>
        Public Function FindDividers(ByVal plan As FrequencyPlanValuesPin, ByVal flag As Boolean) As Div34Values
            Dim values As New Div34Values()
            For Each divider As Long In DIVIDERS
                values.Add(plan.fout \ divider)
            Next
            Return values
        End Function

    End Class

End Namespace
