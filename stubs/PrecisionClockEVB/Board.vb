' Stand-in for the evaluation board (EVB) access library: the board is a device, so this simulates
' one board. Its serial number and EVB type come from the environment variables
' PRECISIONCLOCK_EVB_SERIAL and PRECISIONCLOCK_EVB_TYPE (defaults in README.md); any other serial
' number fails as an absent board does. The chip's 256 register bytes start at zero and the CPLD's
' registers hold what is written; both live for the process.

Namespace MCUInterface

    ''' <summary>
    ''' Stands in for the error the board's USB link raises where a board does not answer.
    ''' </summary>
    Public Class CommunicationException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

    End Class

End Namespace

Namespace PrecisionClockEVB

    ''' <summary>
    ''' The one simulated board: its settings and the state of its chip and CPLD.
    ''' </summary>
    Friend Module SimulatedBoard

        Public Const DEFAULT_SERIAL As String = "EVB0001"
        Public Const DEFAULT_TYPE As String = "Si53796"

        Public ReadOnly ChipRegisters(255) As Byte
        Public ReadOnly CpldRegisters(15) As Byte

        Private Function Setting(ByVal name As String, ByVal fallback As String) As String
            Dim value As String = Environment.GetEnvironmentVariable(name)
            Return If(String.IsNullOrEmpty(value), fallback, value)
        End Function

        ''' <summary>
        ''' Throws as an absent board does unless serialNumber is the simulated board's.
        ''' </summary>
        Public Sub Answer(ByVal serialNumber As String)
            If serialNumber <> Setting("PRECISIONCLOCK_EVB_SERIAL", DEFAULT_SERIAL) Then
                Throw New MCUInterface.CommunicationException("No evaluation board answers with serial number '" & serialNumber & "'.")
            End If
        End Sub

        Public Function EVBTypeSetting() As EEPROM.EVBType
            Return CType([Enum].Parse(GetType(EEPROM.EVBType), Setting("PRECISIONCLOCK_EVB_TYPE", DEFAULT_TYPE)), EEPROM.EVBType)
        End Function

    End Module

    ''' <summary>
    ''' Stands in for the board's EEPROM, which names the EVB type.
    ''' </summary>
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

        Private ReadOnly _serialNumber As String

        Public Sub New(ByVal serialNumber As String, ByVal address As Integer)
            _serialNumber = serialNumber
        End Sub

        Public Function ReadEVBVersion() As EVBType
            Answer(_serialNumber)
            Return EVBTypeSetting()
        End Function

    End Class

    ''' <summary>
    ''' Stands in for the board's serial number chip.
    ''' </summary>
    Public Class SerialNumberDevice

        Public Shared Function ReadSerialNumberDevice(ByVal serialNumber As String, ByVal address As Integer) As String
            Answer(serialNumber)
            Return serialNumber
        End Function

    End Class

    ''' <summary>
    ''' Stands in for the board's CPLD, whose registers drive the chip's control pins.
    ''' </summary>
    Public Class CPLD

        Public Sub Open(ByVal serialNumber As String)
            Answer(serialNumber)
        End Sub

        Public Sub SetDigitalBits(ByVal register As Integer, ByVal mask As Byte)
            CpldRegisters(register) = CpldRegisters(register) Or mask
        End Sub

        Public Sub ClearDigitalBits(ByVal register As Integer, ByVal mask As Byte)
            CpldRegisters(register) = CpldRegisters(register) And Not mask
        End Sub

        Public Function ReadRegister(ByVal register As Integer) As Byte
            Return CpldRegisters(register)
        End Function

        Public Sub WriteRegister(ByVal register As Integer, ByVal value As Byte)
            CpldRegisters(register) = value
        End Sub

        Public Sub Close()
        End Sub

    End Class

    ''' <summary>
    ''' Stands in for the board's bus to the clock chip's 256 register bytes.
    ''' </summary>
    Public Class ChipBus

        Public Sub New(ByVal serialNumber As String)
            Answer(serialNumber)
        End Sub

        Public Function Read(ByVal address As Integer) As Byte
            Return ChipRegisters(address)
        End Function

        Public Sub Write(ByVal address As Integer, ByVal value As Byte)
            ChipRegisters(address) = value
        End Sub

    End Class

    ''' <summary>
    ''' Names this assembly, which holds the reset register map resource.
    ''' </summary>
    Public Class Identifier
    End Class

End Namespace
