Namespace FrequencyPlanner

    Public Class GCD

        ''' <summary>
        ''' Euclid's algorithm on the magnitudes. GCD(a, 0) is a, and GCD(0, 0) is 0.
        ''' </summary>
        Public Shared Function ComputeGCD_Iterative(ByVal a As Long, ByVal b As Long) As Long
            a = Math.Abs(a)
            b = Math.Abs(b)
            Do While b <> 0
                Dim remainder As Long = a Mod b
                a = b
                b = remainder
            Loop
            Return a
        End Function

    End Class

End Namespace
