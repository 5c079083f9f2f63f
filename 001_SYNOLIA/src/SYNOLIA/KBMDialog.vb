' Dialog form that hosts KbmControl1, gives its window a drop shadow where the operating system
' supports one, and closes through either of two buttons, only one of which saves the control's
' changes first.
Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Public Class KBMDialog

    Protected Overrides ReadOnly Property CreateParams() As Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Version 5.0 is skipped, while 5.1 or 6.0, for example, get the drop-shadow class
            ' style, but only if the DropShadow feature is present.
            If Environment.OSVersion.Version.Major >= 5 Then
                If Environment.OSVersion.Version.Major = 5 Then
                    If Environment.OSVersion.Version.Minor > 0 Then
                        If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                            cp.ClassStyle = cp.ClassStyle Or &H20000
                        End If
                    End If
                ElseIf Environment.OSVersion.Version.Major > 5 Then
                    If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                        cp.ClassStyle = cp.ClassStyle Or &H20000
                    End If
                End If
            End If
            Return cp
        End Get
    End Property

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click

        ' KryptonButton2 closes without this call, so its changes stay unsaved.
        KbmControl1.SaveChanges()

        Me.Close()

    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Me.Close()
    End Sub
End Class
End Namespace
