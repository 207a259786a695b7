Namespace FrequencyPlanner

    ''' <summary>
    ''' The Si5316 plans: the FRQSEL band that holds CKIN, and dividers that give CKOUT = CKIN.
    ''' </summary>
    Public Class FrequencyPlanSi5316

        ''' <summary>
        ''' The six FRQSEL bands (Hz), by band index.
        ''' </summary>
        Public Shared ReadOnly BAND_FRQSEL() As String = {"LL", "LM", "LH", "ML", "MM", "MH"}
        Public Shared ReadOnly BAND_MIN_HZ() As Long = {19380000, 38750000, 77500000, 155000000, 310000000, 620000000}
        Public Shared ReadOnly BAND_MAX_HZ() As Long = {22280000, 44560000, 89130000, 178250000, 356500000, 710000000}

        ''' <summary>
        ''' The centre of the lowest band; band i is centred on 2^i times it.
        ''' </summary>
        Public Const NOMINAL_BASE_HZ As Long = 19440000

        Public Shared Function NominalInputHz(ByVal frqsel As String) As Long
            Return NOMINAL_BASE_HZ << Array.IndexOf(BAND_FRQSEL, frqsel)
        End Function

        ''' <summary>
        ''' The plan for CKIN (Hz): fosc = CKIN x N1_HS x NC_LS, the smallest inside the VCO window;
        ''' N3 puts f3 at most twice the widest narrowband loop bandwidth, so every BWSEL setting
        ''' from the widest gives a bandwidth in range, and is even, so that N2_LS = N3 x NC_LS is
        ''' even with N2_HS = N1_HS. Throws where no band holds CKIN.
        ''' </summary>
        Public Function FindSolution(ByVal finHz As Long) As FrequencyPlanValuesSi5316
            Dim band As Integer = Array.FindLastIndex(BAND_MIN_HZ, Function(low) low <= finHz)
            If band < 0 OrElse finHz > BAND_MAX_HZ(band) Then
                Throw New ArgumentOutOfRangeException(NameOf(finHz), finHz, "No FRQSEL band holds CKIN.")
            End If
            For d As Long = CLng(Math.Ceiling(Dspll.FOSC_MIN_HZ / finHz)) To Dspll.FOSC_MAX_HZ \ finHz
                For n1hs As Long = Dspll.HS_DIVIDER_MAX To Dspll.HS_DIVIDER_MIN Step -1
                    Dim ncls As Long = d \ n1hs
                    If d Mod n1hs = 0 AndAlso (ncls = 1 OrElse ncls Mod 2 = 0) Then
                        Dim plan As New FrequencyPlanValuesSi5316() With {
                            .fin = finHz, .FRQSEL = BAND_FRQSEL(band), .bandMinHz = BAND_MIN_HZ(band), .bandMaxHz = BAND_MAX_HZ(band),
                            .N1_HS = n1hs, .NC_LS = ncls, .N2_HS = n1hs,
                            .N3 = 2 * CLng(Math.Ceiling(finHz / (4.0 * Dspll.LOOP_BW_MAX_NARROWBAND_HZ)))}
                        plan.N2_LS = plan.N3 * ncls
                        plan.f3 = CLng(finHz / plan.N3)
                        plan.fosc = finHz * plan.N2_HS * plan.N2_LS \ plan.N3
                        plan.fout = plan.fosc \ (plan.N1_HS * plan.NC_LS)
                        Return plan
                    End If
                Next
            Next
            Throw New ArgumentOutOfRangeException(NameOf(finHz), finHz, "No dividers put fosc inside the VCO window.")
        End Function

    End Class

End Namespace
