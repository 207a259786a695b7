Namespace FrequencyPlanner

    ''' <summary>
    ''' The loop bandwidths a plan offers: for each, its -3 dB frequency in Hz, the BWSEL register
    ''' value k and, for pin-controlled chips, the BWSEL pin states.
    ''' </summary>
    Public Class LoopBandwidthValues

        Private ReadOnly _f3db As New List(Of Long)
        Private ReadOnly _k As New List(Of Integer)
        Private ReadOnly _bwselPins As New List(Of String)

        Public ReadOnly Property Count() As Integer
            Get
                Return _f3db.Count
            End Get
        End Property

        Public Sub Add(ByVal f3dbHz As Long, ByVal k As Integer, ByVal bwselPins As String)
            _f3db.Add(f3dbHz)
            _k.Add(k)
            _bwselPins.Add(bwselPins)
        End Sub

        Public Function Getf3dbItem(ByVal index As Integer) As Long
            Return _f3db(index)
        End Function

        Public Function GetkItem(ByVal index As Integer) As Integer
            Return _k(index)
        End Function

        Public Function GetBwselPinItem(ByVal index As Integer) As String
            Return _bwselPins(index)
        End Function

    End Class

    ''' <summary>
    ''' The CKOUT3 and CKOUT4 frequencies (Hz) that the DIV34 settings give.
    ''' </summary>
    Public Class Div34Values

        Private ReadOnly _frequencies As New List(Of Long)

        Public ReadOnly Property Count() As Integer
            Get
                Return _frequencies.Count
            End Get
        End Property

        Public Sub Add(ByVal frequencyHz As Long)
            _frequencies.Add(frequencyHz)
        End Sub

        Public Function GetItem_FrequencyHz(ByVal index As Integer) As Long
            Return _frequencies(index)
        End Function

    End Class

End Namespace
