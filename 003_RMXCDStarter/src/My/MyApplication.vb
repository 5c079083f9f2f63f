Namespace My
    ' The start of the WindowsForms application model: Form1 is the start-up form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RMXCDStarter.Form1
        End Sub
    End Class
End Namespace
