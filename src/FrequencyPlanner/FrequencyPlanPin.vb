Namespace FrequencyPlanner

    Public Class FrequencyPlanPin

        Public Enum FrequencyTypeOption
            Datacom
            Sonet
            SonetToDatacom
        End Enum

        Public Sub New(ByVal flag As Boolean)
        End Sub

        Public Function GetInputFreqs(ByVal frequencyType As FrequencyTypeOption) As ArrayList
            Throw New NotImplementedException("The pin tables come with issue 5.")
        End Function

        Public Function GetEntries(ByVal frequencyType As FrequencyTypeOption, ByVal fin As Long, ByVal useFsync As Boolean) As ArrayList
            Throw New NotImplementedException("The pin tables come with issue 5.")
        End Function

    End Class

End Namespace
