Imports PrecisionClock

Namespace FrequencyPlanner

    Public Class Range

        Private ReadOnly _chipType As ChipTypeOption

        Public Sub New(ByVal chipType As ChipTypeOption)
            _chipType = chipType
        End Sub

        Public ReadOnly Property UseNarrowband() As Boolean
            Get
                Throw New NotImplementedException("Range comes with issue 3.")
            End Get
        End Property

        Public Shared Function IsValidInputFrequency(ByVal chipType As ChipTypeOption, ByVal useNarrowband As Boolean, ByVal frequencyHz As Long) As Status
            Throw New NotImplementedException("Range comes with issue 3.")
        End Function

        Public Shared Function IsValidOutputFrequency(ByVal chipType As ChipTypeOption, ByVal useNarrowband As Boolean, ByVal useFsync As Boolean, ByVal frequencyHz As Long) As Status
            Throw New NotImplementedException("Range comes with issue 3.")
        End Function

    End Class

End Namespace
