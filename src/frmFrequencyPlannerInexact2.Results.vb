' Exposes the form's computed plan, loop bandwidth values, part number and FSYNC choice as
' read-only properties, and names its panels by index.
Imports FrequencyPlanner
Partial Public Class frmFrequencyPlannerInexact2

    Public ReadOnly Property PlanAnswer As FrequencyPlanValuesM
        Get
            Return _planAnswer
        End Get
    End Property

    Public ReadOnly Property PlanAnswerBW As LoopBandwidthValues
        Get
            Return _planAnswerBW
        End Get
    End Property

    Public ReadOnly Property PartNumber As String
        Get
            Return lblPartNumber.Text
        End Get
    End Property

    ''' <summary>
    ''' Reads the checkbox at call time, so it follows later user changes.
    ''' </summary>
    Public ReadOnly Property UseFsync As Boolean
        Get
            Return cbxEnableFSYNC.Checked
        End Get
    End Property

    ''' <summary>
    ''' Explicit values tie each panel name to a fixed integer, whatever the declaration order.
    ''' </summary>
    Private Enum PanelOption As Integer
        Configuration = 0
        Inputs = 1
        Outputs = 2
        Results = 3
        PossiblePlans = 4
        SearchRefinements = 5
        OtherN3 = 6
        OtherLS = 7
        Ckinrate = 8
    End Enum

End Class
