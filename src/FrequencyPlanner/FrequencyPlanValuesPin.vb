Namespace FrequencyPlanner

    ''' <summary>
    ''' One setting of a pin-controlled chip's frequency table: the FRQSEL and FRQTBL pin states
    ''' that select it and the frequencies (Hz) and dividers it gives. Every CKOUT runs at fout.
    ''' </summary>
    Public Class FrequencyPlanValuesPin

        Public fin As Long
        Public fout As Long
        Public fsyncout As Long
        Public f3 As Long
        Public fosc As Long
        Public multiFactor As String = ""
        Public tableName As String = ""
        Public settingNumber As Integer
        Public FRQSEL As String = ""
        Public FRQTBL As String = ""
        Public useFSYNC As Boolean
        Public N1_HS As Long
        Public NC_LS As Long
        Public N2_HS As Long
        Public N2_LS As Long
        Public N3 As Long

    End Class

End Namespace
