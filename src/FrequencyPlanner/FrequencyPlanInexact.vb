Namespace FrequencyPlanner

    Public Class FrequencyPlanInexact

        Public Shared CROSS_OVER_FREQ_HZ As Long
        Public Shared MINIMUM_F3_LIMIT_HZ As Long
        Public Shared MAXIMUM_FOUT_ERROR_PPM As Double

        Public Function GetFrequencyPlans(ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListInexact
            Throw New NotImplementedException("The inexact search comes with issue 3.")
        End Function

        Public Function GetUniqueFoscValues(ByVal plans As FrequencyPlanListInexact) As FrequencyPlanListInexact
            Throw New NotImplementedException("The inexact search comes with issue 3.")
        End Function

    End Class

End Namespace
