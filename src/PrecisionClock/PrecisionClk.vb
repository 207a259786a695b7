Namespace PrecisionClock

    ''' <summary>
    ''' A register-controlled clock chip: an image of its 256 register bytes, read and written by
    ''' the settings of the chip descriptions. While Connected, every register access goes to the
    ''' chip on the board (writes go through, reads come from it); else to the image only.
    ''' </summary>
    Public Class PrecisionClk

        Private ReadOnly _image(255) As Byte
        Private _settings As Dictionary(Of String, ChipConfiguration.settingType)
        Private _serialNumber As String

        Public Property Connected() As Boolean

        ''' <summary>
        ''' Loads the chip's settings and clears the image; every register-controlled chip type
        ''' shares one register layout.
        ''' </summary>
        Public Sub Open(ByVal connect As Boolean, ByVal chipType As ChipTypeOption, ByVal serialNumber As String)
            _settings = ChipConfiguration.ChipDescriptions.RegisterSettings()
            _serialNumber = serialNumber
            Me.Connected = connect
            Array.Clear(_image, 0, _image.Length)
        End Sub

        Public Sub WriteRegister(ByVal address As Integer, ByVal value As Byte)
            _image(address) = value
            If Me.Connected Then
                Dim bus As New PrecisionClockEVB.ChipBus(_serialNumber)
                bus.Write(address, value)
            End If
        End Sub

        Private Function ReadRegister(ByVal address As Integer) As Byte
            If Me.Connected Then
                Dim bus As New PrecisionClockEVB.ChipBus(_serialNumber)
                _image(address) = bus.Read(address)
            End If
            Return _image(address)
        End Function

        ''' <summary>
        ''' Sends the whole image to the chip (nothing to do while not Connected).
        ''' </summary>
        Public Sub WriteAllRegisters()
            For address As Integer = 0 To 255
                Me.WriteRegister(address, _image(address))
            Next
        End Sub

        Public Function GetSettingInformation(ByVal name As String) As ChipConfiguration.settingType
            Return _settings(name)
        End Function

        ''' <summary>
        ''' Writes the register code value into the setting's fields, its low bits into the last
        ''' field; the other bits of each register stay. A value the fields cannot hold writes nothing.
        ''' </summary>
        Public Sub WriteSetting(ByVal settingType As PrecisionClockSettingType, ByVal value As ULong)
            Dim fields As List(Of ChipConfiguration.registerType) = _settings(settingType.ToString()).registers
            If (value >> fields.Sum(Function(f) f.highBit - f.lowBit + 1)) <> 0 Then Throw New ArgumentOutOfRangeException("value", settingType.ToString() & " has no room for the value.")
            For i As Integer = fields.Count - 1 To 0 Step -1
                Dim f As ChipConfiguration.registerType = fields(i)
                Dim width As Integer = f.highBit - f.lowBit + 1
                Dim mask As Integer = ((1 << width) - 1) << f.lowBit
                Dim bits As Integer = CInt(value And CULng((1 << width) - 1)) << f.lowBit
                Me.WriteRegister(f.addr, CByte((Me.ReadRegister(f.addr) And Not mask) Or bits))
                value >>= width
            Next
        End Sub

        ''' <summary>
        ''' The register code of the setting, its fields read most significant first.
        ''' </summary>
        Public Function ReadSetting(ByVal settingType As PrecisionClockSettingType) As ULong
            Dim value As ULong = 0
            For Each f As ChipConfiguration.registerType In _settings(settingType.ToString()).registers
                Dim width As Integer = f.highBit - f.lowBit + 1
                value = (value << width) Or CULng((Me.ReadRegister(f.addr) >> f.lowBit) And ((1 << width) - 1))
            Next
            Return value
        End Function

        ''' <summary>
        ''' Writes a setting by its value rather than its register code: a divider's register takes
        ''' the divider minus one.
        ''' </summary>
        Public Sub WriteSettingDecimalFormat(ByVal settingType As PrecisionClockSettingType, ByVal value As Long)
            Me.WriteSetting(settingType, CULng(value - _settings(settingType.ToString()).offset))
        End Sub

        Private Function ReadSettingDecimalFormat(ByVal settingType As PrecisionClockSettingType) As Long
            Return CLng(Me.ReadSetting(settingType)) + _settings(settingType.ToString()).offset
        End Function

        Public ReadOnly Property IsFsyncEnabled() As Boolean
            Get
                Return Me.ReadSetting(PrecisionClockSettingType.CK_CONFIG_REG) = 1
            End Get
        End Property

        Public ReadOnly Property IsNarrowband() As Boolean
            Get
                Return Me.ReadSetting(PrecisionClockSettingType.NARROWBAND_EN) = 1
            End Get
        End Property

        ''' <summary>
        ''' Writes the plan's dividers and modes. With frame sync, N33 and N34 of the plan are the
        ''' CLKIN3RATE and CLKIN4RATE bits.
        ''' </summary>
        Public Sub SetFrequencies(ByVal plan As FrequencyPlanValuesM)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N1_HS, plan.N1_HS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.NC1_LS, plan.NC1_LS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.NC2_LS, plan.NC2_LS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.NC3_LS, plan.NC3_LS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.NC4_LS, plan.NC4_LS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.NC5_LS, plan.NC5_LS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N2_HS, plan.N2_HS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N2_LS, plan.N2_LS)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N31, plan.N31)
            Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N32, plan.N32)
            If plan.useFSYNC Then
                Me.WriteSettingDecimalFormat(PrecisionClockSettingType.CLKIN3RATE, plan.N33)
                Me.WriteSettingDecimalFormat(PrecisionClockSettingType.CLKIN4RATE, plan.N34)
            Else
                Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N33, plan.N33)
                Me.WriteSettingDecimalFormat(PrecisionClockSettingType.N34, plan.N34)
            End If
            Me.WriteSetting(PrecisionClockSettingType.CK_CONFIG_REG, If(plan.useFSYNC, 1UL, 0UL))
            Me.WriteSetting(PrecisionClockSettingType.NARROWBAND_EN, If(plan.useNarrowband, 1UL, 0UL))
            Me.WriteSetting(PrecisionClockSettingType.FREE_RUN_EN, If(plan.useFreeRun, 1UL, 0UL))
        End Sub

        ''' <summary>
        ''' The plan the chip's dividers give with CKIN1 at finHz: f3 = CKIN1 / N31, fosc = f3 x N2,
        ''' CKOUTn = fosc / (N1_HS x NCn_LS), CKINn = f3 x N3n; with frame sync FS_OUT =
        ''' CKOUT2 / NC5_LS takes CKOUT5 and CKIN3/4 = FS_OUT x 2^CLKINnRATE; in free run the XA-XB
        ''' clock is CKIN2. readModes False takes frame sync, narrowband and free run as off;
        ''' reduceRatios False leaves the ratios unreduced. Clocks round to the nearest Hz.
        ''' </summary>
        Public Function GetFrequencies(ByVal finHz As Long, ByVal readModes As Boolean, ByVal reduceRatios As Boolean) As FrequencyPlanValuesM
            Dim p As New FrequencyPlanValuesM
            p.useFSYNC = readModes AndAlso Me.IsFsyncEnabled
            p.useNarrowband = readModes AndAlso Me.IsNarrowband
            p.useFreeRun = readModes AndAlso Me.ReadSetting(PrecisionClockSettingType.FREE_RUN_EN) = 1
            p.N1_HS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N1_HS)
            p.NC1_LS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.NC1_LS)
            p.NC2_LS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.NC2_LS)
            p.NC3_LS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.NC3_LS)
            p.NC4_LS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.NC4_LS)
            p.NC5_LS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.NC5_LS)
            p.N2_HS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N2_HS)
            p.N2_LS = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N2_LS)
            p.N31 = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N31)
            p.N32 = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N32)
            p.N1 = p.N1_HS * p.NC1_LS
            p.N2 = p.N2_HS * p.N2_LS

            p.fin1 = finHz
            p.f3 = Scale(finHz, 1, p.N31)
            p.fosc = Scale(finHz, p.N2, p.N31)
            p.fin2 = Scale(finHz, p.N32, p.N31)
            p.fout1 = Scale(finHz, p.N2, p.N31 * p.N1_HS * p.NC1_LS)
            p.fout2 = Scale(finHz, p.N2, p.N31 * p.N1_HS * p.NC2_LS)
            p.fout3 = Scale(finHz, p.N2, p.N31 * p.N1_HS * p.NC3_LS)
            p.fout4 = Scale(finHz, p.N2, p.N31 * p.N1_HS * p.NC4_LS)
            p.fout5 = Scale(finHz, p.N2, p.N31 * p.N1_HS * p.NC5_LS)
            p.numerator = p.N2
            p.denominator = p.N1 * p.N31
            p.inputRatios.SetRatio(2, New Ratio(p.N32, p.N31))
            p.outputRatios.SetRatio(2, New Ratio(p.NC1_LS, p.NC2_LS))
            p.outputRatios.SetRatio(3, New Ratio(p.NC1_LS, p.NC3_LS))
            p.outputRatios.SetRatio(4, New Ratio(p.NC1_LS, p.NC4_LS))
            p.outputRatios.SetRatio(5, New Ratio(p.NC1_LS, p.NC5_LS))

            If p.useFSYNC Then
                p.N33 = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.CLKIN3RATE)
                p.N34 = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.CLKIN4RATE)
                p.fout5 = Scale(finHz, p.N2, p.N31 * p.N1_HS * p.NC2_LS * p.NC5_LS)
                p.fin3 = p.fout5 << CInt(p.N33)
                p.fin4 = p.fout5 << CInt(p.N34)
                p.outputRatios.SetRatio(5, New Ratio(1, p.NC5_LS))
                p.inputRatios.SetRatio(3, New Ratio(p.fin3, p.fin1))
                p.inputRatios.SetRatio(4, New Ratio(p.fin4, p.fin1))
            Else
                p.N33 = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N33)
                p.N34 = Me.ReadSettingDecimalFormat(PrecisionClockSettingType.N34)
                p.fin3 = Scale(finHz, p.N33, p.N31)
                p.fin4 = Scale(finHz, p.N34, p.N31)
                p.inputRatios.SetRatio(3, New Ratio(p.N33, p.N31))
                p.inputRatios.SetRatio(4, New Ratio(p.N34, p.N31))
            End If
            If p.useFreeRun Then p.xaxbFreq = p.fin2

            If reduceRatios Then
                Dim ratio As New Ratio(p.numerator, p.denominator)
                ratio.Reduce()
                p.numerator = ratio.Numerator
                p.denominator = ratio.Denominator
                p.inputRatios.ReduceAll()
                p.outputRatios.ReduceAll()
            End If
            Return p
        End Function

        ''' <summary>
        ''' hz x multiplier / divisor, to the nearest whole number.
        ''' </summary>
        Private Shared Function Scale(ByVal hz As Long, ByVal multiplier As Long, ByVal divisor As Long) As Long
            Return CLng(Math.Round(CDec(hz) * multiplier / divisor))
        End Function

    End Class

End Namespace
