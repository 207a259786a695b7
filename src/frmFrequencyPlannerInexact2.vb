' Holds the fixed text, the per-form state and the control declarations of a multi-page frequency
' planner form. The constants supply the window title, a note that the shown ratios are exact, and
' the explanations used when no frequency plan can be found, in a standard and a wideband wording.
' The private fields carry values between pages: inexact-mode flags and details, the chip type,
' the original input count and maximum, the list of inexact plans, a selected index, and the
' chosen plan with its loop bandwidth values. The designer section declares the page panels with
' their Back, Next and Cancel buttons, numeric entry boxes, a rich text answer box and a save
' dialog.
Imports ChipConfiguration
Imports EVB = PrecisionClockEVB.ClockAPI
Imports System.Windows.Forms

Partial Public Class frmFrequencyPlannerInexact2

    Private Const FORM_TITLE As String = "DSPLLsim: Frequency Planner"
    Private Const HINT As String = "Note: These are ratios of integers and are exact."
    ''' <summary>
    ''' Apart from capitalising f3, the wideband variant below differs only in its lower bound for
    ''' the phase comparator frequency, 10 MHz instead of 2 kHz, so a wording change here should be
    ''' repeated there.
    ''' </summary>
    Private Const NO_PLAN_MSG As String = "The most common cause of not being able to find a solution is that all potential solutions would require an F3 that is below 2 kHz.  F3 is defined to be the frequency at the phase comparator and it is equal to the input clock frequency divided by the N3 divider.  If the output-to-input frequency ratio is comprised of large mutually prime numbers, F3 is forced to be low in value. The lower bound for F3 is 2 kHz, so DSPLLsim will not list any solutions with F3 less than 2 kHz."
    Private Const NO_PLAN_MSG_WB As String = "The most common cause of not being able to find a solution is that all potential solutions would require an f3 that is below 10 MHz.  f3 is defined to be the frequency at the phase comparator and it is equal to the input clock frequency divided by the N3 divider.  If the output-to-input frequency ratio is comprised of large mutually prime numbers, f3 is forced to be low in value. For wideband parts, the lower bound for f3 is 10 MHz; so DSPLLsim will not list any solutions with f3 less than 10 MHz."
    ''' <summary>
    ''' Its text is word for word the same as NO_PLAN_MSG2_WB, so an edit to one is not carried over
    ''' to the other.
    ''' </summary>
    Private Const NO_PLAN_MSG2 As String = "Another potential issue is that the frequency resolution of CKIN is limited to 1 Hz.  Entering an input frequency to with more than 1 Hz resolution will cause DSPLLsim to not find a solution.  This can be avoided by rounding the entered value of CKIN to within 1 Hz, while keeping the exact desired input to output frequency ratio.  Note that there is no loss of precision or accuracy using this technique."
    Private Const NO_PLAN_MSG2_WB As String = "Another potential issue is that the frequency resolution of CKIN is limited to 1 Hz.  Entering an input frequency to with more than 1 Hz resolution will cause DSPLLsim to not find a solution.  This can be avoided by rounding the entered value of CKIN to within 1 Hz, while keeping the exact desired input to output frequency ratio.  Note that there is no loss of precision or accuracy using this technique."

    ''' <summary>
    ''' None of these fields is initialised here, so the Booleans start False, the Integers 0, and
    ''' the String and object fields Nothing until code assigns them.
    ''' </summary>
    Private _allowInexact As Boolean
    Private _answers As FrequencyPlanner.FrequencyPlanListInexact
    Private _cameFromCkinrate As Boolean
    Private _cameFromExactMode As Boolean
    Private _chipType As PrecisionClock.ChipTypeOption
    Private _inexactModeDetails As String
    Private _originalInputCount As Integer
    Private _originalInputMax As Integer
    Private _planAnswer As FrequencyPlanner.FrequencyPlanValuesM
    Private _planAnswerBW As FrequencyPlanner.LoopBandwidthValues
    Private _selected As Integer

#Region " Windows Form Designer generated code "

    'Overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on an explicit dispose and only if it was ever
        ' created, since a finalizer-driven call must not touch other managed objects.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own window handle and child controls are
        ' released even when there is no component container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach through Handles clauses, and each field stays Nothing
    ''' until the designer initialisation code creates and assigns the control.
    ''' </summary>
    Friend WithEvents btnCancelN3 As System.Windows.Forms.Button
    Friend WithEvents pN3 As System.Windows.Forms.Panel
    Friend WithEvents btnBackSearch As System.Windows.Forms.Button
    Friend WithEvents btnCancel4 As System.Windows.Forms.Button
    Friend WithEvents btnBackNCLS As System.Windows.Forms.Button
    Friend WithEvents btnNextNCLS As System.Windows.Forms.Button
    Friend WithEvents btnCancelNCLS As System.Windows.Forms.Button
    Friend WithEvents btnCancelSearch As System.Windows.Forms.Button
    Friend WithEvents nudChoice As System.Windows.Forms.NumericUpDown
    Friend WithEvents rtbAnswer As System.Windows.Forms.RichTextBox
    Friend WithEvents btnNextPlans As System.Windows.Forms.Button
    Friend WithEvents btnBackPlans As System.Windows.Forms.Button
    Friend WithEvents btnCancelPlans As System.Windows.Forms.Button
    Friend WithEvents btnBackResults As System.Windows.Forms.Button
    Friend WithEvents btnCancel2 As System.Windows.Forms.Button

    Friend WithEvents btnNextN3 As System.Windows.Forms.Button
    Friend WithEvents pSearchRefinements As System.Windows.Forms.Panel
    Friend WithEvents pResults As System.Windows.Forms.Panel
    Friend WithEvents pPossibleFrequencyPlans As System.Windows.Forms.Panel
    Friend WithEvents nudMaximumError As System.Windows.Forms.NumericUpDown
    Friend WithEvents pCkinrate As System.Windows.Forms.Panel
    Friend WithEvents btnNextCkinrate As System.Windows.Forms.Button
    Friend WithEvents btnCancelCkinrate As System.Windows.Forms.Button
    Friend WithEvents btnBackCkinrate As System.Windows.Forms.Button
    Friend WithEvents pConfiguration As System.Windows.Forms.Panel
    Friend WithEvents btnNextConfiguration As System.Windows.Forms.Button
    Friend WithEvents pOutputs As System.Windows.Forms.Panel
    Friend WithEvents btnNextOutputs As System.Windows.Forms.Button
    Friend WithEvents btnBackOutputs As System.Windows.Forms.Button
    Friend WithEvents btnCancel1 As System.Windows.Forms.Button
    Friend WithEvents pInputs As System.Windows.Forms.Panel
    Friend WithEvents pInputsSub As System.Windows.Forms.Panel
    Friend WithEvents nudCountInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnNextInputs As System.Windows.Forms.Button
    Friend WithEvents btnBackInputs As System.Windows.Forms.Button
    Friend WithEvents btnCancel3 As System.Windows.Forms.Button
    Friend WithEvents pOutputSub As System.Windows.Forms.Panel
    Friend WithEvents nudCountOutput As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnBackN3 As System.Windows.Forms.Button
    Friend WithEvents pNCLS As System.Windows.Forms.Panel
    ''' <summary>
    ''' These generically numbered panels have no page name and no buttons of their own declared
    ''' here.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblSi5319Note As System.Windows.Forms.Label
    Friend WithEvents nudMinimumF3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSearchDirections As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the controls above, this dialog is a component rather than a child control, so it
    ''' sits on no panel and is shown only when code opens it.
    ''' </summary>
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog

#End Region

End Class
