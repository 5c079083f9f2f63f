' Stand-in for ComponentFactory.Krypton.Toolkit (the library is not served here), written from the project's callers.
' This file: KryptonMessageBox (hands on to MessageBox.Show) and KryptonInputBox (a small input dialog).

Namespace ComponentFactory.Krypton.Toolkit

    Public NotInheritable Class KryptonMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                    defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                    defaultButton As MessageBoxDefaultButton, options As MessageBoxOptions) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton, options)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String) As DialogResult
            Return MessageBox.Show(owner, text)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String) As DialogResult
            Return MessageBox.Show(owner, text, caption)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons,
                                    icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function

        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons,
                                    icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon, defaultButton)
        End Function
    End Class

    ''' <summary>Asks for one line of text. Returns the text on OK, an empty string on Cancel.</summary>
    Public NotInheritable Class KryptonInputBox
        Private Sub New()
        End Sub

        Public Shared Function Show(prompt As String) As String
            Return Show(Nothing, prompt, String.Empty, String.Empty)
        End Function

        Public Shared Function Show(prompt As String, caption As String) As String
            Return Show(Nothing, prompt, caption, String.Empty)
        End Function

        Public Shared Function Show(prompt As String, caption As String, defaultResponse As String) As String
            Return Show(Nothing, prompt, caption, defaultResponse)
        End Function

        Public Shared Function Show(owner As IWin32Window, prompt As String, caption As String, defaultResponse As String) As String
            Using form As New InputBoxForm(prompt, caption, defaultResponse)
                Dim result = If(owner Is Nothing, form.ShowDialog(), form.ShowDialog(owner))
                Return If(result = DialogResult.OK, form.Response, String.Empty)
            End Using
        End Function

        Private NotInheritable Class InputBoxForm
            Inherits KryptonForm

            Private ReadOnly _textBox As KryptonTextBox

            Public Sub New(prompt As String, caption As String, defaultResponse As String)
                Text = If(caption, String.Empty)
                FormBorderStyle = FormBorderStyle.FixedDialog
                StartPosition = FormStartPosition.CenterParent
                MinimizeBox = False
                MaximizeBox = False
                ShowInTaskbar = False
                ClientSize = New Size(380, 130)

                Dim label As New KryptonLabel() With {
                    .AutoSize = False, .Location = New Point(12, 10), .Size = New Size(356, 44), .Text = If(prompt, String.Empty)}
                _textBox = New KryptonTextBox() With {
                    .Location = New Point(12, 58), .Size = New Size(356, 22), .Text = If(defaultResponse, String.Empty)}
                Dim ok As New KryptonButton() With {
                    .Text = KryptonManager.SharedStrings.OK, .DialogResult = DialogResult.OK, .Location = New Point(212, 94), .Size = New Size(75, 25)}
                Dim cancel As New KryptonButton() With {
                    .Text = KryptonManager.SharedStrings.Cancel, .DialogResult = DialogResult.Cancel, .Location = New Point(293, 94), .Size = New Size(75, 25)}
                Controls.AddRange(New Control() {label, _textBox, ok, cancel})
                AcceptButton = ok
                CancelButton = cancel
            End Sub

            Public ReadOnly Property Response As String
                Get
                    Return _textBox.Text
                End Get
            End Property

            Protected Overrides Sub OnShown(e As EventArgs)
                MyBase.OnShown(e)
                _textBox.SelectAll()
                _textBox.Focus()
            End Sub
        End Class
    End Class

End Namespace
