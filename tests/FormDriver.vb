''' <summary>
''' Drives a modal dialog the way a user does: a timer, ticking inside the dialog's own message
''' loop, finds the open dialog and hands it to the test's steps, which end by closing it.
''' </summary>
Public Module FormDriver

    Public Sub WithDialog(Of T As Form)(ByVal open As Action, ByVal steps As Action(Of T))
        Dim failure As Exception = Nothing
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dlg As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                If dlg Is Nothing OrElse Not dlg.Visible Then Return
                timer.Stop()
                Try
                    steps(dlg)
                Catch ex As Exception
                    failure = ex
                    dlg.Close()
                End Try
            End Sub
        timer.Start()
        open()
        timer.Dispose()
        If failure IsNot Nothing Then Throw New Exception("Dialog steps failed: " & failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Clicks a button whose handler may show a message box, closes the box and tells whether one
    ''' was shown.
    ''' </summary>
    Public Function ShowsMessage(ByVal click As Action) As Boolean
        Dim shown As Boolean = False
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name.StartsWith("MessageBox"))
                If box Is Nothing Then Return
                shown = True
                box.Close()
            End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return shown
    End Function

    ''' <summary>
    ''' A main form, shown, with the chip type chosen.
    ''' </summary>
    Public Function ShowMain(ByVal chip As ChipTypeOption) As frmMain
        Dim main As New frmMain()
        main.Show()
        main.cbxChipType.SelectedItem = chip
        Return main
    End Function

End Module
