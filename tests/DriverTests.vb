Imports System.IO
Imports System.Text

''' <summary>
''' The chip driver's rules: register bit fields, a plan's round trip through the registers, the
''' pin encoding and tables, the register map file, and Glue's branches and error paths. The board
''' stand-in answers to the default serial number.
''' </summary>
Public Class DriverTests

    ''' <summary>
    ''' Equals the simulated board's default serial; no test sets the serial variable, so this is
    ''' the serial the board answers to.
    ''' </summary>
    Friend Const SERIAL As String = "EVB0001"

    ''' <summary>
    ''' A new low-level driver is opened on each call. The address is selected first, then the byte
    ''' at it is read from the board.
    ''' </summary>
    Friend Shared Function BoardByte(ByVal address As Integer) As Byte
        Dim low As New PrecisionClkLowLevel()
        low.Open(SERIAL)
        low.SetAddress(address)
        Return low.Read()
    End Function

    <Fact>
    Public Sub SettingsSpanRegistersMostSignificantFirstAndKeepOtherBits()
        Dim dut As New PrecisionClk()
        dut.Open(True, ChipTypeOption.Si5338, SERIAL)
        ' 0xABCDE spans registers 31 to 33 most significant first: 0x0A, 0xBC, 0xDE.
        dut.WriteSetting(PrecisionClockSettingType.NC1_LS, &HABCDEUL)
        Assert.Equal(New Byte() {&HA, &HBC, &HDE}, {BoardByte(31), BoardByte(32), BoardByte(33)})
        Assert.Equal(&HABCDEUL, dut.ReadSetting(PrecisionClockSettingType.NC1_LS))

        ' Register 0 is cleared first, so the 0x41 checked below comes only from the two one-bit
        ' settings, 0x40 | 0x01.
        dut.WriteRegister(0, 0)
        dut.WriteSetting(PrecisionClockSettingType.CK_CONFIG_REG, 1)
        dut.WriteSetting(PrecisionClockSettingType.FREE_RUN_EN, 1)
        Assert.Equal(&H41, BoardByte(0))
        Assert.True(dut.IsFsyncEnabled)
        Assert.False(dut.IsNarrowband)

        ' A divider's register holds the divider minus one.
        dut.WriteSettingDecimalFormat(PrecisionClockSettingType.N1_HS, 5)
        ' WriteSettingDecimalFormat stores the divider minus one, so 5 reads back as 4 from the
        ' raw setting.
        Assert.Equal(4UL, dut.ReadSetting(PrecisionClockSettingType.N1_HS))
        ' The raw value 16 does not fit the N1_HS field and is rejected, not truncated.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() dut.WriteSetting(PrecisionClockSettingType.N1_HS, 16))

        ' Offline, the board keeps what it had.
        dut.Connected = False
        ' With Connected off, the write goes only to the driver's own copy. Register 33 on the
        ' board keeps 0xDE from the first write, while the driver reads back 7.
        dut.WriteSetting(PrecisionClockSettingType.NC1_LS, 7)
        Assert.Equal(&HDE, BoardByte(33))
        Assert.Equal(7UL, dut.ReadSetting(PrecisionClockSettingType.NC1_LS))
    End Sub

    ''' <summary>
    ''' 19.44 MHz in, f3 = CKIN1, fosc = 19.44 MHz x 256 = 4.97664 GHz, CKOUT1 = fosc / 32.
    ''' </summary>
    Friend Shared Function HandPlan(ByVal fsync As Boolean) As FrequencyPlanValuesM
        ' N2 = N2_HS × N2_LS = 8 × 32 = 256 and N1 = N1_HS × NC1_LS = 8 × 4 = 32. With frame sync,
        ' N33 = 3 and N34 = 0 act as powers of two, and NC5_LS = 9720 divides CKOUT2 down to 8
        ' kHz.
        Return New FrequencyPlanValuesM With {.fin1 = 19440000, .N31 = 1, .N32 = 2, .N33 = If(fsync, 3, 4), .N34 = If(fsync, 0, 1),
            .N2_HS = 8, .N2_LS = 32, .N1_HS = 8, .NC1_LS = 4, .NC2_LS = 8, .NC3_LS = 4, .NC4_LS = 2, .NC5_LS = If(fsync, 9720, 4),
            .useFSYNC = fsync, .useNarrowband = False}
    End Function

    <Fact>
    Public Sub PlanRoundTripsThroughTheRegistersByTheModel()
        Dim dut As New PrecisionClk()
        ' The chip is opened offline with an empty serial, so the plan goes only into the driver's
        ' register copy and no board is asked.
        dut.Open(False, ChipTypeOption.Si5378, "")
        dut.SetFrequencies(HandPlan(False))
        Dim p As FrequencyPlanValuesM = dut.GetFrequencies(19440000, True, True)
        ' Each output is fosc / (N1_HS × NCn_LS): 4.97664 GHz / 8 / (4, 8, 4, 2, 4) gives 155.52,
        ' 77.76, 155.52, 311.04 and 155.52 MHz. Each input is f3 × N3n: 19.44 MHz × (2, 4, 1).
        Assert.Equal({4976640000L, 19440000L, 155520000L, 77760000L, 155520000L, 311040000L, 155520000L, 38880000L, 77760000L, 19440000L},
                     {p.fosc, p.f3, p.fout1, p.fout2, p.fout3, p.fout4, p.fout5, p.fin2, p.fin3, p.fin4})
        Assert.Equal({"8 / 1", "1 / 2", "2 / 1", "4 / 1", "2 / 1"},
                     {New Ratio(p.numerator, p.denominator).ToString(), p.outputRatios.GetRatio(2).ToString(), p.outputRatios.GetRatio(4).ToString(),
                      p.inputRatios.GetRatio(3).ToString(), p.inputRatios.GetRatio(2).ToString()})
        Assert.Equal({32L, 256L, 32L}, {p.N1, p.N2, p.N2_LS})
        Assert.False(p.useFSYNC)

        ' Frame sync: FS_OUT = CKOUT2 / NC5_LS = 8 kHz, CKIN3 = FS_OUT x 2^3, CKIN4 = FS_OUT.
        dut.SetFrequencies(HandPlan(True))
        p = dut.GetFrequencies(19440000, True, False)
        Assert.True(p.useFSYNC)
        ' 77.76 MHz / 9720 = 8000 Hz for FS_OUT; CKIN3 = 8000 × 2^3 = 64000 Hz; CKIN4 = 8000 × 2^0
        ' = 8000 Hz.
        Assert.Equal({8000L, 64000L, 8000L, 3L, 0L}, {p.fout5, p.fin3, p.fin4, p.N33, p.N34})
        Assert.Equal("1 / 9720", p.outputRatios.GetRatio(5).ToString())
        Assert.Equal("256 / 32", New Ratio(p.numerator, p.denominator).ToString())
        ' With the second flag False, useFSYNC comes back False even though frame sync is on in
        ' the registers.
        Assert.False(dut.GetFrequencies(19440000, False, True).useFSYNC)

        ' Free run: the XA-XB clock is CKIN2.
        Dim freeRun As FrequencyPlanValuesM = HandPlan(False)
        freeRun.useFreeRun = True
        dut.SetFrequencies(freeRun)
        ' In free run, the XA-XB clock reads as CKIN2: 19.44 MHz × N32 2 = 38.88 MHz.
        Assert.Equal(38880000L, dut.GetFrequencies(19440000, True, True).xaxbFreq)
    End Sub

    <Fact>
    Public Sub RegisterMapFilesAreAddressValueLinesWithComments()
        ' Comment lines, blank lines and trailing "#" comments are skipped. Addresses and values
        ' may be hex or decimal, so "0x19,64" gives address 25 and value 64.
        Dim text As String = "# a map" & vbLf & vbLf & "2, 0x40  # BWSEL_REG = 4" & vbLf & "0x19,64" & vbLf
        Dim map As RegisterMap = DUTBase.GenericReadRegisterMapTextFile(New StreamReader(New MemoryStream(Encoding.ASCII.GetBytes(text))))
        Assert.Equal(2, map.Count)
        Assert.Equal({2, 25}, {map.Address(0), map.Address(1)})
        Assert.Equal(New Byte() {&H40, 64}, {map.Register(0), map.Register(1)})
        ' A line without a comma between address and value throws FormatException, not a skipped
        ' line.
        Assert.Throws(Of FormatException)(Function() DUTBase.GenericReadRegisterMapTextFile(New StreamReader(New MemoryStream(Encoding.ASCII.GetBytes("2 0x40")))))

        ' The board's reset map holds the descriptions' defaults.
        Dim glue As New Glue()
        glue.SetChipType(ChipTypeOption.Si5338)
        ' Offline with the reset map, so every value checked comes from the map loaded into the
        ' driver, not from the board.
        glue.Open(False, True)
        Assert.Equal(4, glue.ReadSetting(PrecisionClockSettingType.BWSEL_REG, True))
        ' The map's N1_HS register holds 4, so the frequency plan reports the divider as 5.
        Assert.Equal(5L, glue.dut.GetFrequencies(19440000, True, True).N1_HS)
        Assert.Equal(1, glue.ReadSetting(PrecisionClockSettingType.CKOUT2_EN, True))
    End Sub

End Class

Public Class PinDriverTests

    Private Shared Function CpldByte(ByVal register As Integer) As Byte
        Return New PrecisionClockEVB.CPLD().ReadRegister(register)
    End Function

    <Fact>
    Public Sub PinsAreTwoBitCpldFieldsAndSelectTheirTableSetting()
        Dim pins As New PrecisionClkPin()
        pins.Open(True, ChipTypeOption.Si5368, DriverTests.SERIAL)
        pins.WriteRegister(5, 0)
        ' The pins are two-bit CPLD fields: FRQSEL3 = H sets bits 7 and 6 to 10, and FRQSEL0 = M
        ' sets bits 1 and 0 to 01, giving 0x81 since register 5 was zeroed first.
        pins.SetPin("FRQSEL3", "H")
        pins.SetPin("FRQSEL0", "M")
        Assert.Equal(&H81, CpldByte(5))
        Assert.Equal("H", pins.GetPinAsString("FRQSEL3"))
        ' BWSEL 5 comes out as "MH", which is 1 × 3 + 2 with M as 1 and H as 2, as in the fields
        ' above.
        pins.SetBWSEL(5)
        Assert.Equal("MH", pins.GetPinAsString("BWSEL1") & pins.GetPinAsString("BWSEL0"))
        Assert.Throws(Of ArgumentException)(Sub() pins.SetPin("FRQSEL3", "X"))

        ' Every setting of the wideband table comes back from its pins.
        Dim table As New FrequencyPlanPin(False)
        ' Every type, input frequency and entry of the wideband table is written to the pins.
        ' Reading the pins back must find the same setting number each time.
        For Each type As FrequencyPlanPin.FrequencyTypeOption In [Enum].GetValues(GetType(FrequencyPlanPin.FrequencyTypeOption))
            For Each fin As Long In table.GetInputFreqs(type)
                For Each entry As FrequencyPlanValuesPin In table.GetEntries(type, fin, False)
                    pins.SetFrequencies(entry)
                    Assert.Equal(entry.settingNumber, pins.GetFrequencies().settingNumber)
                Next
            Next
        Next
        Assert.False(pins.IsFsyncEnabled)
        pins.SetFrequencies(table.GetEntry("LLLM", "L", True))
        Assert.True(pins.GetFrequencies().useFSYNC)

        ' LMK04828 has the frame-sync pin and the narrowband table.
        pins.Open(False, ChipTypeOption.LMK04828, "")
        Dim fsyncPlan As FrequencyPlanValuesPin = New FrequencyPlanPin(True).GetEntry("LLLM", "L", True)
        pins.SetFrequencies(fsyncPlan)
        Assert.True(pins.IsFsyncEnabled)
        Assert.True(pins.IsNarrowband)
        Assert.Equal(fsyncPlan.fsyncout, pins.GetFrequencies().fsyncout)
    End Sub

    <Fact>
    Public Sub Si5316KeepsTheCkinLastSetWhileItLiesInThePinsBand()
        Dim pins As New PrecisionClkPin()
        pins.Open(False, ChipTypeOption.Si5316, "")
        ' The Si5316 keeps the exact CKIN set by the plan, 160 MHz, while the pins still select
        ' that plan's band.
        pins.SetFrequencies(New FrequencyPlanSi5316().FindSolution(160000000))
        Assert.Equal(160000000L, pins.GetFrequenciesSi5316().fin)
        pins.SetPin("FRQSEL1", "L")
        pins.SetPin("FRQSEL0", "M")
        ' Once the pins move to a band that excludes 160 MHz, the input reported falls back to the
        ' LM band's nominal frequency.
        Assert.Equal(FrequencyPlanSi5316.NominalInputHz("LM"), pins.GetFrequenciesSi5316().fin)
        pins.SetPin("FRQSEL1", "H")
        ' The pins now read "HM", a combination with no band, so the frequencies cannot be worked
        ' out and the call throws.
        Assert.Throws(Of InvalidOperationException)(Function() pins.GetFrequenciesSi5316())
        ' The Si5316 has no FRQSEL2 pin, so asking for its description throws.
        Assert.Throws(Of ArgumentException)(Function() pins.GetPinDescription("FRQSEL2"))
    End Sub

End Class

Public Class GlueTests

    <Fact>
    Public Sub GlueSkipsWritesWhileUpdatesAreOffAndReportsFailures()
        Dim glue As New Glue()
        Dim messages As New List(Of String)
        AddHandler glue.CreatedErrorMsg, Sub(m, ex) messages.Add(m & " " & ex.GetType().Name)
        Dim updates As Integer = 0
        AddHandler glue.UpdatedSetting, Sub(t, v) updates += 1
        glue.SetChipType(ChipTypeOption.Si5338)

        ' Updates off: no board is asked and nothing is written.
        Assert.Equal(Glue.EVBStatusType.EverythingIsFine, glue.CheckEVBConnectivity("NOBOARD"))
        glue.Open(False, True)
        ' While updates are off, Glue writes nothing, and BWSEL_REG keeps the reset map's 4. The
        ' update event still fires once.
        glue.WriteSetting(PrecisionClockSettingType.BWSEL_REG, 9, False)
        Assert.Equal(4, glue.ReadSetting(PrecisionClockSettingType.BWSEL_REG, True))
        Assert.Equal(1, updates)

        ' Updates on: a value with no room and a pin the chip lacks are reported, or thrown.
        glue.allowUpdate = True
        ' With the last argument True, failures are reported through CreatedErrorMsg instead of
        ' thrown, and N1_HS keeps the map's 4.
        glue.WriteSetting(PrecisionClockSettingType.N1_HS, 16, True)
        Assert.Equal(4, glue.ReadSetting(PrecisionClockSettingType.N1_HS, True))
        ' FRQSEL0 is a pin the Si5338 lacks, so this write is reported as an ArgumentException.
        glue.WriteSettingPin("FRQSEL0", "L", True)
        ' With the last argument False, the same out-of-range write throws to the caller.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() glue.WriteSetting(PrecisionClockSettingType.N1_HS, 16, False))

        ' No board answers: a read reports and gives 0, the CPLD and the device fail their checks.
        glue.Open(True, False)
        ' A failed device read is reported and returns 0 rather than throwing.
        Assert.Equal(0, glue.ReadSetting(PrecisionClockSettingType.BWSEL_REG, False))
        Assert.False(glue.ConfigureCPLD())
        Assert.False(glue.CheckDeviceControl())
        Assert.Throws(Of MCUInterface.CommunicationException)(Function() glue.ReadStatusRegisters())
        ' Messages arrive in call order, one for each reported failure. The status-register read
        ' throws instead of reporting, so it adds no message.
        Assert.Equal({"Error writing the register-based setting to the device. Setting = N1_HS ArgumentOutOfRangeException",
                      "Error writing the pin-based setting to the device. Setting = FRQSEL0 ArgumentException",
                      "Error reading the register-based setting from the device. Setting = BWSEL_REG CommunicationException",
                      "Cannot verify the connection with the EVB or the device. CommunicationException",
                      "Cannot verify the actual clock device. CommunicationException"}, messages.ToArray())
    End Sub

End Class
