Namespace My

    ''' <summary>
    ''' The application's start: MainForm, the invisible tray host, is the main form.
    ''' </summary>
    Partial Friend Class MyApplication

        ' Code page 20106 (IA5 German), in which the program reads and writes loco names and parameter letters.
        Shared Sub New()
            System.Text.Encoding.RegisterProvider(System.Text.CodePagesEncodingProvider.Instance)
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MainForm
        End Sub

    End Class

End Namespace
