Namespace PrecisionClock

    ''' <summary>
    ''' Direct register access to the chip on a board, by address.
    ''' </summary>
    Public Class PrecisionClkLowLevel

        Public Sub Open(ByVal serialNumber As String)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Sub SetAddress(ByVal address As Integer)
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Sub

        Public Function Read() As Byte
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Function ReadAndIncrement() As Byte
            Throw New NotImplementedException("The chip driver comes with issue 6.")
        End Function

        Public Sub Close()
        End Sub

    End Class

    Public Class RegisterMap

        Public ReadOnly Property Count() As Integer
            Get
                Throw New NotImplementedException("Register maps come with issue 6.")
            End Get
        End Property

        Public Function Address(ByVal index As Integer) As Integer
            Throw New NotImplementedException("Register maps come with issue 6.")
        End Function

        Public Function Register(ByVal index As Integer) As Byte
            Throw New NotImplementedException("Register maps come with issue 6.")
        End Function

    End Class

    Public Class DUTBase

        Public Shared Function GenericReadRegisterMapTextFile(ByVal reader As IO.StreamReader) As RegisterMap
            Throw New NotImplementedException("Register maps come with issue 6.")
        End Function

    End Class

End Namespace
