Namespace My

    ''' <summary>
    ''' The application's start: MainForm, the invisible tray host, is the main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MainForm
        End Sub

    End Class

End Namespace
