' Makes the Yes button return OK instead of Yes while the no-reminder box is checked, and exposes
' the message label to other code in the assembly.
Namespace SYNOLIA
Partial Public Class DeleteParamAsker
    Private Sub NoReminderCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NoReminderCheckBox.CheckedChanged
        ' The returned result lets a caller tell a plain yes from a yes that also asks for no
        ' further reminders.
        If NoReminderCheckBox.Checked Then
            YesButton.DialogResult = Windows.Forms.DialogResult.OK
        Else
            YesButton.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Friend Function GetMessageLabel() As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
        Return MessageWrapLabel
    End Function

End Class
End Namespace
