' Options window that adds a drop-shadow class style when the OS supports one. It passes its own
' key presses to the KJoystickOptions1 control. Closing through the button ends that control's
' session before the form closes.
Imports ComponentFactory.Krypton.Toolkit

Partial Friend NotInheritable Class JoystickOptionsForm
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim parameters = MyBase.CreateParams
            Dim osVersion = Environment.OSVersion.Version
            ' Version 5.0 never gets the shadow flag, 5.1 and later 5.x versions get it, and any
            ' major version above 5 does. In each case DropShadow must also be reported as
            ' present.
            Select Case osVersion.Major
                Case 5
                    If osVersion.Minor > 0 Then
                        If System.Windows.Forms.OSFeature.IsPresent(System.Windows.Forms.SystemParameter.DropShadow) Then
                            parameters.ClassStyle = parameters.ClassStyle Or &H20000
                        End If
                    End If
                Case Is > 5
                    If System.Windows.Forms.OSFeature.IsPresent(System.Windows.Forms.SystemParameter.DropShadow) Then
                        parameters.ClassStyle = parameters.ClassStyle Or &H20000
                    End If
            End Select
            Return parameters
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub KeyMaps_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton6.Click
        ' The session is closed before Me.Close, so the control ends it while the form is still
        ' open.
        KJoystickOptions1.CloseSession()
        Me.Close()
    End Sub

    Private Sub KeyMapping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        KJoystickOptions1.KTextBox2_KeyDown(sender, e)
    End Sub

End Class
