' Stand-in for the evaluation board (EVB) access library, a device that is not rebuilt here.
' Issue 6 gives it its simulated board.

Namespace MCUInterface

    Public Class CommunicationException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

    End Class

End Namespace

Namespace PrecisionClockEVB

    Public Class EEPROM

        Public Enum EVBType
            Undefined
            Si5316
            Si531668
            Si53345
            Si5340_41
            Si534164
            Si534566
            Si5347_48
            Si53778
            Si5378_9
            Si53796
        End Enum

        Public Sub New(ByVal serialNumber As String, ByVal address As Integer)
            Throw New NotImplementedException("The board stand-in comes with issue 6.")
        End Sub

        Public Function ReadEVBVersion() As EVBType
            Throw New NotImplementedException("The board stand-in comes with issue 6.")
        End Function

    End Class

    Public Class SerialNumberDevice

        Public Shared Function ReadSerialNumberDevice(ByVal serialNumber As String, ByVal address As Integer) As String
            Throw New NotImplementedException("The board stand-in comes with issue 6.")
        End Function

    End Class

    Public Class CPLD

        Public Sub Open(ByVal serialNumber As String)
            Throw New NotImplementedException("The board stand-in comes with issue 6.")
        End Sub

        Public Sub SetDigitalBits(ByVal register As Integer, ByVal mask As Byte)
            Throw New NotImplementedException("The board stand-in comes with issue 6.")
        End Sub

        Public Sub ClearDigitalBits(ByVal register As Integer, ByVal mask As Byte)
            Throw New NotImplementedException("The board stand-in comes with issue 6.")
        End Sub

        Public Sub Close()
        End Sub

    End Class

    ''' <summary>
    ''' Names this assembly, which holds the reset register map resource.
    ''' </summary>
    Public Class Identifier
    End Class

End Namespace
