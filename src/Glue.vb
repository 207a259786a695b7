' Bridges a clock-chip user interface to two device objects: dut, used for chips set up through
' registers, and dutPin, used for chips set up through pins and board-level registers. The chip
' type stored with SetChipType decides, in nearly every method, which device object is used, which
' plan result is stored (planAnswer, planAnswerPin or planAnswerSi5316) and which report format is
' produced. A working session calls CheckEVBConnectivity to record the serial number, then Open to
' connect both device objects, then GetFreqPlanFromDevice to read and store the plan, bandwidths
' and divider options, and then SetFreqPlanInDevice to write them back. The shared string builders
' turn plan values into plain-text reports with CRLF line endings. Many failures are reported
' through the CreatedErrorMsg event instead of being thrown.
Imports System.Threading
Imports ChipConfiguration
Imports ChipConfiguration.PanelControls
Imports MCUInterface
Imports PrecisionClock
Imports PrecisionClockEVB
Imports System.IO
Imports FrequencyPlanner

''' <summary>
''' Instance state (chipType, serialNumber, hasRegisters, the plan results and the input/output
''' counts) is shared by every instance method. The plan fields must therefore be filled by
''' GetFreqPlanFromDevice before the WithMembers formatters or SetFreqPlanInDevice read them.
''' </summary>
Public Class Glue

#Region "Events"

    ''' <summary>
    ''' Raised from the Catch blocks with a user-facing message and the caught exception.
    ''' CheckDeviceControl also raises it with a newly built CommunicationException that is never
    ''' thrown.
    ''' </summary>
    Event CreatedErrorMsg(ByVal msg As String, ByVal ex As Exception)

    Event CreatedStatusMsg(ByVal msg As String)

    ''' <summary>
    ''' Raised after a register setting is written by WriteSetting or read by ReadSetting, carrying
    ''' the value as ULong.
    ''' </summary>
    Event UpdatedSetting(ByVal settingType As PrecisionClockSettingType, ByVal newValue As ULong)

    ''' <summary>
    ''' Pin counterpart of UpdatedSetting, raised by WriteSettingPin and ReadSettingPin with the pin
    ''' name and value as strings.
    ''' </summary>
    Event UpdatedSettingPin(ByVal settingType As String, ByVal newValue As String)

#End Region

#Region "Public Constants, Enumerations, and Types"

    ''' <summary>
    ''' Result of CheckEVBConnectivity. Only EverythingIsFine means the board answered and its type
    ''' accepts the selected chip type.
    ''' </summary>
    Enum EVBStatusType
        EverythingIsFine = 0
        EVBTypeDoesNotMatchUserChipType = 1
        CannotCommunicateWithEVB = 2
        ''' <summary>
        ''' Returned when the EEPROM reports an Undefined board type, so the model check is skipped
        ''' instead of failing.
        ''' </summary>
        EVBInfoNotAvailable = 3
    End Enum

#End Region

#Region "Public Shared Methods"

    ''' <summary>
    ''' Lists each DIV34 frequency in MHz with six decimals, one per line under a heading. For
    ''' example, 155520000 Hz becomes "  155.520000". No trailing blank line is added, because this
    ''' section comes last in the pin-chip report.
    ''' </summary>
    Public Shared Function CreateDIV34Answer(ByVal values As Div34Values) As String

        Dim str As String = "Available CKOUT3 and CKOUT4 Frequencies using DIV34 (MHz)" + vbCrLf

        ' Frequency values.
        For i As Integer = 0 To values.Count - 1

            ' VB's / operator always yields a Double, so fractional MHz survive. For example,
            ' 19440000 gives 19.44.
            Dim freq_MHz As Double = values.GetItem_FrequencyHz(i) / 1000000

            str &= "  " & freq_MHz.ToString("f6").PadLeft(4, " "c) & vbCrLf

        Next

        Return str

    End Function

    ''' <summary>
    ''' Builds the loop-bandwidth list in one of three formats. The first chip group shows kHz with
    ''' two decimals plus the BWSEL_REG code. The second shows raw Hz plus the code. All other chips
    ''' show kHz plus the BWSEL pin value. Each branch walks the items from the last index to the
    ''' first, so SetFreqPlanInDevice's choice (the last item) is printed first.
    ''' </summary>
    Public Shared Function CreateLoopBWAnswer(ByVal chipType As ChipTypeOption, ByVal values As LoopBandwidthValues) As String

        Dim str As String = "Available Loop Bandwidths using BWSEL (kHz)" + vbCrLf

        If chipType = PrecisionClock.ChipTypeOption.Si5379 Or
           chipType = PrecisionClock.ChipTypeOption.Si5366 Or
           chipType = PrecisionClock.ChipTypeOption.Si5364 Or
           chipType = PrecisionClock.ChipTypeOption.Si5377 Or
           chipType = PrecisionClock.ChipTypeOption.Si5338 Then

            ' This for loop starts at Count - 1, since the Bandwidths are in the wrong order from the spreadsheet.
            For i As Integer = values.Count - 1 To 0 Step -1

                ' f3db is in Hz. For example, 4000 divided by 1000 prints as "4.00".
                Dim bw_kHz As Double = values.Getf3dbItem(i) / 1000

                str &= "  " & bw_kHz.ToString("f2") &
                       " (BWSEL_REG = " & values.GetkItem(i).ToString &
                       ")" &
                       vbCrLf

            Next

        ElseIf chipType = PrecisionClock.ChipTypeOption.Si5382 Or
               chipType = PrecisionClock.ChipTypeOption.Si5378 Then

            ' Replaces the kHz heading set above, because this branch prints raw Hz values without
            ' dividing.
            str = "Available Loop Bandwidths using BWSEL (Hz)" + vbCrLf

            ' This for loop starts at Count - 1, since the Bandwidths are in the wrong order from the spreadsheet.
            For i As Integer = values.Count - 1 To 0 Step -1

                str &= "  " & values.Getf3dbItem(i).ToString &
                       " (BWSEL_REG = " & values.GetkItem(i).ToString &
                       ")" &
                       vbCrLf

            Next
        Else

            ' Pin-configured chips use the same reverse order as the other branches, but each
            ' entry shows the BWSEL pin setting from GetBwselPinItem instead of a register code.
            For i As Integer = values.Count - 1 To 0 Step -1

                Dim bw_kHz As Double = values.Getf3dbItem(i) / 1000

                str &= "  " & bw_kHz.ToString("f2") &
                       " (BWSEL = " & values.GetBwselPinItem(i) &
                       ")" &
                       vbCrLf

            Next

        End If

        ' The extra CRLF leaves a blank line before the lock-range text that GetFreqPlanFromDevice
        ' appends next.
        Return str & vbCrLf

    End Function

    ''' <summary>
    ''' Chooses an ordering suffix from the largest output frequency and the chip group, then
    ''' prefixes the enum name. The limits are inclusive. For example, 346 MHz gives "C-C-..",
    ''' 346.000001 MHz gives "B-C-..", and anything above 808 MHz gives "A-C-..".
    ''' </summary>
    Public Shared Function CreatePartNumber(ByVal chipType As ChipTypeOption, ByVal planAnswer As FrequencyPlanValuesM) As String

        ' All five outputs are collected whether or not they are in use. An ascending Array.Sort
        ' leaves the largest at index 4, whichever output carries it.
        Dim fout As Long() = {planAnswer.fout1, planAnswer.fout2, planAnswer.fout3, planAnswer.fout4, planAnswer.fout5}
        Array.Sort(fout)

        ' Division by an integer literal still yields a Double, so the thresholds below compare
        ' exact MHz values. For example, 622080000 becomes 622.08.
        Dim largest_fout As Double = fout(4) / 1000000

        Dim partNum As String = " not available"
        ' Only these four chip types get the GM endings. Every other type passed in, including the
        ' other register-based ones, gets GQ.
        If (chipType = PrecisionClock.ChipTypeOption.Si5379 Or
            chipType = PrecisionClock.ChipTypeOption.Si5366 Or
            chipType = PrecisionClock.ChipTypeOption.Si5364 Or
            chipType = PrecisionClock.ChipTypeOption.Si5382) Then

            If largest_fout <= 346 Then
                partNum = "C-C-GM"
            ElseIf largest_fout <= 808 Then
                partNum = "B-C-GM"
            Else
                partNum = "A-C-GM"
            End If
        Else
            If largest_fout <= 346 Then
                partNum = "C-C-GQ"
            ElseIf largest_fout <= 808 Then
                partNum = "B-C-GQ"
            Else
                partNum = "A-C-GQ"
            End If
        End If

        ' The enum name and suffix are joined with no separator, giving "Part Number: " followed
        ' by the chip name and, for example, "B-C-GQ".
        Return "Part Number: " & chipType.ToString & partNum

    End Function

    ''' <summary>
    ''' Report for pin-configured chips. The sections are, in order: heading, CKIN lines, CKOUT
    ''' lines, f3, multiplication ratio, device settings (FRQSEL, FRQTBL and, with frame sync,
    ''' CK_CONF), table name and setting number.
    ''' </summary>
    Public Shared Function WriteFreqPlanAnswer(ByVal planAnswerPin As FrequencyPlanValuesPin, ByVal fsyncEnabled As Boolean, ByVal chipType As ChipTypeOption) As String

        ' The plan carries a single fin and a single fout, so every CKIN line shows the same
        ' frequency, and so does every CKOUT line built here.
        Dim fin1_Hz As String = WriteMHz(True, 1, planAnswerPin.fin)
        Dim fin2_Hz As String = WriteMHz(True, 2, planAnswerPin.fin)
        Dim fin3_Hz As String = WriteMHz(True, 3, planAnswerPin.fin)
        Dim fin4_Hz As String = WriteMHz(True, 4, planAnswerPin.fin)

        Dim fout1_Hz As String = WriteMHz(False, 1, planAnswerPin.fout)
        Dim fout2_Hz As String = WriteMHz(False, 2, planAnswerPin.fout)
        Dim fout3_Hz As String = WriteMHz(False, 3, planAnswerPin.fout)
        Dim fout4_Hz As String = WriteMHz(False, 4, planAnswerPin.fout)

        Dim fout5_fs_out_Hz As String = ""
        Dim ck_config As String = ""
        ' With frame sync, the fifth output line becomes an FS_OUT line built from fsyncout, and a
        ' CK_CONF = 1 line is added to the device settings. Without it, the fifth line is an
        ' ordinary CKOUT5 line.
        If fsyncEnabled Then

            fout5_fs_out_Hz = "  FS_OUT: " & (planAnswerPin.fsyncout / 1000000).ToString("f6") & vbCrLf
            ck_config = "  CK_CONF = 1" & vbCrLf

        Else
            fout5_fs_out_Hz = WriteMHz(False, 5, planAnswerPin.fout)
        End If

        Dim str_ckin As String = "CKIN Frequencies (MHz)" + vbCrLf
        Dim str_ckout As String = "CKOUT Frequencies (MHz)" + vbCrLf
        ' These two chip types print only the first two inputs and outputs, so the fifth-output or
        ' FS_OUT line is dropped. The CK_CONF line is still appended at the end when frame sync is
        ' on.
        If chipType = ChipTypeOption.Si5367 Or chipType = ChipTypeOption.Si5368 Then
            str_ckin &= fin1_Hz & fin2_Hz & vbCrLf
            str_ckout &= fout1_Hz & fout2_Hz & vbCrLf
        Else
            str_ckin &= fin1_Hz & fin2_Hz & fin3_Hz & fin4_Hz & vbCrLf
            str_ckout &= fout1_Hz & fout2_Hz & fout3_Hz & fout4_Hz & fout5_fs_out_Hz & vbCrLf
        End If

        ' f3 is held in Hz and shown in MHz with six decimals, followed by a blank line.
        Dim arr As String() = {
            "f3: ",
            (planAnswerPin.f3 / 1000000).ToString("f6"),
            " MHz",
            vbCrLf,
            vbCrLf
        }
        Dim f3_Hz As String = String.Join("", arr)

        Dim GCDValue As Long = GCD.ComputeGCD_Iterative(planAnswerPin.fin, planAnswerPin.fout)

        Dim str_mfactor As String = ""

        ' The & operator converts multiFactor to text with its default ToString.
        str_mfactor = "Clock Multiplication Ratio: " & planAnswerPin.multiFactor & vbCrLf & vbCrLf

        Dim str_register_bank As String = "  Table Name: " & planAnswerPin.tableName.ToUpper & vbCrLf
        Dim str_settingnumber As String = "  Setting Number: " & planAnswerPin.settingNumber.ToString() & vbCrLf & vbCrLf


        Dim str_settings As String = "Device Settings" + vbCrLf
        Dim str_frqsel As String = "  FRQSEL: " & planAnswerPin.FRQSEL & vbCrLf
        Dim str_frqtbl As String = "  FRQTBL: " & planAnswerPin.FRQTBL & vbCrLf

        ' The heading uses the enum member's name as the chip name.
        Dim word As String = chipType.ToString & " Frequency Plan" + vbCrLf + vbCrLf

        ' The order of concatenation is the section order in the printed report.
        Return word & str_ckin & str_ckout & f3_Hz & str_mfactor & str_settings & str_frqsel & str_frqtbl & ck_config & str_register_bank & str_settingnumber

    End Function
    ''' <summary>
    ''' Report for register-based chips. Every candidate line is built first. Then inputCount and
    ''' outputCount (and, for one chip group, a fixed maximum of two) decide which lines are
    ''' concatenated into the CKIN, ratio, CKOUT and divider sections.
    ''' </summary>
    Public Shared Function WriteFreqPlanAnswer(ByVal planAnswer As FrequencyPlanValuesM,
                                               ByVal outputRatios As RatioList,
                                               ByVal inputCount As Integer,
                                               ByVal outputCount As Integer,
                                               ByVal fsyncEnabled As Boolean,
                                               ByVal chipType As ChipTypeOption
                                               ) As String
        ' The Select blocks below choose how many of these four lines are used, so building them
        ' all here costs only formatting.
        Dim fin1_Hz As String = WriteMHz(True, 1, planAnswer.fin1)
        Dim fin2_Hz As String = WriteMHz(True, 2, planAnswer.fin2)
        Dim fin3_Hz As String = WriteMHz(True, 3, planAnswer.fin3)
        Dim fin4_Hz As String = WriteMHz(True, 4, planAnswer.fin4)

        ' fosc is in Hz and shown in GHz. For example, 5000000000 prints as "5.000000 GHz".
        Dim str_fosc As String = "fosc: " & (planAnswer.fosc / 1000000000).ToString("f6") & " GHz" & vbCrLf & vbCrLf

        ' The first ratio comes from the plan's numerator and denominator. The others come from
        ' outputRatios by output number, 2 to 5.
        Dim str_ratio1 As String = "  CKOUT1 to CKIN1: " & planAnswer.numerator.ToString & " / " & planAnswer.denominator.ToString & vbCrLf
        Dim str_ratio2 As String = "  CKOUT2 to CKOUT1: " & outputRatios.GetRatio(2).ToString & vbCrLf
        Dim str_ratio3 As String = "  CKOUT3 to CKOUT1: " & outputRatios.GetRatio(3).ToString & vbCrLf
        Dim str_ratio4 As String = "  CKOUT4 to CKOUT1: " & outputRatios.GetRatio(4).ToString & vbCrLf
        Dim str_ratio5 As String

        ' Both labels read GetRatio(5). Frame sync only changes the reference named in the text,
        ' from CKOUT1 to CKOUT2.
        If fsyncEnabled = True Then
            str_ratio5 = "  FS_OUT to CKOUT2: " & outputRatios.GetRatio(5).ToString & vbCrLf
        Else
            str_ratio5 = "  CKOUT5 to CKOUT1: " & outputRatios.GetRatio(5).ToString & vbCrLf
        End If

        ' The CKIN3 and CKIN4 ratio lines stay empty when frame sync is on, so for three or four
        ' inputs the input-ratio section then lists only CKIN2.
        Dim str_ratio6 As String = "  CKIN2 to CKIN1: " & planAnswer.inputRatios.GetRatio(2).ToString & vbCrLf
        Dim str_ratio7 As String = ""
        Dim str_ratio8 As String = ""
        If fsyncEnabled = False Then
            str_ratio7 = "  CKIN3 to CKIN1: " & planAnswer.inputRatios.GetRatio(3).ToString & vbCrLf
            str_ratio8 = "  CKIN4 to CKIN1: " & planAnswer.inputRatios.GetRatio(4).ToString & vbCrLf
        End If

        'New output synchronization ratios
        Dim str_newOutput As String = ""
        ' Only these two chip types get a frame-synchronization line, worded by fsyncEnabled.
        ' Every other type leaves it empty.
        If ((chipType = ChipTypeOption.Si5378 Or chipType = ChipTypeOption.Si5338) And fsyncEnabled = True) Then
            str_newOutput = "Frame Synchronization Enabled (CK_CONFIG = 1)" & vbCrLf & vbCrLf
        ElseIf ((chipType = ChipTypeOption.Si5378 Or chipType = ChipTypeOption.Si5338) And fsyncEnabled = False) Then
            str_newOutput = "Frame Synchronization Disabled (CK_CONFIG = 0)" & vbCrLf & vbCrLf
        End If

        Dim free_run As String = ""
        ' The free-run section is added only when the plan uses free run. A zero xaxbFreq omits
        ' the XA-XB frequency line but keeps the FREE_RUN_EN line.
        If planAnswer.useFreeRun = True Then

            Dim xaxb As String = ""
            If planAnswer.xaxbFreq <> 0 Then
                Dim xaxbFreq As Double = planAnswer.xaxbFreq / 1000000
                xaxb = "  XA-XB Frequency: " & xaxbFreq.ToString("f6") & " MHz" & vbCrLf
            End If

            free_run = "Free Run Mode Enabled (FREE_RUN_EN = 1)" & vbCrLf & xaxb & vbCrLf

        End If

        Dim fout1_Hz As String = WriteMHz(False, 1, planAnswer.fout1)
        Dim fout2_Hz As String = WriteMHz(False, 2, planAnswer.fout2)
        Dim fout3_Hz As String = WriteMHz(False, 3, planAnswer.fout3)
        Dim fout4_Hz As String = WriteMHz(False, 4, planAnswer.fout4)

        Dim fout5_fs_out_Hz As String
        ' With frame sync, the fifth output is labelled FS_OUT instead of CKOUT5, and the value
        ' still comes from fout5.
        If fsyncEnabled = True Then
            fout5_fs_out_Hz = "  FS_OUT: " & (planAnswer.fout5 / 1000000).ToString("f6") & vbCrLf
        Else
            fout5_fs_out_Hz = WriteMHz(False, 5, planAnswer.fout5)
        End If

        ' One divider line exists per output. The outputCount Select appends NC1_LS up to
        ' NC{outputCount}_LS after N1_HS.
        Dim str_N1_HS As String = "  N1_HS: " & planAnswer.N1_HS.ToString & vbCrLf
        Dim str_NC1_LS As String = "  NC1_LS: " & planAnswer.NC1_LS.ToString & vbCrLf
        Dim str_NC2_LS As String = "  NC2_LS: " & planAnswer.NC2_LS.ToString & vbCrLf
        Dim str_NC3_LS As String = "  NC3_LS: " & planAnswer.NC3_LS.ToString & vbCrLf
        Dim str_NC4_LS As String = "  NC4_LS: " & planAnswer.NC4_LS.ToString & vbCrLf
        Dim str_NC5_LS As String = "  NC5_LS: " & planAnswer.NC5_LS.ToString & vbCrLf
        Dim str_N2_HS As String = ""
        ' N2_HS is listed only for narrowband plans, while N2_LS is always listed, and the N2
        ' block ends with a blank line.
        If planAnswer.useNarrowband = True Then
            str_N2_HS = "  N2_HS: " & planAnswer.N2_HS.ToString & vbCrLf
        End If
        Dim str_N2_LS As String = "  N2_LS: " & planAnswer.N2_LS.ToString & vbCrLf
        Dim str_N2 As String = str_N2_HS & str_N2_LS & vbCrLf

        Dim str_N31 As String = "  N31: " & planAnswer.N31.ToString & vbCrLf
        Dim str_N32 As String = "  N32: " & planAnswer.N32.ToString & vbCrLf
        Dim str_N33 As String = ""
        Dim str_N34 As String = ""
        If fsyncEnabled = True Then
            ' With frame sync, N33 and N34 are exponents and are shown as powers of two. For
            ' example, N33 = 3 prints "Divide by 8". The ^ operator returns a Double, whose
            ' ToString has no decimals for whole values.
            str_N33 = "  CLKIN3RATE: Divide by " & (2 ^ planAnswer.N33).ToString & vbCrLf
            str_N34 = "  CLKIN4RATE: Divide by " & (2 ^ planAnswer.N34).ToString & vbCrLf
        Else
            str_N33 = "  N33: " & planAnswer.N33.ToString & vbCrLf
            str_N34 = "  N34: " & planAnswer.N34.ToString & vbCrLf
        End If

        Dim str_ckin As String = "CKIN Frequencies (MHz)" + vbCrLf
        Dim str_ckout As String = "CKOUT Frequencies (MHz)" + vbCrLf
        Dim str_plls As String = "PLL Divider Settings" + vbCrLf + "(Note: These are not binary register values.)" + vbCrLf
        Dim str_mfactor As String = "Output Clock Multiplication Ratios " + vbCrLf
        Dim str_mfactorInput As String = ""

        ' This chip group is limited to two inputs and two outputs. Any inputCount other than 1
        ' shows two inputs, and any outputCount other than 1 shows two outputs.
        If chipType = PrecisionClock.ChipTypeOption.Si5379 Or
           chipType = PrecisionClock.ChipTypeOption.Si5366 Or
           chipType = PrecisionClock.ChipTypeOption.Si5364 Then
            If inputCount = 1 Then
                str_ckin &= fin1_Hz & vbCrLf
                ' With one input, only N31 is listed, so the blank line closes the input-divider
                ' block here.
                str_N31 &= vbCrLf
            Else
                str_ckin &= fin1_Hz & fin2_Hz & vbCrLf
                str_N31 &= str_N32 & vbCrLf
                ' str_mfactorInput is still empty at this point, so including it adds nothing. The
                ' section holds just the heading and the CKIN2 ratio.
                str_mfactorInput = "Input Clock Multiplication Ratios " + vbCrLf & str_mfactorInput & str_ratio6 & vbCrLf
            End If

            If outputCount = 1 Then
                str_mfactor &= str_ratio1 & vbCrLf
                str_ckout &= fout1_Hz & vbCrLf
                str_plls &= str_N1_HS & str_NC1_LS & vbCrLf
            Else
                str_mfactor &= str_ratio1 & str_ratio2 & vbCrLf
                str_ckout &= fout1_Hz & fout2_Hz & vbCrLf
                str_plls &= str_N1_HS & str_NC1_LS & str_NC2_LS & vbCrLf
            End If

        Else

            ' Case Else covers four inputs and any other value, including 0 or a negative count,
            ' and lists all four inputs.
            Select Case inputCount
                Case 1
                    str_ckin &= fin1_Hz & vbCrLf
                    str_N31 &= vbCrLf
                Case 2
                    str_ckin &= fin1_Hz & fin2_Hz & vbCrLf
                    str_N31 &= str_N32 & vbCrLf
                    str_mfactorInput = "Input Clock Multiplication Ratios " + vbCrLf & str_mfactorInput & str_ratio6 & vbCrLf
                Case 3
                    str_ckin &= fin1_Hz & fin2_Hz & fin3_Hz & vbCrLf
                    str_N31 &= str_N32 & str_N33 & vbCrLf
                    str_mfactorInput = "Input Clock Multiplication Ratios " + vbCrLf & str_mfactorInput & str_ratio6 & str_ratio7 & vbCrLf
                Case Else
                    str_ckin &= fin1_Hz & fin2_Hz & fin3_Hz & fin4_Hz & vbCrLf
                    str_N31 &= str_N32 & str_N33 & str_N34 & vbCrLf
                    str_mfactorInput = "Input Clock Multiplication Ratios " + vbCrLf & str_mfactorInput & str_ratio6 & str_ratio7 & str_ratio8 & vbCrLf
            End Select


            ' An outputCount outside 1 to 5 matches no Case. The ratio, CKOUT and divider sections
            ' then keep only their headings.
            Select Case outputCount
                Case 1
                    str_mfactor &= str_ratio1 & vbCrLf
                    str_ckout &= fout1_Hz & vbCrLf
                    str_plls &= str_N1_HS & str_NC1_LS & vbCrLf
                Case 2
                    str_mfactor &= str_ratio1 & str_ratio2 & vbCrLf
                    str_ckout &= fout1_Hz & fout2_Hz & vbCrLf
                    str_plls &= str_N1_HS & str_NC1_LS & str_NC2_LS & vbCrLf
                Case 3
                    str_mfactor &= str_ratio1 & str_ratio2 & str_ratio3 & vbCrLf
                    str_ckout &= fout1_Hz & fout2_Hz & fout3_Hz & vbCrLf
                    str_plls &= str_N1_HS & str_NC1_LS & str_NC2_LS & str_NC3_LS & vbCrLf
                Case 4
                    str_mfactor &= str_ratio1 & str_ratio2 & str_ratio3 & str_ratio4 & vbCrLf
                    str_ckout &= fout1_Hz & fout2_Hz & fout3_Hz & fout4_Hz & vbCrLf
                    str_plls &= str_N1_HS & str_NC1_LS & str_NC2_LS & str_NC3_LS & str_NC4_LS & vbCrLf
                Case 5
                    str_mfactor &= str_ratio1 & str_ratio2 & str_ratio3 & str_ratio4 & str_ratio5 & vbCrLf
                    str_ckout &= fout1_Hz & fout2_Hz & fout3_Hz & fout4_Hz & fout5_fs_out_Hz & vbCrLf
                    str_plls &= str_N1_HS & str_NC1_LS & str_NC2_LS & str_NC3_LS & str_NC4_LS & str_NC5_LS & vbCrLf
            End Select

        End If

        Dim word As String = chipType.ToString & " Frequency Plan" + vbCrLf + vbCrLf

        Dim arr As String() = {
            "f3: ",
            (planAnswer.f3 / 1000000).ToString("f6"),
            " MHz",
            vbCrLf,
            vbCrLf
        }
        Dim str_f3Value As String = String.Join("", arr)

        ' The section order of the report: heading, inputs, input ratios, fosc, output ratios,
        ' outputs, PLL dividers, N2, N3x dividers, f3, then the frame-sync and free-run notes.
        Return word & str_ckin & str_mfactorInput & str_fosc & str_mfactor & str_ckout & str_plls & str_N2 & str_N31 & str_f3Value & str_newOutput & free_run

    End Function

    ''' <summary>
    ''' freqHz is in Hz. Long / Long gives a Double in VB, so nothing is truncated. For example, CKIN 1
    ''' at 19440000 prints "  CKIN1: 19.440000".
    ''' </summary>
    Private Shared Function WriteMHz(ByVal isinput As Boolean, ByVal order As Integer, ByVal freqHz As Long) As String
        Dim arr As String()
        ' The two branches differ only in the CKIN or CKOUT label prefix.
        If isinput = True Then

            arr = {
                "  CKIN",
                order.ToString(),
                ": ",
                (freqHz / 1000000).ToString("f6"),
                vbCrLf
            }

            Return (String.Join("", arr))

        Else

            arr = {
                "  CKOUT",
                order.ToString(),
                ": ",
                (freqHz / 1000000).ToString("f6"),
                vbCrLf
            }

            Return String.Join("", arr)

        End If
    End Function

    ''' <summary>
    ''' The resolution is N1_HS divided by fosc, in seconds, shown in ns with four decimals. For
    ''' example, N1_HS = 4 and fosc = 5000000000 Hz give 0.8 ns, printed as "0.8000 ns". No return
    ''' type is declared, so callers receive the string as Object.
    ''' </summary>
    Public Shared Function WritePhaseOffsetResolution(ByVal N1_HS As Integer, ByVal fosc As Long)

        ' Integer divided by Long with / is a floating-point division, so small ratios are not
        ' truncated to zero.
        Dim poResolution As Double = N1_HS / fosc

        Dim arr As String() = {
            "Phase Offset Resolution for Independent Skew: ",
            (poResolution * 1000000000).ToString("f4"),
            " ns",
            vbCrLf,
            vbCrLf
        }
        Return (String.Join("", arr))

    End Function


#End Region

#Region "New Class and Region for Data"
    ''' <summary>
    ''' Both device objects are created with the instance. dut serves register-based chips, and it
    ''' is opened only by Open for those chip types. dutPin is opened for every chip type.
    ''' </summary>
    Public dut As New PrecisionClock.PrecisionClk()
    Public dutPin As New PrecisionClock.PrecisionClkPin()

#End Region

#Region "Private Fields"

    ''' <summary>
    ''' Filled by CheckEVBConnectivity from the board EEPROM and exposed by CurrentEVBType.
    ''' </summary>
    Private evbType As PrecisionClockEVB.EEPROM.EVBType
    ''' <summary>
    ''' Set by Open when dut was opened. It decides whether CheckDeviceControl probes the chip,
    ''' whether the phase offset is shown, and which branch WritePinAndRegDefaults takes.
    ''' </summary>
    Private hasRegisters As Boolean
    ''' <summary>
    ''' Records the last value passed to SetCSOutputEnableBits, exposed by IsAutoselSetToManual.
    ''' </summary>
    Private isAutoselManual As Boolean
    ''' <summary>
    ''' Stored by CheckEVBConnectivity only when allowUpdate is True. It is then used by Open,
    ''' ConfigureCPLD and the low-level reads to find the board.
    ''' </summary>
    Private serialNumber As String
    ''' <summary>
    ''' Starts as a register-based type, so dut is the default target until SetChipType changes it.
    ''' </summary>
    Private chipType As ChipTypeOption = ChipTypeOption.Si5338

#End Region

#Region "Public Fields from the Gven Methods"
    ''' <summary>
    ''' Copied from the plan by GetFreqPlanFromDevice (except in the branch for the single separate
    ''' chip type), then read by WriteFreqPlanAnswerWithMembers.
    ''' </summary>
    Public useFsync As Boolean
    ''' <summary>
    ''' When False, WriteSetting and WriteSettingPin do nothing, and CheckEVBConnectivity returns
    ''' success without contacting the board.
    ''' </summary>
    Public allowUpdate As Boolean


    ''' <summary>
    ''' Plan read from a register-based chip. It is used by the report, part number, phase offset
    ''' and lock range, and it is written back by SetFreqPlanInDevice.
    ''' </summary>
    Public planAnswer As FrequencyPlanValuesM
    ''' <summary>
    ''' Set by the caller. GetFreqPlanFromDevice may raise inputCount to 2 when the plan uses free
    ''' run.
    ''' </summary>
    Public inputCount As Integer
    Public outputCount As Integer
    ''' <summary>
    ''' Bandwidth choices for the current plan. SetFreqPlanInDevice writes the last item's code,
    ''' which the bandwidth report prints first.
    ''' </summary>
    Public planAnswerBW As LoopBandwidthValues
    Public planAnswerSi5316 As FrequencyPlanValuesSi5316
    Public planAnswerPin As FrequencyPlanValuesPin
    Public planAnswerDiv34 As Div34Values

#End Region

#Region "New Methods"

    ''' <summary>
    ''' Confirms a register-based chip answers by reading all 256 addresses. It fails when 255 or
    ''' more of them read 0, or 255 or more read 255. Chips without registers pass at once, with no
    ''' connection made.
    ''' </summary>
    Public Function CheckDeviceControl() As Boolean

        ' This opens its own low-level connection by serial number, so the dut field's state is
        ' not touched.
        Dim lowLevel As PrecisionClock.PrecisionClkLowLevel


        ' Check that we do have registers on this part.

        If Me.hasRegisters = False Then

            Return True

        End If
        ' Created before the Try so the Finally block can always close it, including when Open
        ' throws.
        lowLevel = New PrecisionClock.PrecisionClkLowLevel
        Dim countZeroBytes As Integer = 0
        Dim countAllOnesBytes As Integer = 0
        Try
            lowLevel.Open(serialNumber)

            For addr As Integer = 0 To 255

                lowLevel.SetAddress(addr)

                ' Values other than 0 and 255 count toward neither total.
                Select Case lowLevel.Read()

                    Case 0

                        countZeroBytes += 1

                    Case 255

                        countAllOnesBytes += 1

                End Select

            Next addr


            ' Out of the 256 addresses read, 255 or more reads of 0 counts as no device, so a
            ' single differing byte is enough to pass. countZeroBytes is incremented for each
            ' read of 0.
            If countZeroBytes >= 255 Then

                RaiseEvent CreatedErrorMsg("Cannot access the clock device.", New MCUInterface.CommunicationException("The device is returning all zeros when it was being read. Check that the device is connected correctly and powered on."))

                Return False

            End If

            ' Same limit as above, but for reads of 255.
            If countAllOnesBytes >= 255 Then

                RaiseEvent CreatedErrorMsg("Cannot access the clock device.", New MCUInterface.CommunicationException("The device is returning all ones when it was being read. Check that the device is connected correctly and powered on."))

                Return False

            End If

            ' Returning from inside the Try still runs the Finally block, so the connection is
            ' closed on success too.
            Return True
        Catch ex As Exception

            RaiseEvent CreatedErrorMsg("Cannot verify the actual clock device.", ex)

        Finally
            lowLevel.Close()
        End Try

        ' This is reached only after the Catch.
        Return False
    End Function

    ''' <summary>
    ''' Writes fixed bit masks into the board's control registers 2, 4 and 8 through a CPLD
    ''' connection opened by serial number. It returns False and raises CreatedErrorMsg if any step
    ''' throws, and the connection is closed either way.
    ''' </summary>
    Public Function ConfigureCPLD() As Boolean
        Dim CPLD_REG2 As Byte = &HC0    ' SETS CUSTOM CLOCK ENABLE
        Dim CPLD_REG4 As Byte = &H10    ' DEVICE RESET
        Dim CPLD_REG8 As Byte = &H10    ' DEVICE RESET

        ' Created outside the Try so the Finally block can close it even when Open fails.
        Dim cpld As New CPLD()

        Try

            cpld.Open(Me.serialNumber)

            ' Enable the font panel reset to go, and custom clock.
            ' We don't assert the reset because other components on that EVB
            ' might be sharing the reset line, and require to be active low while this code is open so that the part being tested by this code is held in reset.

            If chipType = ChipTypeOption.Si5379 Or chipType = ChipTypeOption.Si5366 Or chipType = ChipTypeOption.Si5364 Or chipType = ChipTypeOption.Si5377 Or chipType = ChipTypeOption.Si5338 Or chipType = ChipTypeOption.Si5382 Or chipType = ChipTypeOption.Si5378 Then
                ' Register-based chip types set the register-2 mask bits, and every other type
                ' clears the same bits.
                cpld.SetDigitalBits(2, CPLD_REG2)
            Else
                cpld.ClearDigitalBits(2, CPLD_REG2)
            End If

            ' The same mask value is set in register 4 and cleared in register 8, after register 2
            ' has been handled.
            cpld.SetDigitalBits(4, CPLD_REG4)
            cpld.ClearDigitalBits(8, CPLD_REG8)
            Return True

        Catch ex As Exception

            RaiseEvent CreatedErrorMsg("Cannot verify the connection with the EVB or the device.", ex)

            Return False

        Finally

            cpld.Close()

        End Try

    End Function

    ''' <summary>
    ''' Stores the serial number, probes the board, reads its type from the EEPROM and checks that
    ''' type against the selected chip type. With allowUpdate False, it returns EverythingIsFine
    ''' without storing the serial number or touching hardware.
    ''' </summary>
    Public Function CheckEVBConnectivity(ByVal SN As String) As EVBStatusType
        Dim clockOK As Boolean = False

        If Me.allowUpdate = False Then

            Return EVBStatusType.EverythingIsFine ' The question doesn't matter.

        End If

        ' Stored before the probe, so a later Open uses this serial number even if the probe
        ' fails.
        Me.serialNumber = SN

        Try

            ' Serves as a reachability check: its result is ignored, and only whether it throws
            ' matters.
            SerialNumberDevice.ReadSerialNumberDevice(Me.serialNumber, 2)

        Catch ex As Exception

            RaiseEvent CreatedErrorMsg("Cannot verify the connection with the EVB.", ex)

            Return EVBStatusType.CannotCommunicateWithEVB

        End Try

        Try

            ' An EEPROM failure is reported as a communication failure, the same status as a
            ' failed probe.
            Dim evbEeprom As New EEPROM(Me.serialNumber, 0)

            Me.evbType = evbEeprom.ReadEVBVersion()

        Catch ex As Exception

            RaiseEvent CreatedErrorMsg("Cannot connect with the EEPROM.", ex)

            Return EVBStatusType.CannotCommunicateWithEVB

        End Try

        ' Do the full model check.

        If Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Undefined Then

            ' Don't complain for now.

            Return EVBStatusType.EVBInfoNotAvailable

        End If
        ' Each board type accepts a fixed set of chip types, and several chip types appear under
        ' more than one board type. A board type not listed in this chain leaves clockOK False, so
        ' it is reported as a mismatch.
        If Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si5347_48 Then
            ' In VB the first = is the assignment and each later = is a comparison, so clockOK
            ' receives the Or of the comparisons.
            clockOK = Me.chipType = ChipTypeOption.Si5316 Or Me.chipType = ChipTypeOption.Si5367 Or Me.chipType = ChipTypeOption.Si5368 Or Me.chipType = ChipTypeOption.Si5366 Or Me.chipType = ChipTypeOption.Si5364

        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si5340_41 Then
            clockOK = (Me.chipType = ChipTypeOption.Si5365 Or Me.chipType = ChipTypeOption.Si5369 Or Me.chipType = ChipTypeOption.Si5377 Or Me.chipType = ChipTypeOption.Si5338)
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si5316 Then
            clockOK = (Me.chipType = ChipTypeOption.Si5316)
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si53345 Then
            clockOK = Me.chipType = ChipTypeOption.Si5379
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si531668 Then
            clockOK = Me.chipType = ChipTypeOption.Si5367 Or Me.chipType = ChipTypeOption.Si5368
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si534164 Then
            clockOK = Me.chipType = ChipTypeOption.Si5366 Or Me.chipType = ChipTypeOption.Si5364
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si534566 Then
            clockOK = (Me.chipType = ChipTypeOption.Si5365 Or Me.chipType = ChipTypeOption.Si5369)
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si53796 Then
            clockOK = (Me.chipType = ChipTypeOption.Si5377 Or Me.chipType = ChipTypeOption.Si5338)
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si53778 Then
            clockOK = (Me.chipType = ChipTypeOption.Si5382)
        ElseIf Me.evbType = PrecisionClockEVB.EEPROM.EVBType.Si5378_9 Then
            clockOK = (Me.chipType = ChipTypeOption.Si5378)
        End If

        If clockOK = False Then
            Return EVBStatusType.EVBTypeDoesNotMatchUserChipType

        Else

            Return EVBStatusType.EverythingIsFine

        End If

    End Function

    ''' <summary>
    ''' Returns the DIV34 list only for pin-configured chips that have a divider result.
    ''' Register-based chips, the single separate chip type, and a Nothing planAnswerDiv34 (before
    ''' GetFreqPlanFromDevice has run the pin branch) all give an empty string.
    ''' </summary>
    Public Function CreateDiv34AnswerWithMembers() As String

        If Me.chipType = ChipTypeOption.Si5379 Or
            Me.chipType = ChipTypeOption.Si5366 Or
            Me.chipType = ChipTypeOption.Si5364 Or
            Me.chipType = ChipTypeOption.Si5377 Or
            Me.chipType = ChipTypeOption.Si5338 Or
            Me.chipType = ChipTypeOption.Si5382 Or
            Me.chipType = ChipTypeOption.Si5378 Then

            Return ""

        Else

            If Me.chipType = ChipTypeOption.Si5316 Then
                Return ""
            End If

            If Me.planAnswerDiv34 Is Nothing Then
                Return ""
            End If

            Return Glue.CreateDIV34Answer(Me.planAnswerDiv34)

        End If

    End Function

    ''' <summary>
    ''' Returns an empty string until GetFreqPlanFromDevice has stored planAnswerBW.
    ''' </summary>
    Public Function CreateLoopBWAnswerWithMembers() As String

        If Me.planAnswerBW Is Nothing Then

            Return ""

        End If

        Return Glue.CreateLoopBWAnswer(Me.chipType, Me.planAnswerBW)

    End Function

    ''' <summary>
    ''' Only register-based chips get a part-number line. CurrentChipType returns the same chipType
    ''' checked here, and planAnswer must already hold a plan.
    ''' </summary>
    Public Function CreatePartNumberWithMembers() As String

        If Me.chipType = ChipTypeOption.Si5379 Or
            Me.chipType = ChipTypeOption.Si5366 Or
            Me.chipType = ChipTypeOption.Si5364 Or
            Me.chipType = ChipTypeOption.Si5377 Or
            Me.chipType = ChipTypeOption.Si5338 Or
            Me.chipType = ChipTypeOption.Si5382 Or
            Me.chipType = ChipTypeOption.Si5378 Then

            Return Glue.CreatePartNumber(Me.CurrentChipType, Me.planAnswer)

        Else
            Return ""

        End If


    End Function

    ''' <summary>
    ''' Based on the current input/output counts determined, sets the correct registers to properly enable the necessary outputs
    ''' and disable the unnecessary outputs using the current part type.
    ''' </summary>
    Private Function EnableInputsAndOutputs()
        ' Based on counts, set the CKIN and CKOUT Prescaler and Enable registers.
        If Me.chipType = ChipTypeOption.Si5379 Then

            ' For this chip type, the same two settings are written whatever the input and output
            ' counts are.
            Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
            Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)

        ElseIf Me.chipType = ChipTypeOption.Si5366 Or Me.chipType = ChipTypeOption.Si5364 Or Me.chipType = ChipTypeOption.Si5382 Then

            ' XAXB_EXTCLK_EN is always written as 0. CKIN4_EN becomes 1 for a single input and 0
            ' for any other count.
            If Me.inputCount = 1 Then
                Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN4_EN, 1)

            Else
                Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN4_EN, 0)

            End If

            ' Only CKOUT5 settings change with the count: CKOUT5_EN is 1 for one output and 0
            ' otherwise, and CKOUT5_OE is always 0.
            If Me.outputCount = 1 Then
                ' Using CKOUT1 only.
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 1)

            Else

                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 0)

            End If

        Else

            ' The CKIN4, CKIN3 and CKIN2 enables are set to 1 for inputs beyond inputCount. A
            ' count of 1 writes 1,1,1, a count of 2 writes 0,1,1, a count of 3 writes 0,0,1, and
            ' any other value writes 0,0,0.
            If Me.inputCount = 1 Then
                Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN4_EN, 1)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN3_EN, 1)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN2_EN, 1)

            ElseIf Me.inputCount = 2 Then

                Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN4_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN3_EN, 1)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN2_EN, 1)

            ElseIf Me.inputCount = 3 Then

                Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN4_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN3_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN2_EN, 1)

            Else
                Me.dut.WriteSetting(PrecisionClockSettingType.XAXB_EXTCLK_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN4_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN3_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKIN2_EN, 0)
            End If


            ' CKOUT5_OE is always 0. As outputCount rises from 1, the next setting in the sequence
            ' CKOUT5_EN, CKOUT2_OE, CKOUT2_EN, CKOUT1 changes from 1 to 0. For example, a count of
            ' 3 gives EN5 = 0, OE2 = 0, EN2 = 1 and CKOUT1 = 1.
            If Me.outputCount = 1 Then

                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 1)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_OE, 1)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_EN, 1)
                ' For this one chip type, the CKOUT1 value goes to the output-enable setting
                ' instead of the enable setting. The same swap is made in every count branch
                ' below.
                If chipType = ChipTypeOption.Si5377 Then
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_OE, 1)
                Else
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_EN, 1)
                End If

            ElseIf Me.outputCount = 2 Then

                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_OE, 1)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_EN, 1)
                If chipType = ChipTypeOption.Si5377 Then
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_OE, 1)
                Else
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_EN, 1)
                End If

            ElseIf Me.outputCount = 3 Then
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_EN, 1)
                If chipType = ChipTypeOption.Si5377 Then
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_OE, 1)
                Else
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_EN, 1)
                End If
            ElseIf Me.outputCount = 4 Then
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_EN, 0)
                If chipType = ChipTypeOption.Si5377 Then
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_OE, 1)
                Else
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_EN, 1)
                End If
            Else

                ' Covers five outputs and any other value, including 0. It is the only branch that
                ' writes 0 to CKOUT1.
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT5_EN, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_OE, 0)
                Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT2_EN, 0)

                If chipType = ChipTypeOption.Si5377 Then
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_OE, 0)
                Else
                    Me.dut.WriteSetting(PrecisionClockSettingType.CKOUT1_EN, 0)
                End If


            End If

        End If

    End Function

    ''' <summary>
    ''' A DUT variable must be set prior to calling this method.
    ''' Also, the biggest output frequency must be set before calling this method.
    ''' </summary>
    ''' <param name="finHz"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFreqPlanFromDevice(ByVal finHz As Long) As String

        ' Register-based chips read the plan through dut, compute bandwidths, program the input
        ' and output enables, and return the plan, bandwidth, lock-range and phase-offset text.
        ' The single separate chip type and the other pin-configured chips read through dutPin
        ' instead. The separate type builds no DIV34 list and leaves useFsync unchanged.
        If Me.chipType = ChipTypeOption.Si5379 Or
           Me.chipType = ChipTypeOption.Si5366 Or
           Me.chipType = ChipTypeOption.Si5364 Or
           Me.chipType = ChipTypeOption.Si5377 Or
           Me.chipType = ChipTypeOption.Si5338 Or
           Me.chipType = ChipTypeOption.Si5382 Or
           Me.chipType = ChipTypeOption.Si5378 Then

            ' Overwrites planAnswer on every call. The bandwidths, counts and report below all
            ' read this new value.
            Me.planAnswer = Me.dut.GetFrequencies(finHz, True, True)
            Me.planAnswerBW = (New LoopBandwidth(Me.chipType)).CalculateBandwidths(Me.planAnswer)
            Dim lr As New LockRange(Me.chipType)
            ' Must be copied before WriteFreqPlanAnswerWithMembers runs, because the report's
            ' frame-sync labels come from useFsync.
            Me.useFsync = Me.planAnswer.useFSYNC

            ' Free run needs at least two inputs. For example, inputCount 1 becomes 2, so the
            ' report lists CKIN2, and CKIN4_EN is written as 0 on the three-type path. The change
            ' stays in the public field.
            If Me.planAnswer.useFreeRun = True And Me.inputCount < 2 Then
                Me.inputCount = 2
            End If
            ' Programs the chip's input and output enables as part of reading the plan, so this
            ' read path also writes to the device.
            Me.EnableInputsAndOutputs()
            ' Concatenates the plan report, bandwidth list, lock range and phase-offset
            ' resolution, in that order.
            Return Me.WriteFreqPlanAnswerWithMembers() & Me.CreateLoopBWAnswerWithMembers() & lr.FindRange(Me.inputCount, Me.outputCount, Me.planAnswer).ToString() &
                                                         Me.WritePhaseOffsetResolutionWithMembers()
        ElseIf Me.chipType = ChipTypeOption.Si5316 Then
            Dim bw As New LoopBandwidth(Me.chipType)
            ' This chip type has its own plan object, and it is formatted by that object's
            ' ToString instead of a shared writer.
            Me.planAnswerSi5316 = Me.dutPin.GetFrequenciesSi5316()
            Me.planAnswerBW = bw.CalculateBandwidths(Me.planAnswerSi5316)
            Dim lr As New LockRange(ChipTypeOption.Si5316)

            Return "Frequency Plan" + vbCrLf + vbCrLf & Me.planAnswerSi5316.ToString() & Me.CreateLoopBWAnswerWithMembers() & lr.FindRange(Me.planAnswerSi5316).ToString()

        Else
            Dim bw As New LoopBandwidth(Me.chipType)
            ' Pin-configured plans also decide useFsync, which WriteFreqPlanAnswer reads to label
            ' the fifth output.
            Me.planAnswerPin = Me.dutPin.GetFrequencies()
            Me.useFsync = Me.planAnswerPin.useFSYNC
            Me.planAnswerBW = bw.CalculateBandwidths(Me.planAnswerPin)

            Dim div34 As New Div34(Me.chipType)
            Dim lr As New LockRange(Me.chipType)

            ' The divider options are stored in planAnswerDiv34 so CreateDiv34AnswerWithMembers
            ' can append them below.
            Me.planAnswerDiv34 = div34.FindDividers(Me.planAnswerPin, False)

            'Have different case types based on if Fsync is set
            Return Me.WriteFreqPlanAnswerWithMembers() & Me.CreateLoopBWAnswerWithMembers() & lr.FindRange(Me.planAnswerPin).ToString() &
                                                         Me.CreateDiv34AnswerWithMembers()

        End If

    End Function

    ''' <summary>
    ''' Fills a combo box from the setting's description. The label is the short name, and the
    ''' tooltip is the long name, the first register address and an optional description. Each
    ''' option appears as "text = 0xN", where N is the option index in hex, so index 10 shows "0xA".
    ''' </summary>
    Public Sub LoadControl(ByVal [type] As PrecisionClockSettingType, ByRef ctl As ctlComboBox)

        Dim info As ChipConfiguration.settingType = Me.dut.GetSettingInformation([type].ToString())
        ctl.ControlText = info.name.ToString()
        Dim toolTip As String = info.longName.ToString() & " (Register " & info.GetregisterAt(0).addr.ToString() & ")"

        If info.HasgeneralDescription() Then
            toolTip = toolTip & " - " & info.generalDescription.ToString()
        End If

        ctl.ControlToolTip = toolTip

        ' The check uses optionInformationCount, but the loop bound is
        ' optionInformation.optionCount. When no option information exists, one placeholder item
        ' is added and selected.
        If info.optionInformationCount > 0 Then
            For i As Integer = 0 To info.optionInformation.optionCount - 1
                ctl.AddItem(info.optionInformation.GetoptionAt(i).shortDescription.ToString() & " = 0x" & i.ToString("X"))
            Next
        Else
            ctl.AddItem("settings not loaded")
            ctl.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Number boxes get only the label and tooltip, with no item list.
    ''' </summary>
    Public Sub LoadControl(ByVal [type] As PrecisionClockSettingType, ByRef ctl As ctlNumberBox)

        Dim info As ChipConfiguration.settingType = Me.dut.GetSettingInformation([type].ToString())
        ctl.ControlText = info.name.ToString()
        Dim toolTip As String = info.longName.ToString() & " (Register " & info.GetregisterAt(0).addr.ToString() & ")"

        If info.HasgeneralDescription() Then
            toolTip = toolTip & " - " & info.generalDescription.ToString()
        End If

        ctl.ControlToolTip = toolTip

    End Sub

    ''' <summary>
    ''' LEDs use the same label and tooltip text, set through their LED properties.
    ''' </summary>
    Public Sub LoadControl(ByVal [type] As PrecisionClockSettingType, ByRef ctl As LEDControl)

        Dim info As ChipConfiguration.settingType = Me.dut.GetSettingInformation([type].ToString())
        ctl.LEDText = info.name.ToString()
        Dim toolTip As String = info.longName.ToString() & " (Register " & info.GetregisterAt(0).addr.ToString() & ")"

        If info.HasgeneralDescription() Then
            toolTip = toolTip & " - " & info.generalDescription.ToString()
        End If

        ctl.LEDToolTipText = toolTip

    End Sub

    ''' <summary>
    ''' A plain CheckBox has no tooltip of its own, so the text is registered on the ToolTip
    ''' component passed in.
    ''' </summary>
    Public Sub LoadControl(ByVal [type] As PrecisionClockSettingType, ByRef ctl As CheckBox, ByRef tt As ToolTip)

        Dim info As ChipConfiguration.settingType = Me.dut.GetSettingInformation([type].ToString())
        ctl.Text = info.name.ToString()
        Dim toolTip As String = info.longName.ToString() & " (Register " & info.GetregisterAt(0).addr.ToString() & ")"

        If info.HasgeneralDescription() Then
            toolTip = toolTip & " - " & info.generalDescription.ToString()
        End If

        tt.SetToolTip(ctl, toolTip)

    End Sub

    ''' <summary>
    ''' Fills a combo box from a pin description, with items keyed by option name. The display text
    ''' is "description = name" when the option has a description, otherwise "pin=option" with no
    ''' spaces.
    ''' </summary>
    Public Sub LoadControlPin(ByVal [type] As String, ByRef ctl As ctlComboBoxIndexByString)

        Dim info As ChipConfiguration.pinDescriptionType = Me.dutPin.GetPinDescription([type])
        ctl.ControlText = info.name.ToString()
        Dim toolTip As String = info.longName.ToString() & " (Pin " & info.pinNumber.ToString() & ")"

        If info.HasgeneralDescription() Then
            toolTip = toolTip & " - " & info.generalDescription.ToString()
        End If

        ctl.ControlToolTip = toolTip

        If info.pinOptionCount > 0 Then
            For i As Integer = 0 To info.pinOptionCount - 1
                Dim pinOption As ChipConfiguration.pinOptionType = info.GetpinOptionAt(i)
                If pinOption.Hasdescription() Then
                    ctl.AddItem(pinOption.name.ToString(), pinOption.description.ToString() & " = " & pinOption.name.ToString())
                Else
                    ctl.AddItem(pinOption.name.ToString(), info.name.ToString() & "=" & pinOption.name.ToString())
                End If
            Next
        Else
            ' The placeholder uses the key "NA" and is selected, so the control shows it at once.
            ctl.AddItem("NA", "settings not loaded")
            ctl.SelectedIndex = 0
        End If

    End Sub

    Public Sub LoadControlPin(ByVal [type] As String, ByRef ctl As LEDControl)

        Dim info As ChipConfiguration.pinDescriptionType = Me.dutPin.GetPinDescription([type])
        ctl.LEDText = info.name.ToString()
        Dim toolTip As String = info.longName.ToString() & " (Pin " & info.pinNumber.ToString() & ")"

        If info.HasgeneralDescription() Then
            toolTip = toolTip & " - " & info.generalDescription.ToString()
        End If

        ctl.LEDToolTipText = toolTip

    End Sub

    ''' <summary>
    ''' Opens dutPin for every chip type, and opens dut only for the register-based types, which
    ''' then set hasRegisters. chipType and serialNumber must be set first, because both Open calls
    ''' use them.
    ''' </summary>
    Public Sub Open(ByVal connect As Boolean, ByVal resetInternalRegisterMap As Boolean)

        Me.dutPin.Open(connect, Me.chipType, Me.serialNumber)
        ' Cleared before the Select so that a previously opened register-based type cannot leave
        ' it True for a pin-only chip.
        Me.hasRegisters = False

        Select Case Me.chipType
            Case ChipTypeOption.Si5366
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
            Case ChipTypeOption.Si5364
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
            Case ChipTypeOption.Si5377
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
            Case ChipTypeOption.Si5338
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
            Case ChipTypeOption.Si5379
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
            Case ChipTypeOption.Si5382
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
            Case ChipTypeOption.Si5378
                Me.dut.Open(connect, Me.chipType, Me.serialNumber)
                Me.hasRegisters = True
        End Select

        ' The reset map is written only when a register-based chip is open and the caller asks for
        ' it. Each address/value pair is written in file order.
        If Me.hasRegisters And resetInternalRegisterMap Then

            ' The map is read from a resource embedded in the assembly that defines Identifier.
            ' GetManifestResourceStream returns Nothing if the name does not match exactly, and
            ' StreamReader then throws.
            Dim regMap As RegisterMap = DUTBase.GenericReadRegisterMapTextFile(New StreamReader(System.Reflection.Assembly.GetAssembly((New PrecisionClockEVB.Identifier()).GetType()).GetManifestResourceStream("PrecisionClockEVB.5368_reset_regMap_all_5jun.txt")))

            For i As Integer = 0 To regMap.Count - 1
                Me.dut.WriteRegister(regMap.Address(i), regMap.Register(i))
            Next

        End If

    End Sub

    Public Function ReadStatusRegisters() As Byte()

        ' VB gives the upper bound, so status(4) holds five bytes. With auto-increment they are
        ' addresses 128 to 132.
        Dim status(4) As Byte
        Dim lowLevel As New PrecisionClock.PrecisionClkLowLevel()

        ' Unlike CheckDeviceControl, this raises no event: exceptions reach the caller after
        ' Finally closes the connection.
        Try

            lowLevel.Open(Me.serialNumber)
            lowLevel.SetAddress(128)

            For i As Integer = 0 To status.Length - 1
                status(i) = lowLevel.ReadAndIncrement()
            Next

            Return status

        Catch ex As Exception

            Throw ex

        Finally

            lowLevel.Close()

        End Try

    End Function

    ''' <summary>
    ''' Drives RSTb low for 200 ms, then high, then waits another 200 ms, so the calling thread is
    ''' blocked for about 400 ms.
    ''' </summary>
    Public Sub ResetDeviceViaPin()

        Me.dutPin.SetPin("RSTb", "0")
        Thread.Sleep(200)
        Me.dutPin.SetPin("RSTb", "1")
        Thread.Sleep(200)

    End Sub

    ''' <summary>
    ''' Writes the same value to both CS output-enable pins, then records it. Because allowException
    ''' is True, a failed pin write is reported through CreatedErrorMsg instead of thrown, and
    ''' isAutoselManual is updated anyway. It is also updated when allowUpdate is False and no pin
    ''' is written.
    ''' </summary>
    Public Function SetCSOutputEnableBits(ByVal enable As Boolean)

        Try

            If enable Then
                Me.WriteSettingPin("cs0_output_enable", "1", True)
                Me.WriteSettingPin("cs1_output_enable", "1", True)
            Else
                Me.WriteSettingPin("cs0_output_enable", "0", True)
                Me.WriteSettingPin("cs1_output_enable", "0", True)
            End If

            Me.isAutoselManual = enable

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Pins are always written. Register writes happen only for the chip types listed here, a
    ''' narrower list than the one Open uses to set hasRegisters.
    ''' </summary>
    Public Sub WriteAllSettings()

        Me.dutPin.WriteAllPins()

        If Me.chipType = ChipTypeOption.Si5366 Or Me.chipType = ChipTypeOption.Si5364 Or Me.chipType = ChipTypeOption.Si5377 Or Me.chipType = ChipTypeOption.Si5338 Or Me.chipType = ChipTypeOption.Si5379 Then
            Me.dut.WriteAllRegisters()
        End If

    End Sub

    ''' <summary>
    ''' Writes only when allowUpdate is True and newValue is zero or more. A negative value is
    ''' ignored silently, with no write and no event. Here allowException False rethrows, and True
    ''' reports through CreatedErrorMsg and continues.
    ''' </summary>
    Public Sub WriteSetting(ByVal settingType As PrecisionClockSettingType, ByVal newValue As Integer, ByVal allowException As Boolean)

        Try

            If allowUpdate = True AndAlso newValue >= 0 Then
                Me.dut.WriteSetting(settingType, CType(newValue, ULong))

                RaiseEvent UpdatedSetting(settingType, CType(newValue, ULong))

            End If

        Catch ex As Exception

            If allowException = False Then

                Throw ex

            End If

            RaiseEvent CreatedErrorMsg("Error writing the register-based setting to the device. Setting = " & settingType.ToString(), ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same gate and error handling as WriteSetting, but without a value check: any string is
    ''' passed to SetPin.
    ''' </summary>
    Public Sub WriteSettingPin(ByVal settingType As String, ByVal newValue As String, ByVal allowException As Boolean)

        Try

            If allowUpdate = True Then
                Me.dutPin.SetPin(settingType, newValue)
                RaiseEvent UpdatedSettingPin(settingType, newValue)
            End If

        Catch ex As Exception

            If allowException = False Then

                Throw ex

            End If

            RaiseEvent CreatedErrorMsg("Error writing the pin-based setting to the device. Setting = " & settingType.ToString(), ex)

        End Try

    End Sub

    ''' <summary>
    ''' Writes back the plan and bandwidth stored by GetFreqPlanFromDevice, so that method must have
    ''' run for the same chip type. Each branch selects the last bandwidth item, which the bandwidth
    ''' report lists first. For example, with five items, index 4 is used.
    ''' </summary>
    Public Sub SetFreqPlanInDevice()

        If Me.chipType = ChipTypeOption.Si5379 Or
           Me.chipType = ChipTypeOption.Si5366 Or
           Me.chipType = ChipTypeOption.Si5364 Or
           Me.chipType = ChipTypeOption.Si5377 Or
           Me.chipType = ChipTypeOption.Si5338 Or
           Me.chipType = ChipTypeOption.Si5382 Or
           Me.chipType = ChipTypeOption.Si5378 Then

            ' Enables are programmed before the bandwidth and frequencies are written, using the
            ' current inputCount and outputCount.
            Me.EnableInputsAndOutputs()

            ' Get the number of items in the bandwidth collection and use the last value.
            Me.dut.WriteSettingDecimalFormat(PrecisionClockSettingType.BWSEL_REG, Me.planAnswerBW.GetkItem(Me.planAnswerBW.Count - 1))

            ' Set the Frequency Plan in the device.
            Me.dut.SetFrequencies(Me.planAnswer)
        ElseIf Me.chipType = ChipTypeOption.Si5316 Then
            ' Get the number of items in the bandwidth collection and use the last value.
            Me.dutPin.SetBWSEL(CType(Me.planAnswerBW.GetkItem(Me.planAnswerBW.Count - 1), Byte))

            ' Set the Frequency Plan in the device.
            Me.dutPin.SetFrequencies(Me.planAnswerSi5316)
        Else

            ' Get the number of items in the bandwidth collection and use the last value.
            Me.dutPin.SetBWSEL(CType(Me.planAnswerBW.GetkItem(Me.planAnswerBW.Count - 1), Byte))

            ' Set the Frequency Plan in the device.
            Me.dutPin.SetFrequencies(Me.planAnswerPin)
        End If

    End Sub
    ''' <summary>
    ''' Returns the lock-range text for whichever plan field matches the chip type. That plan must
    ''' already have been stored by GetFreqPlanFromDevice.
    ''' </summary>
    Public Function WriteLockRangeAnswerWithMembers() As String
        'Logic that chooses which function to call
        Dim lr As New LockRange(Me.chipType)

        ' Does not throw exceptions.
        If Me.chipType = ChipTypeOption.Si5379 Or
           Me.chipType = ChipTypeOption.Si5366 Or
           Me.chipType = ChipTypeOption.Si5364 Or
           Me.chipType = ChipTypeOption.Si5377 Or
           Me.chipType = ChipTypeOption.Si5338 Or
           Me.chipType = ChipTypeOption.Si5382 Or
           Me.chipType = ChipTypeOption.Si5378 Then

            Return lr.FindRange(Me.inputCount, Me.outputCount, Me.planAnswer).ToString()


        ElseIf Me.chipType = ChipTypeOption.Si5316 Then

            Return lr.FindRange(Me.planAnswerSi5316).ToString()

        Else

            Return lr.FindRange(Me.planAnswerPin).ToString() ' Does not throw exceptions.

        End If

    End Function

#End Region

#Region "Old and Changed Methods"

    ''' <summary>
    ''' Reads a register setting, raises UpdatedSetting with the raw ULong, then converts it to
    ''' Integer. Here allowException True rethrows, the opposite of WriteSetting. Otherwise, errors
    ''' are reported and 0 is returned.
    ''' </summary>
    Public Function ReadSetting(ByVal settingType As PrecisionClockSettingType, ByVal allowException As Boolean) As Integer

        Dim res As Integer = 0

        Try

            Dim val As ULong = Me.dut.ReadSetting(settingType)

            RaiseEvent UpdatedSetting(settingType, val)

            ' CInt throws OverflowException above Integer.MaxValue. UpdatedSetting has already
            ' fired with the value by then, and the same Catch handles the overflow.
            res = CInt(val)

        Catch ex As Exception

            If allowException = True Then

                Throw ex

            End If

            RaiseEvent CreatedErrorMsg("Error reading the register-based setting from the device. Setting = " & settingType.ToString(), ex)

        End Try

        Return res

    End Function

    ''' <summary>
    ''' Pin counterpart of ReadSetting. It returns an empty string when an error is swallowed, and
    ''' allowException True rethrows.
    ''' </summary>
    Public Function ReadSettingPin(ByVal settingType As String, ByVal allowException As Boolean) As String

        Dim res As String = ""

        Try

            Dim val As String = Me.dutPin.GetPinAsString(settingType)

            RaiseEvent UpdatedSettingPin(settingType, val)

            res = val

        Catch ex As Exception

            If allowException = True Then

                Throw ex

            End If

            RaiseEvent CreatedErrorMsg("Error reading the pin-based setting from the device. Setting = " & settingType.ToString(), ex)

        End Try

        Return res

    End Function

#End Region

#Region "Properties"
    ''' <summary>
    ''' Reads report only dutPin's state. Writes always go to dutPin, and also to dut for the
    ''' register-based chip types.
    ''' </summary>
    Public Property Connected() As Boolean

        Get

            Return Me.dutPin.Connected

        End Get

        Set(ByVal value As Boolean)

            Me.dutPin.Connected = value

            Select Case chipType
                Case ChipTypeOption.Si5366, ChipTypeOption.Si5364, ChipTypeOption.Si5377, ChipTypeOption.Si5338, ChipTypeOption.Si5379, ChipTypeOption.Si5382, ChipTypeOption.Si5378
                    Me.dut.Connected = value
            End Select



        End Set

    End Property
    Public ReadOnly Property CurrentChipType() As ChipTypeOption

        Get

            Return Me.chipType

        End Get


    End Property
    ''' <summary>
    ''' Changes only the field. Open must be called again for the device objects to use the new
    ''' type.
    ''' </summary>
    Public Sub SetChipType(ByVal newChipType As ChipTypeOption)
        Me.chipType = newChipType
    End Sub

    Public ReadOnly Property CurrentEVBType() As PrecisionClockEVB.EEPROM.EVBType

        Get

            Return Me.evbType

        End Get

    End Property

    ''' <summary>
    ''' Reflects the last Open call, and stays False until Open runs.
    ''' </summary>
    Public ReadOnly Property DeviceHasRegisters() As Boolean

        Get

            Return Me.hasRegisters

        End Get

    End Property

    Public ReadOnly Property IsAutoselSetToManual() As Boolean

        Get

            Return Me.isAutoselManual

        End Get

    End Property


    Public ReadOnly Property IsFsyncEnabled() As Boolean

        Get

            ' Register-based chip types read the frame-sync state from dut, and pin-configured
            ' ones from dutPin. One combined enum member and any unlisted type return False.
            Select Case Me.chipType

                ' Return the current setting.
                Case ChipTypeOption.Si5316

                    Return dutPin.IsFsyncEnabled

                Case ChipTypeOption.Si5367

                    Return dutPin.IsFsyncEnabled

                Case ChipTypeOption.Si5368

                    Return dutPin.IsFsyncEnabled

                Case ChipTypeOption.Si5366

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case ChipTypeOption.Si5364

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case ChipTypeOption.Si5365

                    Return dutPin.IsFsyncEnabled

                Case ChipTypeOption.Si5369

                    Return dutPin.IsFsyncEnabled

                Case ChipTypeOption.Si5377

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case ChipTypeOption.Si5338

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case ChipTypeOption.Si5340_41

                    Return False

                Case ChipTypeOption.Si5379

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case ChipTypeOption.Si5382

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case ChipTypeOption.Si5378

                    Return dut.IsFsyncEnabled ' This part has registers.

                Case Else

                    Return False

            End Select

        End Get

    End Property

    ''' <summary>
    ''' Same dispatch as IsFsyncEnabled. WritePinAndRegDefaults uses this value to decide whether
    ''' dutPin register 1 is written.
    ''' </summary>
    Public ReadOnly Property IsNarrowband() As Boolean

        Get

            Select Case Me.chipType

                ' Return the current setting.
                Case ChipTypeOption.Si5316

                    Return dutPin.IsNarrowband

                Case ChipTypeOption.Si5367

                    Return dutPin.IsNarrowband

                Case ChipTypeOption.Si5368

                    Return dutPin.IsNarrowband

                Case ChipTypeOption.Si5366

                    Return dut.IsNarrowband ' This part has registers.

                Case ChipTypeOption.Si5364

                    Return dut.IsNarrowband ' This part has registers.

                Case ChipTypeOption.Si5365

                    Return dutPin.IsNarrowband

                Case ChipTypeOption.Si5369

                    Return dutPin.IsNarrowband

                Case ChipTypeOption.Si5377

                    Return dut.IsNarrowband ' This part has registers.

                Case ChipTypeOption.Si5338

                    Return dut.IsNarrowband ' This part has registers.

                Case ChipTypeOption.Si5340_41

                    Return False

                Case ChipTypeOption.Si5379

                    Return dut.IsNarrowband ' This part has registers.

                Case ChipTypeOption.Si5382

                    Return dut.IsNarrowband ' This part has registers.

                Case ChipTypeOption.Si5378

                    Return dut.IsNarrowband ' This part has registers.

                Case Else

                    Return False

            End Select

        End Get

    End Property


#End Region

#Region "Different methods to create strings"


    ''' <summary>
    ''' Chooses the report writer for the chip type's plan field. The register path passes
    ''' planAnswer's own outputRatios, plus the caller-set counts and useFsync.
    ''' </summary>
    Public Function WriteFreqPlanAnswerWithMembers() As String
        If Me.chipType = ChipTypeOption.Si5379 Or
           Me.chipType = ChipTypeOption.Si5366 Or
           Me.chipType = ChipTypeOption.Si5364 Or
           Me.chipType = ChipTypeOption.Si5377 Or
           Me.chipType = ChipTypeOption.Si5338 Or
           Me.chipType = ChipTypeOption.Si5382 Or
           Me.chipType = ChipTypeOption.Si5378 Then

            Return Glue.WriteFreqPlanAnswer(Me.planAnswer, Me.planAnswer.outputRatios, Me.inputCount, Me.outputCount, Me.useFsync, chipType)

        ElseIf Me.chipType = ChipTypeOption.Si5316 Then

            ' Matches the heading GetFreqPlanFromDevice uses for this chip type, so both produce
            ' the same plan text.
            Return "Frequency Plan" + vbCrLf + vbCrLf & Me.planAnswerSi5316.ToString()

        Else

            Return Glue.WriteFreqPlanAnswer(Me.planAnswerPin, Me.useFsync, chipType)

        End If

    End Function

    Public Function WritePhaseOffsetResolutionWithMembers() As String

        ' Shown only when dut was opened by Open and the chip is not the one excluded type.
        ' planAnswer must then hold N1_HS and fosc.
        Dim showPhaseOffset As Boolean = Me.hasRegisters And (Me.chipType <> ChipTypeOption.Si5379)

        If showPhaseOffset = True Then
            Return Glue.WritePhaseOffsetResolution(Me.planAnswer.N1_HS, Me.planAnswer.fosc)
        Else
            Return ""
        End If
    End Function


#End Region

#Region "Sets registers and pins to 0 or 1"

    ''' <summary>
    ''' First writes zero to dutPin registers 1, 3, 5, 6 and 7. Later writes in each branch override
    ''' some of these: for example, register 3 ends at 0x3 or 0xA3 for pin chips. Chips without
    ''' registers stop after their own table. Register-based chips then write dut registers and
    ''' finish with dutPin registers 2 and 4.
    ''' </summary>
    Public Sub WritePinAndRegDefaults()

        Me.dutPin.WriteRegister(1, 0)
        Me.dutPin.WriteRegister(3, 0)
        Me.dutPin.WriteRegister(5, 0)
        Me.dutPin.WriteRegister(6, 0)
        Me.dutPin.WriteRegister(7, 0)

        ' hasRegisters comes from Open, so Open must have run for this branch choice to match the
        ' chip type.
        If Me.hasRegisters = False Then

            ' A pin-only chip type not listed in this chain keeps only the zero writes above.
            If chipType = ChipTypeOption.Si5316 Then
                Me.dutPin.WriteRegister(2, &H2)
                Me.dutPin.WriteRegister(3, &H3)
                Me.dutPin.WriteRegister(4, &H10)
                Me.dutPin.WriteRegister(7, &H2)
            ElseIf chipType = ChipTypeOption.Si5368 Then
                Me.dutPin.WriteRegister(1, &HC)
                Me.dutPin.WriteRegister(2, &H2)
                Me.dutPin.WriteRegister(3, &H3)
                Me.dutPin.WriteRegister(4, &H10)
            ElseIf chipType = ChipTypeOption.Si5369 Then
                Me.dutPin.WriteRegister(1, &HC)
                Me.dutPin.WriteRegister(2, &H22)
                Me.dutPin.WriteRegister(3, &HA3)
                Me.dutPin.WriteRegister(4, &H10)
            ElseIf chipType = ChipTypeOption.Si5367 Then
                Me.dutPin.WriteRegister(1, &HFC)
                Me.dutPin.WriteRegister(2, &H2)
                Me.dutPin.WriteRegister(3, &H3)
                Me.dutPin.WriteRegister(4, &H1A)
            ElseIf chipType = ChipTypeOption.Si5365 Then
                Me.dutPin.WriteRegister(1, &HFC)
                Me.dutPin.WriteRegister(2, &H22)
                Me.dutPin.WriteRegister(3, &HA3)
                Me.dutPin.WriteRegister(4, &H1A)
            End If

            Return

        End If

        ' Continue if we do have registers on this part.
        ' DISABLE INPUT INTERNALLY TERMINATED.
        If Not (Me.CurrentChipType = ChipTypeOption.Si5379) Then

            Me.dut.WriteRegister(4, &H92)

        End If

        Me.dut.WriteRegister(3, &H15) ' SETS CKIN3 AND CKIN4 TO INPUT MODE, ENABLE
        If Me.CurrentChipType = ChipTypeOption.Si5338 Or Me.CurrentChipType = ChipTypeOption.Si5378 Then
            Me.dut.WriteRegister(12, &HA8) ' CKOUT2 SET TO OUTPUT ONLY, DRIVER OFF
        End If
        If Me.CurrentChipType = ChipTypeOption.Si5382 Or Me.CurrentChipType = ChipTypeOption.Si5378 Then
            Me.dut.WriteRegister(19, &H29) ' ENABLES THE XAXB PIN AND SETS IT TO INPUT
            Me.dut.WriteRegister(137, &H1) 'SETS DON'T CARE BIT
        End If

        ' In narrowband mode, dutPin register 1 keeps the 0 written at the start. The other branch
        ' overwrites it, and registers 2 and 4 get the same values in both branches.
        If Me.IsNarrowband = True Then
            Me.dutPin.WriteRegister(2, &HC0)
            Me.dutPin.WriteRegister(4, &H10)
        Else

            Me.dutPin.WriteRegister(1, &HF0) ' SETS ALL CKOUTS TO NORMAL OE AND ~(NORMAL OE)
            Me.dutPin.WriteRegister(2, &HC0)
            Me.dutPin.WriteRegister(4, &H10)

        End If


    End Sub

#End Region

End Class
