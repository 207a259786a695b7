''' <summary>
''' The board jobs, run from the main form on the board stand-in as a user runs them.
''' </summary>
Public Class BoardTests

    ''' <summary>
    ''' A main form with the chip chosen, Connect clicked on a board of the EVB type.
    ''' </summary>
    Friend Shared Function Connect(ByVal chip As ChipTypeOption, ByVal evbType As String, Optional ByVal online As Boolean = True,
                                   Optional ByVal resetMap As Boolean = True, Optional ByVal serial As String = DriverTests.SERIAL) As frmMain
        ' The simulated board reads its EVB type from this environment variable on every call, and
        ' the value stays set for the whole process. Each connect therefore sets it first, or the
        ' board keeps whatever type an earlier test left. The serial variable is never set, so the
        ' board answers only to its default serial, which DriverTests.SERIAL equals.
        Environment.SetEnvironmentVariable("PRECISIONCLOCK_EVB_TYPE", evbType)
        Dim main As frmMain = ShowMain(chip)
        ' Serial, online and reset-map choices go onto the form before the click, so the Connect
        ' button's handler finds them in place.
        main.txtSerial.Text = serial
        main.chkConnect.Checked = online
        main.chkResetMap.Checked = resetMap
        main.btnConnect.PerformClick()
        Return main
    End Function

    ''' <summary>
    ''' A fresh CPLD object can read at once because the simulated CPLD keeps its sixteen registers
    ''' in one shared array. ReadRegister never checks a serial number. The value is whatever any
    ''' test in the process last wrote there.
    ''' </summary>
    Private Shared Function Cpld(ByVal register As Integer) As Byte
        Return New PrecisionClockEVB.CPLD().ReadRegister(register)
    End Function

    ''' <summary>
    ''' The planner's plan text (up to its part number or loop bandwidths) shows again in the text read back.
    ''' </summary>
    Private Shared Sub AssertReadBackShowsThePlan(ByVal main As frmMain)
        ' The plan text must contain the read-back heading exactly once, giving two parts. The
        ' plan part is cut at "Part Number" for register planners, or at "Available Loop
        ' Bandwidths" when that heading is missing. If neither heading is present, planEnd stays
        ' -1 and Substring throws, which fails the test.
        Dim parts() As String = main.rtbPlan.Text.Split({"Read back from the device"}, StringSplitOptions.None)
        Assert.True(parts.Length = 2, main.rtbPlan.Text & main.txtMessages.Text)
        Dim planEnd As Integer = parts(0).IndexOf("Part Number")
        If planEnd < 0 Then planEnd = parts(0).IndexOf("Available Loop Bandwidths")
        Assert.Contains(parts(0).Substring(0, planEnd), parts(1))
    End Sub

    <Fact>
    Public Sub ConnectsARegisterChipAndAPinChip()
        ' An Si5338 on the Si53796 board is a register chip, so the settings panel holds register
        ' fields.
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si53796")
        Try
            Assert.Equal("EVB status: EverythingIsFine", main.lblStatus.Text)
            Assert.Equal("EVB type: Si53796   Registers: True" & vbCrLf & "Frame sync: False   Narrowband: False", main.lblBoard.Text)
            Dim bwsel As ctlNumberBox = main.flpSettings.Controls.OfType(Of ctlNumberBox)().First()
            Assert.Equal("BWSEL_REG", bwsel.ControlText)
            ' BWSEL_REG reads 4 because the reset map left 0x40 in chip register 2, with the field
            ' in the upper four bits.
            Assert.Equal(4L, bwsel.ControlValue)
            Assert.Equal("", main.txtMessages.Text)
        Finally
            main.Close()
        End Try
        ' An Si5368 on the Si531668 board is driven by pins, so the label shows Registers False
        ' and the panel holds one pin combo per pin.
        main = Connect(ChipTypeOption.Si5368, "Si531668")
        Try
            Assert.Equal("EVB type: Si531668   Registers: False" & vbCrLf & "Frame sync: False   Narrowband: False", main.lblBoard.Text)
            Dim pins As List(Of ctlComboBoxIndexByString) = main.flpSettings.Controls.OfType(Of ctlComboBoxIndexByString)().ToList()
            Assert.Equal({"FRQSEL3", "FRQSEL2", "FRQSEL1", "FRQSEL0", "FRQTBL", "BWSEL1", "BWSEL0"}, pins.Select(Function(c) c.ControlText).ToArray())
            Assert.Equal("L", pins(0).SelectedString)
            Assert.True(main.flpSettings.Controls.OfType(Of LEDControl)().Single().LEDIsOn)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WrongSerialAndChipOffTheEvbTypeGiveTheirStatusAndMessage()
        ' "NOBOARD" differs from the simulated serial, so the board throws its
        ' CommunicationException; the message checked next begins with that exception's text.
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si53796", serial:="NOBOARD")
        Try
            Assert.Equal("EVB status: CannotCommunicateWithEVB", main.lblStatus.Text)
            Assert.StartsWith("Cannot verify the connection with the EVB. No evaluation board answers", main.txtMessages.Text)
            ' The EVB type variable still says Si53796 while the chosen chip is now an Si5368. The
            ' mismatch is reported, and no settings controls are built.
            main.cbxChipType.SelectedItem = ChipTypeOption.Si5368
            main.txtSerial.Text = DriverTests.SERIAL
            main.btnConnect.PerformClick()
            Assert.Equal("EVB status: EVBTypeDoesNotMatchUserChipType", main.lblStatus.Text)
            Assert.Equal("The EVB (Si53796) does not carry a Si5368." & vbCrLf, main.txtMessages.Text)
            Assert.Equal(0, main.flpSettings.Controls.Count)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeviceControlFailsOnABlankChipAndPassesWithTheResetMap()
        ' A second driver writes its register image over the shared chip bytes before the form
        ' connects. The form then meets a chip that reads back all zeros, as the next status
        ' shows.
        Dim blank As New PrecisionClk()
        blank.Open(True, ChipTypeOption.Si5338, DriverTests.SERIAL)
        blank.WriteAllRegisters()
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si5340_41", resetMap:=False)
        Try
            Assert.Equal("EVB status: the clock device does not answer", main.lblStatus.Text)
            Assert.StartsWith("Cannot access the clock device. The device is returning all zeros", main.txtMessages.Text)
            ' Reconnecting with the reset map ticked loads the map's defaults, so register 2 holds
            ' 0x40 again and the device check passes.
            main.chkResetMap.Checked = True
            main.btnConnect.PerformClick()
            Assert.Equal("EVB status: EverythingIsFine", main.lblStatus.Text)
            Assert.Equal(&H40, DriverTests.BoardByte(2))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A register chip's plan through Glue as the main form hands it over, online and offline.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub HandPlanGoesToTheRegisterChipAndComesBack(ByVal online As Boolean)
        ' The byte is captured first because an offline form must leave it as it was.
        Dim before As Byte = DriverTests.BoardByte(49)
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si53796", online)
        Try
            Dim plan As FrequencyPlanValuesM = DriverTests.HandPlan(False)
            ' The plan and its bandwidths are handed to Glue directly, skipping the planner
            ' dialogs, with two inputs and two outputs for the report.
            main.board.planAnswer = plan
            main.board.planAnswerBW = New LoopBandwidth(ChipTypeOption.Si5338).CalculateBandwidths(New FrequencyPlanValuesM With {.f3 = 19440000})
            main.board.inputCount = 2
            main.board.outputCount = 2
            main.board.SetFreqPlanInDevice()
            Dim text As String = main.board.GetFreqPlanFromDevice(plan.fin1) & main.board.CreatePartNumberWithMembers()
            ' Expected lines follow the hand plan: fosc = 19.44 MHz × (8 × 32) = 4.97664 GHz;
            ' CKOUT1 = fosc / (8 × 4) = 155.52 MHz; CKOUT2 = fosc / (8 × 8) = 77.76 MHz; CKIN2 =
            ' 19.44 MHz × 2 = 38.88 MHz.
            For Each line As String In {"CKIN2: 38.880000", "fosc: 4.976640 GHz", "CKOUT1 to CKIN1: 8 / 1", "CKOUT2 to CKOUT1: 1 / 2",
                                        "CKOUT1: 155.520000", "CKOUT2: 77.760000", "N1_HS: 8", "NC2_LS: 8", "N2_LS: 32", "N32: 2",
                                        "f3: 19.440000 MHz", "(BWSEL_REG = 3)", "Frame Synchronization Disabled (CK_CONFIG = 0)", "Part Number: Si5338C-C-GQ"}
                ' A line break is appended to both sides, so each expected line must end where a
                ' line of the report ends. This keeps "N2_LS: 32" from matching a longer number.
                Assert.Contains(line & vbCrLf, text & vbCrLf)
            Next
            ' Register 49 holds N2_LS minus one, so online it becomes 31. Offline, the board keeps
            ' what it had before.
            Assert.Equal(If(online, CByte(32 - 1), before), DriverTests.BoardByte(49))
            Assert.Equal(8, main.board.ReadSetting(PrecisionClockSettingType.BWSEL_REG, True))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EachPlannerSendsItsPlanAndReadsItBack()
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si53796")
        Try
            WithDialog(Of frmFrequencyPlannerInexact2)(AddressOf main.btnPlanner.PerformClick,
                Sub(dlg)
                    ' CKIN1 is 19.44 MHz with an 8 / 1 output ratio, matching the hand plan's
                    ' CKOUT1 of 155.52 MHz.
                    RegisterPlannerTests.SetCkin1(dlg.ctlFreqs, 19.44D, 8, 1)
                    dlg.btnNextConfiguration.PerformClick()
                    dlg.CtlRatioIn2.nudDenominator.Value = 2
                    dlg.btnNextInputs.PerformClick()
                    dlg.CtlRatioOut2.nudDenominator.Value = 4
                    dlg.btnNextOutputs.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            AssertReadBackShowsThePlan(main)
            ' The part number is looked for only after the read-back heading, so it must come from
            ' reading the device.
            Assert.Contains("Part Number: Si5338C-C-GQ", main.rtbPlan.Text.Split({"Read back"}, StringSplitOptions.None)(1))

            ' Free run: the chip counts CKIN2, the XA-XB input, so only the planner's lines are compared.
            WithDialog(Of frmFrequencyPlannerFreeRun2)(AddressOf main.btnPlannerFreeRun.PerformClick,
                Sub(dlg)
                    RegisterPlannerTests.SetCkin1(dlg.ctlFreqs, 19.44D, 8, 1)
                    dlg.rbXAXBRange.Checked = True
                    dlg.cbxFreqRange.SelectedIndex = 1
                    dlg.btnNextConfiguration.PerformClick()
                    dlg.btnNextSearch.PerformClick()
                    dlg.btnNextPlans.PerformClick()
                    dlg.btnNextN3.PerformClick()
                    dlg.btnNextNCLS.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            Dim parts() As String = main.rtbPlan.Text.Split({"Read back from the device"}, StringSplitOptions.None)
            ' Only the planner's own lines before "Part Number" are compared one by one. The
            ' free-run read-back adds XA-XB lines that the planner text does not have.
            For Each line As String In parts(0).Substring(0, parts(0).IndexOf("Part Number")).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                Assert.Contains(line & vbCrLf, parts(1))
            Next
            Assert.Contains("Free Run Mode Enabled (FREE_RUN_EN = 1)" & vbCrLf & "  XA-XB Frequency: ", parts(1))
        Finally
            main.Close()
        End Try
        ' The pin planner runs on a pin chip. With frame sync ticked, the board label must report
        ' it after the plan is sent.
        main = Connect(ChipTypeOption.Si5368, "Si531668")
        Try
            WithDialog(Of frmFrequencyPlannerPin)(AddressOf main.btnPlannerPin.PerformClick,
                Sub(dlg)
                    dlg.rbSonet.Checked = True
                    dlg.cbxEnableFSYNC.Checked = True
                    dlg.btnNextConfig.PerformClick()
                    dlg.btnNextIn.PerformClick()
                    dlg.btnNextOut.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            AssertReadBackShowsThePlan(main)
            Assert.Contains("Lock Range (MHz)", main.rtbPlan.Text.Split({"Read back"}, StringSplitOptions.None)(1))
            Assert.Contains("Frame sync: True", main.lblBoard.Text)
        Finally
            main.Close()
        End Try
        ' A 160 MHz input picks a band whose FRQSEL1 and FRQSEL0 pins must read back as band 3's
        ' pattern.
        main = Connect(ChipTypeOption.Si5316, "Si5316")
        Try
            WithDialog(Of frmFrequencyPlannerSi5316)(AddressOf main.btnPlannerSi5316.PerformClick,
                Sub(dlg)
                    dlg.nudFin.Value = 160D
                    dlg.btnNext1.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            AssertReadBackShowsThePlan(main)
            Assert.Equal(FrequencyPlanSi5316.BAND_FRQSEL(3), main.board.ReadSettingPin("FRQSEL1", True) & main.board.ReadSettingPin("FRQSEL0", True))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub APlanForAnotherKindOfChipIsNotSent()
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si53796")
        Try
            ' All 256 chip bytes and all 16 CPLD registers are snapshotted first. Plans made for
            ' other kinds of chip may add only messages, and both snapshots must come back
            ' unchanged.
            Dim chip() As Byte = Enumerable.Range(0, 256).Select(Function(a) DriverTests.BoardByte(a)).ToArray()
            Dim pins() As Byte = Enumerable.Range(0, 16).Select(Function(r) Cpld(r)).ToArray()
            WithDialog(Of frmFrequencyPlannerSi5316)(AddressOf main.btnPlannerSi5316.PerformClick,
                Sub(dlg)
                    dlg.btnNext1.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            WithDialog(Of frmFrequencyPlannerPin)(AddressOf main.btnPlannerPin.PerformClick,
                Sub(dlg)
                    dlg.btnNextConfig.PerformClick()
                    dlg.btnNextIn.PerformClick()
                    dlg.btnNextOut.PerformClick()
                    dlg.btnOk.PerformClick()
                End Sub)
            Assert.Equal("The plan is for a Si5316; connect one to send it." & vbCrLf &
                         "The plan is for a pin chip other than the Si5316; connect one to send it." & vbCrLf, main.txtMessages.Text)
            Assert.Equal(chip, Enumerable.Range(0, 256).Select(Function(a) DriverTests.BoardByte(a)).ToArray())
            Assert.Equal(pins, Enumerable.Range(0, 16).Select(Function(r) Cpld(r)).ToArray())
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SettingsAndPinsShowChangeReadBackWriteAllResetStatusAndCsOutputs()
        Dim main As frmMain = Connect(ChipTypeOption.Si5338, "Si53796")
        Try
            Dim bwsel As ctlNumberBox = main.flpSettings.Controls.OfType(Of ctlNumberBox)().First()
            ' A setting changed on the form is written straight to the chip: BWSEL 7 lands in the
            ' upper nibble of register 2 as 0x70.
            bwsel.ControlValue = 7
            Assert.Equal(&H70, DriverTests.BoardByte(2))
            Dim ckout2 As CheckBox = main.flpSettings.Controls.OfType(Of CheckBox)().Last()
            ' The last check box is CKOUT2's enable; clearing it leaves register 10 at 0x11.
            ckout2.Checked = False
            Assert.Equal(&H11, DriverTests.BoardByte(10))

            ' Another hand changes the chip: Read all shows it, Write all puts the form's back.
            Dim other As New PrecisionClk()
            ' A separate driver on the same board changes the chip behind the form's back, since
            ' every driver shares the simulated chip bytes.
            other.Open(True, ChipTypeOption.Si5338, DriverTests.SERIAL)
            other.WriteRegister(2, &H30)
            main.btnReadAll.PerformClick()
            ' Register 2 now holds 0x30, so Read all shows a BWSEL of 3.
            Assert.Equal(3L, bwsel.ControlValue)
            other.WriteRegister(10, 0)
            ' Write all sends the form's image back, restoring 0x11 in register 10 after it was
            ' zeroed.
            main.btnWriteAll.PerformClick()
            Assert.Equal(&H11, DriverTests.BoardByte(10))

            main.btnReset.PerformClick()
            ' After Reset, only bits 5 and 4 of CPLD register 4 are checked, and they must be 01.
            Assert.Equal(&H10, Cpld(4) And &H30)
            main.btnStatusRegisters.PerformClick()
            Assert.Contains("Status registers (128 to 132): 00 00 00 00 00", main.txtMessages.Text)
            main.chkCSOutputEnable.Checked = True
            Assert.Equal("Autosel set to manual: True", main.lblAutosel.Text)
            ' Enabling CS outputs sets CPLD register 7's bits 5 to 2 to 0x14. Reconnecting must
            ' keep them, together with the autosel label.
            Assert.Equal(&H14, Cpld(7) And &H3C)
            main.btnConnect.PerformClick()
            Assert.Equal(&H14, Cpld(7) And &H3C)
            Assert.Equal("Autosel set to manual: True", main.lblAutosel.Text)
        Finally
            main.Close()
        End Try
        main = Connect(ChipTypeOption.Si5368, "Si531668")
        Try
            Dim frqsel3 As ctlComboBoxIndexByString = main.flpSettings.Controls.OfType(Of ctlComboBoxIndexByString)().First()
            ' FRQSEL3 is the top two bits of CPLD register 5, and H puts 10 there, giving 0x80
            ' under the 0xC0 mask.
            frqsel3.SelectedString = "H"
            Assert.Equal(&H80, Cpld(5) And &HC0)
            ' The pin is set through the driver, not the combo, so only Read all can bring "M"
            ' into the form.
            main.board.dutPin.SetPin("FRQSEL3", "M")
            main.btnReadAll.PerformClick()
            Assert.Equal("M", frqsel3.SelectedString)
        Finally
            main.Close()
        End Try
    End Sub

End Class
