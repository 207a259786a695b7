Namespace FrequencyPlanner

    Public Class FrequencyPlanFreeRun

        Public Shared MAXIMUM_FOUT_ERROR_PPM As Double
        Public Shared MINIMUM_F3_LIMIT_HZ As Long

        Public Enum XAXBFreqBandType
            FREQ_BAND0
            FREQ_BAND1
            FREQ_BAND2
            FREQ_BAND3
        End Enum

        Public Function GetFrequencyPlans(ByVal xaxbHz As Long, ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListFreeRun
            Throw New NotImplementedException("The free-run search comes with issue 4.")
        End Function

        Public Function GetFrequencyPlansXAXBRange(ByVal band As XAXBFreqBandType, ByVal fin As Long, ByVal numerator As Long, ByVal denominator As Long) As FrequencyPlanListFreeRun
            Throw New NotImplementedException("The free-run search comes with issue 4.")
        End Function

    End Class

End Namespace
