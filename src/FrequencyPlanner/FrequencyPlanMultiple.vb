Namespace FrequencyPlanner

    Public Class FrequencyPlanMultiple

        Public N1_MAX_FIND As Integer
        Public N2_MAX_FIND As Integer

        Public Function FindDividers(ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long, ByVal useNarrowband As Boolean, ByVal useFsync As Boolean, ByVal inputRatios As RatioList, ByVal outputRatios As RatioList) As FrequencyPlanListM
            Throw New NotImplementedException("The exact search comes with issue 3.")
        End Function

    End Class

End Namespace
