' Dialog that hosts an updater panel. When the system supports drop shadows, its window class asks
' for a shadow, and on Load it attaches a FormClosing handler that lets closing go ahead.
Namespace SYNOLIA
Public Class KDecoderUpdateDialog
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            Dim osVersion As Version = Environment.OSVersion.Version
            Dim major As Integer = osVersion.Major
            ' The shadow bit needs a Windows version above 5.0 plus DropShadow support: 5.0 gets
            ' no bit, 5.1 or 6.x gets it when the feature is present, and anything below 5 never
            ' does.
            If major >= 5 Then
                If major = 5 Then
                    If osVersion.Minor > 0 Then
                        If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                            cp.ClassStyle = cp.ClassStyle Or 131072
                        End If
                    End If
                ElseIf major > 5 AndAlso OSFeature.IsPresent(SystemParameter.DropShadow) Then
                    cp.ClassStyle = cp.ClassStyle Or 131072
                End If
            End If
            Return cp
        End Get
    End Property

    Private Sub KDecoderUpdateDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        AddHandler Me.FormClosing, AddressOf Me.HHandleClosing

    End Sub

    ''' <summary>
    ''' Leaves e.Cancel False, so this handler never stops the form from closing.
    ''' </summary>
    Private Sub HHandleClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)

    End Sub

    ''' <summary>The updater panel the dialog hosts.</summary>
    Friend Function GetUpdater() As Global.KDecoderUpdater
        Return KDecoderUpdater1
    End Function
End Class
End Namespace
