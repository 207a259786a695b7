Imports PrecisionClock

Namespace FrequencyPlanner

    Public Class LockRange

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        Public Function FindRange(ByVal inputCount As Integer, ByVal outputCount As Integer, ByVal plan As FrequencyPlanValuesM) As String
            Throw New NotImplementedException("Lock ranges come with issue 3.")
        End Function

        Public Function FindRange(ByVal plan As FrequencyPlanValuesPin) As String
            Throw New NotImplementedException("Lock ranges of pin plans come with issue 5.")
        End Function

        Public Function FindRange(ByVal plan As FrequencyPlanValuesSi5316) As String
            Throw New NotImplementedException("Lock ranges of Si5316 plans come with issue 5.")
        End Function

    End Class

End Namespace
