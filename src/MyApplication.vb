Namespace My

    ''' <summary>
    ''' The start: My.Application opens the main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New frmMain()
        End Sub

    End Class

End Namespace
