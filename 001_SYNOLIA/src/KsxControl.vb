''' <summary>
''' A status box of the left panel for one more interface kind; it shows whether the device session
''' runs.
''' </summary>
Friend Class KsxControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents CaptionLabel As New System.Windows.Forms.Label
    Friend WithEvents StateLed As New LBSoft.IndustrialCtrls.Leds.LBLed

    Public Sub New()
        CaptionLabel.Text = "KSX"
        CaptionLabel.Location = New System.Drawing.Point(3, 18)
        CaptionLabel.AutoSize = True
        StateLed.Location = New System.Drawing.Point(120, 16)
        StateLed.Size = New System.Drawing.Size(22, 22)
        StateLed.LedColor = Color.Lime
        Controls.AddRange(New System.Windows.Forms.Control() {CaptionLabel, StateLed})
        Size = New System.Drawing.Size(150, 53)
    End Sub

    Private Sub Control_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        DeviceProtocol.BelrebexDevice.AddCountHandler(AddressOf OnRunningChanged)
        ShowState()
    End Sub

    Private Sub OnRunningChanged(ByRef running As Boolean)
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf ShowState))
        Else
            ShowState()
        End If
    End Sub

    Private Sub ShowState()
        Try
            If Startup.GetSession().GetIsRunning() Then
                StateLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.On
            Else
                StateLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
            End If
        Catch ex As Exception
            StateLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        End Try
    End Sub

End Class
