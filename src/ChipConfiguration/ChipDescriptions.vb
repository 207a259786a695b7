Namespace ChipConfiguration

    Public Class settingType

        Public name As String = ""
        Public longName As String = ""
        Public generalDescription As String = ""
        Public optionInformation As New optionInformationType

        Public Function HasgeneralDescription() As Boolean
            Throw New NotImplementedException("The chip descriptions come with issue 6.")
        End Function

        Public Function GetregisterAt(ByVal index As Integer) As registerType
            Throw New NotImplementedException("The chip descriptions come with issue 6.")
        End Function

        Public ReadOnly Property optionInformationCount() As Integer
            Get
                Throw New NotImplementedException("The chip descriptions come with issue 6.")
            End Get
        End Property

    End Class

    Public Class registerType
        Public addr As Integer
    End Class

    Public Class optionInformationType

        Public ReadOnly Property optionCount() As Integer
            Get
                Throw New NotImplementedException("The chip descriptions come with issue 6.")
            End Get
        End Property

        Public Function GetoptionAt(ByVal index As Integer) As optionType
            Throw New NotImplementedException("The chip descriptions come with issue 6.")
        End Function

    End Class

    Public Class optionType
        Public shortDescription As String = ""
    End Class

    Public Class pinDescriptionType

        Public name As String = ""
        Public longName As String = ""
        Public pinNumber As String = ""
        Public generalDescription As String = ""

        Public Function HasgeneralDescription() As Boolean
            Throw New NotImplementedException("The chip descriptions come with issue 6.")
        End Function

        Public ReadOnly Property pinOptionCount() As Integer
            Get
                Throw New NotImplementedException("The chip descriptions come with issue 6.")
            End Get
        End Property

        Public Function GetpinOptionAt(ByVal index As Integer) As pinOptionType
            Throw New NotImplementedException("The chip descriptions come with issue 6.")
        End Function

    End Class

    Public Class pinOptionType

        Public name As String = ""
        Public description As String = ""

        Public Function Hasdescription() As Boolean
            Throw New NotImplementedException("The chip descriptions come with issue 6.")
        End Function

    End Class

End Namespace
