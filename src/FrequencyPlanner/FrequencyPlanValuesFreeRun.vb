Namespace FrequencyPlanner

    ''' <summary>
    ''' A plan exact for CKIN1 whose free-run CKOUT1, made from the XA-XB input, is close to the
    ''' desired one. foutError is in ppm; ratio is the actual free-run CKOUT1 over XA-XB.
    ''' </summary>
    Public Class FrequencyPlanValuesFreeRun

        Public fin As Long
        Public foutUser As Double
        Public foutActual As Double
        Public foutError As Double
        Public ratio As Double
        Public xaxbFreq As Long
        Public f3 As Long
        Public fosc As Long
        Public N1, N1_HS As Long
        Public N2, N2_HS, N2_LS As Long
        Public N31, N32 As Long
        Public NC1_LS As Long
        Public numerator As Long
        Public denominator As Long

    End Class

    Public Class FrequencyPlanListFreeRun
        Inherits FrequencyPlanList(Of FrequencyPlanValuesFreeRun)

        ''' <summary>
        ''' One line a plan, after a header line, in the order of the list.
        ''' </summary>
        Public Sub SaveToCSVFile(ByVal path As String)
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Using writer As New IO.StreamWriter(path)
                writer.WriteLine("CKIN1 (Hz),XA-XB (Hz),Desired CKOUT1 (Hz),Actual CKOUT1 (Hz),Error (ppm),Actual CKOUT1 / XA-XB,f3 (Hz),fosc (Hz),N1,N1_HS,NC1_LS,N2,N2_HS,N2_LS,N31,N32")
                For Each p As FrequencyPlanValuesFreeRun In _plans
                    writer.WriteLine(String.Join(",", New String() {
                        p.fin.ToString(), p.xaxbFreq.ToString(), p.foutUser.ToString("f3", inv), p.foutActual.ToString("f3", inv),
                        p.foutError.ToString("f6", inv), p.ratio.ToString("f6", inv), p.f3.ToString(), p.fosc.ToString(),
                        p.N1.ToString(), p.N1_HS.ToString(), p.NC1_LS.ToString(), p.N2.ToString(), p.N2_HS.ToString(),
                        p.N2_LS.ToString(), p.N31.ToString(), p.N32.ToString()}))
                Next
            End Using
        End Sub

    End Class

End Namespace
