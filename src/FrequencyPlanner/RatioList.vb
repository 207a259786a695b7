Namespace FrequencyPlanner

    ''' <summary>
    ''' The ratios of the other clocks to clock 1: indexes 2 to 5 for outputs (CKOUTn to CKOUT1), 2 to
    ''' 4 for inputs (CKINn to CKIN1). Index 1 is clock 1 itself. Every ratio starts as 1 / 1.
    ''' </summary>
    Public Class RatioList

        Private _ratios() As Ratio

        Public Sub New(ByVal isOutput As Boolean)
            Dim last As Integer = If(isOutput, 5, 4)
            ReDim _ratios(last)
            For i As Integer = 1 To last
                _ratios(i) = New Ratio(1, 1)
            Next
        End Sub

        Public Sub SetRatio(ByVal index As Integer, ByVal value As Ratio)
            CheckIndex(index)
            _ratios(index) = value
        End Sub

        Public Function GetRatio(ByVal index As Integer) As Ratio
            CheckIndex(index)
            Return _ratios(index)
        End Function

        Public Sub ReduceAll()
            For i As Integer = 1 To _ratios.Length - 1
                _ratios(i).Reduce()
            Next
        End Sub

        ''' <summary>
        ''' A deep copy: changing a ratio of the copy leaves this list as it is.
        ''' </summary>
        Public Function Clone() As RatioList
            Dim copy As New RatioList(_ratios.Length - 1 = 5)
            For i As Integer = 1 To _ratios.Length - 1
                copy._ratios(i) = New Ratio(_ratios(i).Numerator, _ratios(i).Denominator)
            Next
            Return copy
        End Function

        Private Sub CheckIndex(ByVal index As Integer)
            If index < 1 OrElse index > _ratios.Length - 1 Then
                Throw New ArgumentOutOfRangeException("index", index, "A clock number from 1 to " & (_ratios.Length - 1).ToString() & " is needed.")
            End If
        End Sub

    End Class

End Namespace
