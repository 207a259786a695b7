Imports PrecisionClock

Namespace FrequencyPlanner

    Public Class Div34

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        Public Function FindDividers(ByVal plan As FrequencyPlanValuesPin, ByVal flag As Boolean) As Div34Values
            Throw New NotImplementedException("DIV34 comes with issue 5.")
        End Function

    End Class

End Namespace
