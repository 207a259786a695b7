Namespace PrecisionClock

    ''' <summary>
    ''' Direct register access to the chip on a board, by address, with no image in between.
    ''' </summary>
    Public Class PrecisionClkLowLevel

        Private _bus As PrecisionClockEVB.ChipBus
        Private _address As Integer

        Public Sub Open(ByVal serialNumber As String)
            _bus = New PrecisionClockEVB.ChipBus(serialNumber)
        End Sub

        Public Sub SetAddress(ByVal address As Integer)
            _address = address
        End Sub

        Public Function Read() As Byte
            Return _bus.Read(_address)
        End Function

        Public Function ReadAndIncrement() As Byte
            Dim value As Byte = _bus.Read(_address)
            _address += 1
            Return value
        End Function

        Public Sub Close()
            _bus = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Register values by address, in the order of a register map file.
    ''' </summary>
    Public Class RegisterMap

        Friend ReadOnly Entries As New List(Of KeyValuePair(Of Integer, Byte))

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Entries.Count
            End Get
        End Property

        Public Function Address(ByVal index As Integer) As Integer
            Return Me.Entries(index).Key
        End Function

        Public Function Register(ByVal index As Integer) As Byte
            Return Me.Entries(index).Value
        End Function

    End Class

    Public Class DUTBase

        ''' <summary>
        ''' Reads a register map text file: one "address, value" a line, each number decimal or hex
        ''' with 0x; text after # is a comment, and blank lines are skipped.
        ''' </summary>
        Public Shared Function GenericReadRegisterMapTextFile(ByVal reader As IO.StreamReader) As RegisterMap
            Dim map As New RegisterMap()
            Using reader
                Do While Not reader.EndOfStream
                    Dim line As String = reader.ReadLine().Split("#"c)(0).Trim()
                    If line = "" Then Continue Do
                    Dim parts As String() = line.Split(","c)
                    If parts.Length <> 2 Then Throw New FormatException("Not an ""address, value"" line: " & line)
                    map.Entries.Add(New KeyValuePair(Of Integer, Byte)(CInt(Number(parts(0))), CByte(Number(parts(1)))))
                Loop
            End Using
            Return map
        End Function

        Private Shared Function Number(ByVal text As String) As Long
            text = text.Trim()
            If text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt64(text.Substring(2), 16)
            Return Long.Parse(text)
        End Function

    End Class

End Namespace
