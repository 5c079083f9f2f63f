''' <summary>
''' A panel that shows whether a device session is running and whether a control group's stored flag
''' is set, using an LED and two buttons. When the session raises Ticked, count and level callbacks
''' are registered with the device class. Those callbacks are marshalled onto the UI thread and
''' re-read both values. The connect button toggles the flag, logs any failure, and then redraws.
''' </summary>
Friend NotInheritable Class DecoderStatusControl
    Public Sub New()

        ' 此调用是设计器所必需的。
        Call InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    ''' <summary>
    ''' The session is taken from Startup.GetSession() when the control is constructed, and
    ''' WithEvents lets its Ticked event be handled below.
    ''' </summary>
    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Private WithEvents CU As New DeviceProtocol.ControlGroup

    Private Sub BELREBEX_OnTakeOver() Handles BELREBEX.Ticked
        DeviceProtocol.BelrebexDevice.AddCountHandler(AddressOf DoBELREBEXStateChanged)
        DeviceProtocol.BelrebexDevice.AddLevelHandler(AddressOf UpdateCUStatus)
        ' Refresh at once so the panel matches the current state without waiting for the first
        ' callback.
        BELREBEX_StateChanged()
    End Sub

    Private Sub BELREBEX_OnUnTakeOver()
        DeviceProtocol.BelrebexDevice.AddCountHandler(AddressOf DoBELREBEXStateChanged)
        DeviceProtocol.BelrebexDevice.AddLevelHandler(AddressOf UpdateCUStatus)
        BELREBEX_StateChanged()
    End Sub

    Private Sub ConnectButton_Click(sender As Object, e As EventArgs) Handles ConnectButton.Click
        Try
            ' Toggle by reading and then writing the negation. If this fails, the exception is
            ' logged and the redraw below still shows whatever flag CU now reports.
            CU.SetStoredFlag(Not CU.GetStoredFlag())
        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
        End Try
        UpdateSXStatus()
    End Sub

    Private Sub UpdateCUStatus()
        ' Level callbacks can arrive off the UI thread, so Invoke runs the redraw on the control's
        ' thread and waits for it.
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf UpdateSXStatus))
            Return
        End If
        UpdateSXStatus()
    End Sub

    ''' <summary>
    ''' Sets only the LED colour and button caption; whether the LED is on or off is decided in
    ''' BELREBEX_StateChanged.
    ''' </summary>
    Private Sub UpdateSXStatus()
        If CU.GetStoredFlag() Then
            LedStatus.LedColor = Color.Lime
            ConnectButton.Text = "监听"
        Else
            LedStatus.LedColor = Color.Red
            ConnectButton.Text = "设置"
        End If
    End Sub

    ''' <summary>
    ''' Ready is ignored, because the running state is re-read from BELREBEX inside
    ''' BELREBEX_StateChanged.
    ''' </summary>
    Private Sub DoBELREBEXStateChanged(ByRef Ready As Boolean)
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf BELREBEX_StateChanged))
        Else
            BELREBEX_StateChanged()
        End If
    End Sub

    Private Sub BELREBEX_StateChanged()
        ' While the session is not running, both buttons are disabled, so the flag cannot be
        ' toggled and the assist dialog cannot be opened.
        If BELREBEX.GetIsRunning() Then
            ConnectButton.Enabled = True
            AssistButton.Enabled = True
            UpdateSXStatus()
            Me.LedStatus.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.On
        Else
            LedStatus.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
            ConnectButton.Enabled = False
            AssistButton.Enabled = False
        End If
    End Sub

    Private Sub AssistButton_Click(sender As System.Object, e As System.EventArgs) Handles AssistButton.Click
        ' Using disposes the dialog once the modal ShowDialog call returns.
        Using Dlg As New SYNOLIA.KDetectDecoderDialog()
            Dlg.StartPosition = FormStartPosition.CenterParent
            Dlg.ShowDialog()
        End Using
    End Sub
End Class
