' Dialog that hosts a decoder-detection panel and refuses to close while detection runs.
' CreateParams adds the drop-shadow class bit on versions above 5.0 when the feature is present,
' and Load attaches HHandleClosing to FormClosing.
Namespace SYNOLIA
Public Class KDetectDecoderDialog
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            Dim osVersion As Version = Environment.OSVersion.Version
            Dim major As Integer = osVersion.Major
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

    Private Sub KDetectDecoderDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        AddHandler Me.FormClosing, AddressOf Me.HHandleClosing 'Call This for so CancelClose is True is set

    End Sub

    Private Sub HHandleClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)

        ' Runs on each close attempt. Cancelling keeps the window open, so the dialog can close
        ' only after IsRunning returns False.
        If KDetectDecoder1.IsRunning() Then
            e.Cancel = True
        End If

    End Sub
End Class
End Namespace
