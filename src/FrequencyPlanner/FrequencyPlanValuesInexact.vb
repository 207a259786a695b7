Namespace FrequencyPlanner

    ''' <summary>
    ''' A plan whose CKOUT1 is close to, not equal to, the desired one. foutError is in ppm.
    ''' </summary>
    Public Class FrequencyPlanValuesInexact

        Public fin As Long
        Public foutUser As Double
        Public foutActual As Double
        Public foutError As Double
        Public f3 As Long
        Public fosc As Long
        Public N1, N1_HS As Long
        Public N2, N2_HS, N2_LS As Long
        Public N31 As Long
        Public NC1_LS As Long
        Public numerator As Long
        Public denominator As Long

    End Class

    Public Class FrequencyPlanListInexact
        Inherits FrequencyPlanList(Of FrequencyPlanValuesInexact)

        ''' <summary>
        ''' One line a plan, after a header line, in the order of the list.
        ''' </summary>
        Public Sub SaveToCSVFile(ByVal path As String)
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Using writer As New IO.StreamWriter(path)
                writer.WriteLine("CKIN1 (Hz),Desired CKOUT1 (Hz),Actual CKOUT1 (Hz),Error (ppm),f3 (Hz),fosc (Hz),N1,N1_HS,NC1_LS,N2,N2_HS,N2_LS,N31")
                For Each p As FrequencyPlanValuesInexact In _plans
                    writer.WriteLine(String.Join(",", New String() {
                        p.fin.ToString(), p.foutUser.ToString("f3", inv),
                        p.foutActual.ToString("f3", inv),
                        p.foutError.ToString("f6", inv),
                        p.f3.ToString(), p.fosc.ToString(), p.N1.ToString(), p.N1_HS.ToString(), p.NC1_LS.ToString(),
                        p.N2.ToString(), p.N2_HS.ToString(), p.N2_LS.ToString(), p.N31.ToString()}))
                Next
            End Using
        End Sub

    End Class

End Namespace
