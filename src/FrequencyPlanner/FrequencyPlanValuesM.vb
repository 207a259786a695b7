Namespace FrequencyPlanner

    ''' <summary>
    ''' A frequency plan of a register-controlled chip. Frequencies are in Hz; the N values are the
    ''' divider ratios, not register codes.
    ''' </summary>
    Public Class FrequencyPlanValuesM

        Public fin1, fin2, fin3, fin4 As Long
        Public fout1, fout2, fout3, fout4, fout5 As Long
        Public fosc As Long
        Public f3 As Long
        Public numerator As Long = 1
        Public denominator As Long = 1
        Public N1, N1_HS As Long
        Public N2, N2_HS, N2_LS As Long
        Public N31, N32, N33, N34 As Long
        Public NC1_LS, NC2_LS, NC3_LS, NC4_LS, NC5_LS As Long
        Public inputRatios As New RatioList(False)
        Public outputRatios As New RatioList(True)
        Public useFSYNC As Boolean
        Public useNarrowband As Boolean
        Public useFreeRun As Boolean
        Public xaxbFreq As Long

    End Class

    ''' <summary>
    ''' A list of plans, in the order they were added.
    ''' </summary>
    Public Class FrequencyPlanList(Of T)

        Protected ReadOnly _plans As New List(Of T)

        Public ReadOnly Property Count() As Integer
            Get
                Return _plans.Count
            End Get
        End Property

        Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return _plans(index)
            End Get
        End Property

        Public Sub Add(ByVal plan As T)
            _plans.Add(plan)
        End Sub

    End Class

    Public Class FrequencyPlanListM
        Inherits FrequencyPlanList(Of FrequencyPlanValuesM)

        ''' <summary>
        ''' A stable sort: plans with the same f3 keep the order in which they were found.
        ''' </summary>
        Public Sub Sortf3Ascending()
            Dim sorted As List(Of FrequencyPlanValuesM) = _plans.OrderBy(Function(p) p.f3).ToList()
            _plans.Clear()
            _plans.AddRange(sorted)
        End Sub

    End Class

End Namespace
