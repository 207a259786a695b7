Namespace FrequencyPlanner

    Public Class FrequencyPlanSi5316

        Public Function FindSolution(ByVal finHz As Long) As FrequencyPlanValuesSi5316
            Throw New NotImplementedException("The Si5316 bands come with issue 5.")
        End Function

    End Class

End Namespace
