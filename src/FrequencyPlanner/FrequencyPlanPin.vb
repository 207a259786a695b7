Namespace FrequencyPlanner

    ''' <summary>
    ''' The frequency tables of the pin-controlled chips, read from Data\PinFrequencyTables.csv: one
    ''' row per setting with its table, setting number, frequency type, FRQTBL and FRQSEL pin states
    ''' (FRQSEL3 first, each L, M or H), CKIN in Hz and the dividers N3, N2_HS, N2_LS, N1_HS, NC_LS
    ''' and the frame-sync divider FS_NC_LS. Every frequency is computed from these.
    ''' </summary>
    Public Class FrequencyPlanPin

        Public Enum FrequencyTypeOption
            Datacom
            Sonet
            SonetToDatacom
        End Enum

        Private Const TABLE_RESOURCE As String = "PrecisionClockMgr.PinFrequencyTables.csv"

        Private ReadOnly _tableName As String

        ''' <summary>
        ''' useNarrowbandTable selects the table: True the narrowband one (f3 from 2 kHz to 2 MHz,
        ''' CDCM6208 and LMK04828), False the wideband one (f3 of 10 MHz and more).
        ''' </summary>
        Public Sub New(ByVal useNarrowbandTable As Boolean)
            _tableName = If(useNarrowbandTable, "Narrowband", "Wideband")
        End Sub

        ''' <summary>
        ''' The distinct CKIN frequencies (Hz, ascending) of the settings of this type.
        ''' </summary>
        Public Function GetInputFreqs(ByVal frequencyType As FrequencyTypeOption) As ArrayList
            Dim freqs As New ArrayList()
            For Each cells As String() In Rows()
                Dim fin As Long = CLng(cells(5))
                If cells(2) = frequencyType.ToString() AndAlso Not freqs.Contains(fin) Then freqs.Add(fin)
            Next
            freqs.Sort()
            Return freqs
        End Function

        ''' <summary>
        ''' The plans of every setting of this type and CKIN (Hz), in table order.
        ''' </summary>
        Public Function GetEntries(ByVal frequencyType As FrequencyTypeOption, ByVal fin As Long, ByVal useFsync As Boolean) As ArrayList
            Dim entries As New ArrayList()
            For Each cells As String() In Rows()
                If cells(2) = frequencyType.ToString() AndAlso CLng(cells(5)) = fin Then entries.Add(ToPlan(cells, useFsync))
            Next
            Return entries
        End Function

        ''' <summary>
        ''' The plan of the setting that these FRQSEL and FRQTBL pin states select; Nothing if none.
        ''' </summary>
        Public Function GetEntry(ByVal frqsel As String, ByVal frqtbl As String, ByVal useFsync As Boolean) As FrequencyPlanValuesPin
            For Each cells As String() In Rows()
                If cells(4) = frqsel AndAlso cells(3) = frqtbl Then Return ToPlan(cells, useFsync)
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The rows of the selected table, split into cells.
        ''' </summary>
        Private Iterator Function Rows() As IEnumerable(Of String())
            Using reader As New IO.StreamReader(GetType(FrequencyPlanPin).Assembly.GetManifestResourceStream(TABLE_RESOURCE))
                reader.ReadLine()
                Do While reader.Peek() >= 0
                    Dim cells() As String = reader.ReadLine().Split(","c)
                    If cells(0) = _tableName Then Yield cells
                Loop
            End Using
        End Function

        ''' <summary>
        ''' A row's plan: f3 = CKIN / N3, fosc = f3 x N2_HS x N2_LS, CKOUT = fosc / (N1_HS x NC_LS)
        ''' and, with frame sync, FS_OUT = CKOUT / FS_NC_LS.
        ''' </summary>
        Private Shared Function ToPlan(ByVal cells() As String, ByVal useFsync As Boolean) As FrequencyPlanValuesPin
            Dim plan As New FrequencyPlanValuesPin() With {
                .tableName = cells(0), .settingNumber = CInt(cells(1)), .FRQTBL = cells(3), .FRQSEL = cells(4),
                .fin = CLng(cells(5)), .N3 = CLng(cells(6)), .N2_HS = CLng(cells(7)), .N2_LS = CLng(cells(8)),
                .N1_HS = CLng(cells(9)), .NC_LS = CLng(cells(10)), .useFSYNC = useFsync}
            plan.f3 = plan.fin \ plan.N3
            plan.fosc = plan.f3 * plan.N2_HS * plan.N2_LS
            plan.fout = plan.fosc \ (plan.N1_HS * plan.NC_LS)
            If useFsync Then plan.fsyncout = plan.fout \ CLng(cells(11))
            Dim ratio As New Ratio(plan.fout, plan.fin)
            ratio.Reduce()
            plan.multiFactor = ratio.ToString()
            Return plan
        End Function

    End Class

End Namespace
