Namespace FrequencyPlanner

    ''' <summary>
    ''' The Si5316 plan: one FRQSEL band, and CKOUT equal to CKIN. Frequencies are in Hz.
    ''' </summary>
    Public Class FrequencyPlanValuesSi5316

        Public fin As Long
        Public fout As Long
        Public f3 As Long
        Public fosc As Long
        Public FRQSEL As String = ""
        Public bandMinHz As Long
        Public bandMaxHz As Long
        Public N1_HS As Long
        Public NC_LS As Long
        Public N2_HS As Long
        Public N2_LS As Long
        Public N3 As Long

        ''' <summary>
        ''' The plan text: the clocks, f3 and fosc in MHz and GHz, and the FRQSEL band.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "CKIN Frequency (MHz)" & vbCrLf &
                   "  CKIN: " & (Me.fin / 1000000).ToString("f6") & vbCrLf & vbCrLf &
                   "CKOUT Frequency (MHz)" & vbCrLf &
                   "  CKOUT: " & (Me.fout / 1000000).ToString("f6") & vbCrLf & vbCrLf &
                   "fosc: " & (Me.fosc / 1000000000).ToString("f6") & " GHz" & vbCrLf &
                   "f3: " & (Me.f3 / 1000000).ToString("f6") & " MHz" & vbCrLf & vbCrLf &
                   "Device Settings" & vbCrLf &
                   "  FRQSEL[1:0]: " & Me.FRQSEL & " (CKIN " & (Me.bandMinHz / 1000000).ToString("f2") & " to " &
                   (Me.bandMaxHz / 1000000).ToString("f2") & " MHz)" & vbCrLf & vbCrLf
        End Function

    End Class

End Namespace
