Namespace FrequencyPlanner

    ''' <summary>
    ''' A ratio of two whole numbers, such as CKOUT2 to CKOUT1. It prints as "numerator / denominator".
    ''' </summary>
    Public Class Ratio

        Public Numerator As Long
        Public Denominator As Long

        Public Sub New(ByVal num As Long, ByVal den As Long)
            Me.Numerator = num
            Me.Denominator = den
        End Sub

        ''' <summary>
        ''' Divides both parts by their greatest common divisor; 0 / 0 stays as it is.
        ''' </summary>
        Public Sub Reduce()
            Dim divisor As Long = GCD.ComputeGCD_Iterative(Me.Numerator, Me.Denominator)
            If divisor > 1 Then
                Me.Numerator \= divisor
                Me.Denominator \= divisor
            End If
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Numerator.ToString() & " / " & Me.Denominator.ToString()
        End Function

    End Class

End Namespace
