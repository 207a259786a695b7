Namespace PrecisionClock

    ''' <summary>
    ''' A pin-controlled clock chip. Its pins are driven by the board's CPLD: each pin is a 2-bit
    ''' field of a CPLD register (src/Data/Pins.csv), the field's code being the index of the pin's
    ''' state (L = 0, M = 1, H = 2; or 0 and 1). The driver holds an image of the CPLD registers;
    ''' while Connected every access goes to the board's CPLD (writes go through, reads come from
    ''' it), else to the image only.
    ''' </summary>
    Public Class PrecisionClkPin

        Private Const CPLD_PIN_REGISTERS As Integer = 7

        Private ReadOnly _image(CPLD_PIN_REGISTERS) As Byte
        Private _pins As Dictionary(Of String, ChipConfiguration.pinDescriptionType)
        Private _chipType As ChipTypeOption
        Private _serialNumber As String

        ''' <summary>
        ''' The CKIN of the Si5316 plan last set: the pins give only its band.
        ''' </summary>
        Private _si5316Ckin As Long

        Public Property Connected() As Boolean

        Public Sub Open(ByVal connect As Boolean, ByVal chipType As ChipTypeOption, ByVal serialNumber As String)
            _pins = ChipConfiguration.ChipDescriptions.Pins(chipType)
            _chipType = chipType
            _serialNumber = serialNumber
            Me.Connected = connect
            Array.Clear(_image, 0, _image.Length)
        End Sub

        ''' <summary>
        ''' Writes a CPLD register (1 to 7).
        ''' </summary>
        Public Sub WriteRegister(ByVal address As Integer, ByVal value As Byte)
            _image(address) = value
            If Me.Connected Then
                Dim cpld As New PrecisionClockEVB.CPLD()
                cpld.Open(_serialNumber)
                cpld.WriteRegister(address, value)
                cpld.Close()
            End If
        End Sub

        Private Function ReadRegister(ByVal address As Integer) As Byte
            If Me.Connected Then
                Dim cpld As New PrecisionClockEVB.CPLD()
                cpld.Open(_serialNumber)
                _image(address) = cpld.ReadRegister(address)
                cpld.Close()
            End If
            Return _image(address)
        End Function

        ''' <summary>
        ''' Sends the image of the pin registers to the CPLD (nothing to do while not Connected).
        ''' </summary>
        Public Sub WriteAllPins()
            For address As Integer = 1 To CPLD_PIN_REGISTERS
                Me.WriteRegister(address, _image(address))
            Next
        End Sub

        Public Function GetPinDescription(ByVal name As String) As ChipConfiguration.pinDescriptionType
            If Not _pins.ContainsKey(name) Then Throw New ArgumentException(_chipType.ToString() & " has no pin " & name & ".")
            Return _pins(name)
        End Function

        ''' <summary>
        ''' Drives the pin to value, one of its states ("L", "M", "H", "0", "1").
        ''' </summary>
        Public Sub SetPin(ByVal name As String, ByVal value As String)
            Dim pin As ChipConfiguration.pinDescriptionType = Me.GetPinDescription(name)
            Dim code As Integer = pin.options.FindIndex(Function(o) o.name = value)
            If code < 0 Then Throw New ArgumentException(name & " cannot be " & value & ".")
            Dim mask As Integer = 3 << pin.cpldBit
            Me.WriteRegister(pin.cpldRegister, CByte((Me.ReadRegister(pin.cpldRegister) And Not mask) Or (code << pin.cpldBit)))
        End Sub

        Public Function GetPinAsString(ByVal name As String) As String
            Dim pin As ChipConfiguration.pinDescriptionType = Me.GetPinDescription(name)
            Dim code As Integer = (Me.ReadRegister(pin.cpldRegister) >> pin.cpldBit) And 3
            If code >= pin.options.Count Then Throw New InvalidOperationException("The CPLD holds no state of " & name & " (code " & code & ").")
            Return pin.options(code).name
        End Function

        ''' <summary>
        ''' Sets the BWSEL1 and BWSEL0 pins to k = 3 x BWSEL1 + BWSEL0.
        ''' </summary>
        Public Sub SetBWSEL(ByVal value As Byte)
            Dim pins As String = LoopBandwidth.BwselPins(value)
            Me.SetPin("BWSEL1", pins.Substring(0, 1))
            Me.SetPin("BWSEL0", pins.Substring(1, 1))
        End Sub

        ''' <summary>
        ''' Sets the FRQSEL pins (the plan's FRQSEL names the highest first), FRQTBL and, where the
        ''' chip has it, the frame-sync pin CK_CONF.
        ''' </summary>
        Public Sub SetFrequencies(ByVal plan As FrequencyPlanValuesPin)
            For i As Integer = 0 To plan.FRQSEL.Length - 1
                Me.SetPin("FRQSEL" & (plan.FRQSEL.Length - 1 - i).ToString(), plan.FRQSEL.Substring(i, 1))
            Next
            Me.SetPin("FRQTBL", plan.FRQTBL)
            If _pins.ContainsKey("CK_CONF") Then Me.SetPin("CK_CONF", If(plan.useFSYNC, "1", "0"))
        End Sub

        ''' <summary>
        ''' The table entry the FRQSEL, FRQTBL and CK_CONF pins select.
        ''' </summary>
        Public Function GetFrequencies() As FrequencyPlanValuesPin
            Dim frqsel As String = Me.FrqselPins()
            Dim frqtbl As String = Me.GetPinAsString("FRQTBL")
            Dim plan As FrequencyPlanValuesPin = New FrequencyPlanPin(Me.UsesNarrowbandTable).GetEntry(frqsel, frqtbl, Me.IsFsyncEnabled)
            If plan Is Nothing Then Throw New InvalidOperationException("No " & _chipType.ToString() & " setting has FRQSEL = " & frqsel & " and FRQTBL = " & frqtbl & ".")
            Return plan
        End Function

        ''' <summary>
        ''' Sets FRQSEL1 and FRQSEL0 to the Si5316 plan's band and remembers its CKIN.
        ''' </summary>
        Public Sub SetFrequencies(ByVal plan As FrequencyPlanValuesSi5316)
            Me.SetPin("FRQSEL1", plan.FRQSEL.Substring(0, 1))
            Me.SetPin("FRQSEL0", plan.FRQSEL.Substring(1, 1))
            _si5316Ckin = plan.fin
        End Sub

        ''' <summary>
        ''' The Si5316 plan of the band the FRQSEL pins select, for the CKIN last set where it lies
        ''' in that band, else for the band's centre.
        ''' </summary>
        Public Function GetFrequenciesSi5316() As FrequencyPlanValuesSi5316
            Dim frqsel As String = Me.FrqselPins()
            Dim band As Integer = Array.IndexOf(FrequencyPlanSi5316.BAND_FRQSEL, frqsel)
            If band < 0 Then Throw New InvalidOperationException("FRQSEL = " & frqsel & " selects no Si5316 band.")
            Dim inBand As Boolean = _si5316Ckin >= FrequencyPlanSi5316.BAND_MIN_HZ(band) AndAlso _si5316Ckin <= FrequencyPlanSi5316.BAND_MAX_HZ(band)
            Return New FrequencyPlanSi5316().FindSolution(If(inBand, _si5316Ckin, FrequencyPlanSi5316.NominalInputHz(frqsel)))
        End Function

        ''' <summary>
        ''' The FRQSEL pins the chip has, the highest first, as "LMHL".
        ''' </summary>
        Private Function FrqselPins() As String
            Dim frqsel As String = ""
            For i As Integer = 3 To 0 Step -1
                If _pins.ContainsKey("FRQSEL" & i.ToString()) Then frqsel &= Me.GetPinAsString("FRQSEL" & i.ToString())
            Next
            Return frqsel
        End Function

        Public ReadOnly Property IsFsyncEnabled() As Boolean
            Get
                Return _pins.ContainsKey("CK_CONF") AndAlso Me.GetPinAsString("CK_CONF") = "1"
            End Get
        End Property

        ''' <summary>
        ''' The Si5316's loop and the settings of the narrowband frequency table are narrowband.
        ''' </summary>
        Public ReadOnly Property IsNarrowband() As Boolean
            Get
                Return _chipType = ChipTypeOption.Si5316 OrElse Me.UsesNarrowbandTable
            End Get
        End Property

        Private ReadOnly Property UsesNarrowbandTable() As Boolean
            Get
                Return _chipType = ChipTypeOption.CDCM6208 OrElse _chipType = ChipTypeOption.LMK04828
            End Get
        End Property

    End Class

End Namespace
