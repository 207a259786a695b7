Imports FrequencyPlanner

Namespace PrecisionClock

    ''' <summary>
    ''' A pin-controlled clock chip.
    ''' </summary>
    Public Class PrecisionClkPin

        Public Property Connected() As Boolean

        Public Sub Open(ByVal connect As Boolean, ByVal chipType As ChipTypeOption, ByVal serialNumber As String)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub SetPin(ByVal name As String, ByVal value As String)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Function GetPinAsString(ByVal name As String) As String
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Function GetPinDescription(ByVal name As String) As ChipConfiguration.pinDescriptionType
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Sub WriteAllPins()
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub WriteRegister(ByVal address As Integer, ByVal value As Byte)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub SetBWSEL(ByVal value As Byte)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub SetFrequencies(ByVal plan As FrequencyPlanValuesPin)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub SetFrequencies(ByVal plan As FrequencyPlanValuesSi5316)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Function GetFrequencies() As FrequencyPlanValuesPin
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Function GetFrequenciesSi5316() As FrequencyPlanValuesSi5316
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public ReadOnly Property IsFsyncEnabled() As Boolean
            Get
                Throw New NotImplementedException("The chip driver comes with issue 6.")
            End Get
        End Property

        Public ReadOnly Property IsNarrowband() As Boolean
            Get
                Throw New NotImplementedException("The chip driver comes with issue 6.")
            End Get
        End Property

    End Class

End Namespace
