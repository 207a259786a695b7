Imports PrecisionClock

Namespace FrequencyPlanner

    Public Class LoopBandwidth

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        Public Function CalculateBandwidths(ByVal plan As FrequencyPlanValuesM) As LoopBandwidthValues
            Throw New NotImplementedException("Loop bandwidths come with issue 3.")
        End Function

        Public Function CalculateBandwidths(ByVal plan As FrequencyPlanValuesPin) As LoopBandwidthValues
            Throw New NotImplementedException("Loop bandwidths of pin plans come with issue 5.")
        End Function

        Public Function CalculateBandwidths(ByVal plan As FrequencyPlanValuesSi5316) As LoopBandwidthValues
            Throw New NotImplementedException("Loop bandwidths of Si5316 plans come with issue 5.")
        End Function

    End Class

End Namespace
