''' <summary>
''' Tests GCD.ComputeGCD_Iterative and the Ratio and RatioList types the planners share. GCD works
''' on magnitudes, returns the other value when one is zero, and returns 0 for two zeros. Reduce
''' divides both parts by it and leaves 0 / 0 as it is. An output list starts at 1 / 1 and accepts
''' index 5, while an input list rejects indexes 0 and 5.
''' </summary>
Public Class RatioTests

    <Fact>
    Public Sub GcdIsEuclidOnMagnitudes()
        Assert.Equal(19440000L, GCD.ComputeGCD_Iterative(155520000L, 19440000L))
        Assert.Equal(6L, GCD.ComputeGCD_Iterative(-12L, 18L))
        Assert.Equal(7L, GCD.ComputeGCD_Iterative(0L, 7L))
        Assert.Equal(0L, GCD.ComputeGCD_Iterative(0L, 0L))
    End Sub

    <Fact>
    Public Sub ReduceDividesByTheGcdAndPrints()
        Dim r As New Ratio(1000, 40)
        r.Reduce()
        Assert.Equal("25 / 1", r.ToString())
        Dim zero As New Ratio(0, 0)
        zero.Reduce()
        Assert.Equal("0 / 0", zero.ToString())
    End Sub

    <Fact>
    Public Sub RatioListStartsAtOneReducesAllAndClonesDeeply()
        Dim outputs As New RatioList(True)
        Assert.Equal("1 / 1", outputs.GetRatio(5).ToString())
        outputs.SetRatio(2, New Ratio(4, 8))
        outputs.SetRatio(5, New Ratio(9, 3))
        outputs.ReduceAll()
        Assert.Equal("1 / 2", outputs.GetRatio(2).ToString())
        Assert.Equal("3 / 1", outputs.GetRatio(5).ToString())

        Dim copy As RatioList = outputs.Clone()
        ' The original keeps 1 / 2, so Clone copies the Ratio objects rather than sharing them.
        copy.GetRatio(2).Numerator = 7
        Assert.Equal("1 / 2", outputs.GetRatio(2).ToString())
        Assert.Equal("3 / 1", copy.GetRatio(5).ToString())
    End Sub

    <Fact>
    Public Sub InputListsHaveNoFifthClock()
        Dim inputs As New RatioList(False)
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() inputs.GetRatio(5))
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() inputs.SetRatio(0, New Ratio(1, 1)))
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() inputs.Clone().GetRatio(5))
    End Sub

End Class
