Namespace FrequencyPlanner

    ''' <summary>
    ''' The answer of a range check: isFine, or the Feedback that tells the user what is wrong.
    ''' </summary>
    Public Class Status

        Public isFine As Boolean
        Public Feedback As String = ""

    End Class

End Namespace
