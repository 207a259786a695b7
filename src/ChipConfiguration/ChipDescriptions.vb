Namespace ChipConfiguration

    ''' <summary>
    ''' Reads the chip descriptions that ship with the program: src/Data/RegisterSettings.csv (the
    ''' register settings, one layout for every register-controlled chip) and src/Data/Pins.csv (the
    ''' control pins). Lines starting with # and the header line are skipped.
    ''' </summary>
    Public Class ChipDescriptions

        ''' <summary>
        ''' The register settings by name.
        ''' </summary>
        Public Shared Function RegisterSettings() As Dictionary(Of String, settingType)
            Dim settings As New Dictionary(Of String, settingType)
            For Each f As String() In Rows("RegisterSettings.csv")
                Dim s As New settingType With {.name = f(0), .longName = f(1), .offset = CLng(f(3)), .generalDescription = f(6)}
                For Each part As String In f(2).Split(" "c)
                    Dim p As String() = part.Split(":"c, "-"c)
                    s.registers.Add(New registerType With {.addr = CInt(p(0)), .highBit = CInt(p(1)), .lowBit = CInt(p(2))})
                Next
                For Each o As String In Options(f(5))
                    s.optionInformation.options.Add(New optionType With {.shortDescription = o})
                Next
                settings.Add(s.name, s)
            Next
            Return settings
        End Function

        ''' <summary>
        ''' The pins the chip type has, by name.
        ''' </summary>
        Public Shared Function Pins(ByVal chipType As ChipTypeOption) As Dictionary(Of String, pinDescriptionType)
            Dim result As New Dictionary(Of String, pinDescriptionType)
            For Each f As String() In Rows("Pins.csv")
                If f(0) <> "*" AndAlso Not f(0).Split(" "c).Contains(chipType.ToString()) Then Continue For
                Dim cpld As String() = f(4).Split(":"c)
                Dim pin As New pinDescriptionType With {.name = f(1), .longName = f(2), .pinNumber = f(3), .generalDescription = f(6),
                                                        .cpldRegister = CInt(cpld(0)), .cpldBit = CInt(cpld(1))}
                For Each o As String In Options(f(5))
                    Dim nd As String() = o.Split("="c)
                    pin.options.Add(New pinOptionType With {.name = nd(0), .description = nd(1)})
                Next
                result.Add(pin.name, pin)
            Next
            Return result
        End Function

        Private Shared Function Options(ByVal field As String) As String()
            Return If(field = "", New String() {}, field.Split(";"c))
        End Function

        Private Shared Iterator Function Rows(ByVal fileName As String) As IEnumerable(Of String())
            Using reader As New IO.StreamReader(GetType(ChipDescriptions).Assembly.GetManifestResourceStream("PrecisionClockMgr." & fileName))
                Do While Not reader.EndOfStream
                    Dim line As String = reader.ReadLine()
                    If line.StartsWith("#") OrElse line.StartsWith("name,") OrElse line.StartsWith("chips,") Then Continue Do
                    Yield line.Split(","c)
                Loop
            End Using
        End Function

    End Class

    ''' <summary>
    ''' A register setting: the register fields that hold it, most significant first.
    ''' </summary>
    Public Class settingType

        Public name As String = ""
        Public longName As String = ""
        Public generalDescription As String = ""
        Public optionInformation As New optionInformationType
        Public registers As New List(Of registerType)

        ''' <summary>
        ''' The value that register code 0 stands for: 1 for dividers, whose registers hold the
        ''' divider minus one, else 0.
        ''' </summary>
        Public offset As Long

        Public Function HasgeneralDescription() As Boolean
            Return Me.generalDescription <> ""
        End Function

        Public Function GetregisterAt(ByVal index As Integer) As registerType
            Return Me.registers(index)
        End Function

        Public ReadOnly Property optionInformationCount() As Integer
            Get
                Return Me.optionInformation.optionCount
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Bits highBit down to lowBit of the register at addr.
    ''' </summary>
    Public Class registerType
        Public addr As Integer
        Public highBit As Integer
        Public lowBit As Integer
    End Class

    Public Class optionInformationType

        Public options As New List(Of optionType)

        Public ReadOnly Property optionCount() As Integer
            Get
                Return Me.options.Count
            End Get
        End Property

        Public Function GetoptionAt(ByVal index As Integer) As optionType
            Return Me.options(index)
        End Function

    End Class

    ''' <summary>
    ''' The name of one register code; the option's index is the code.
    ''' </summary>
    Public Class optionType
        Public shortDescription As String = ""
    End Class

    ''' <summary>
    ''' A control pin: its state is a 2-bit field from bit cpldBit of the board CPLD's register
    ''' cpldRegister, the field's code being the index of the pin's option.
    ''' </summary>
    Public Class pinDescriptionType

        Public name As String = ""
        Public longName As String = ""
        Public pinNumber As String = ""
        Public generalDescription As String = ""
        Public cpldRegister As Integer
        Public cpldBit As Integer
        Public options As New List(Of pinOptionType)

        Public Function HasgeneralDescription() As Boolean
            Return Me.generalDescription <> ""
        End Function

        Public ReadOnly Property pinOptionCount() As Integer
            Get
                Return Me.options.Count
            End Get
        End Property

        Public Function GetpinOptionAt(ByVal index As Integer) As pinOptionType
            Return Me.options(index)
        End Function

    End Class

    ''' <summary>
    ''' One pin state: name is the value SetPin takes ("L", "M", "H", "0", "1").
    ''' </summary>
    Public Class pinOptionType

        Public name As String = ""
        Public description As String = ""

        Public Function Hasdescription() As Boolean
            Return Me.description <> ""
        End Function

    End Class

End Namespace
