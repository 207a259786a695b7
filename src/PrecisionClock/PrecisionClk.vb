Imports FrequencyPlanner

Namespace PrecisionClock

    ''' <summary>
    ''' A register-controlled clock chip.
    ''' </summary>
    Public Class PrecisionClk

        Public Property Connected() As Boolean

        Public Sub Open(ByVal connect As Boolean, ByVal chipType As ChipTypeOption, ByVal serialNumber As String)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub WriteSetting(ByVal settingType As PrecisionClockSettingType, ByVal value As ULong)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Function ReadSetting(ByVal settingType As PrecisionClockSettingType) As ULong
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Sub WriteSettingDecimalFormat(ByVal settingType As PrecisionClockSettingType, ByVal value As Long)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub WriteRegister(ByVal address As Integer, ByVal value As Byte)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub WriteAllRegisters()
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Function GetSettingInformation(ByVal name As String) As ChipConfiguration.settingType
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Function GetFrequencies(ByVal finHz As Long, ByVal flag1 As Boolean, ByVal flag2 As Boolean) As FrequencyPlanValuesM
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Sub SetFrequencies(ByVal plan As FrequencyPlanValuesM)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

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
