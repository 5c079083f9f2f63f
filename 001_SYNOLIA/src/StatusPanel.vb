Imports LBSoft.IndustrialCtrls
Imports LBSoft.IndustrialCtrls.Leds
Imports System.Windows.Forms

Partial Friend NotInheritable Class StatusPanel

    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Private WithEvents CU As New DeviceProtocol.ControlGroup

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Every Ticked event registers the two callbacks through the shared methods and then refreshes
    ''' the panel, so the controls reflect the running state from the first tick on.
    ''' </summary>
    Private Sub BELREBEX_Ticked() Handles BELREBEX.Ticked
        DeviceProtocol.BelrebexDevice.AddCountHandler(New DeviceProtocol.BelrebexDevice.RunningChangedHandler(AddressOf BELREBEX_PsuConnected))
        ' InvokeOperatorSubmit takes no parameters, so VB's relaxed delegate conversion drops the
        ' integer the callback passes.
        DeviceProtocol.BelrebexDevice.AddLevelHandler(New DeviceProtocol.BelrebexDevice.IntValueCallback(AddressOf InvokeOperatorSubmit))
        UpdatePsuStatus()
    End Sub

    Private Sub AssistSwitchButtonClicked(sender As Object, e As EventArgs) Handles KryptonButton2.Click
        Try
            ' A failed toggle is swallowed, and the refresh below still redraws from whatever flag
            ' CU reports, so the button never shows a state CU does not hold.
            CU.SetStoredFlag(Not CU.GetStoredFlag())
        Catch ex As Exception
        End Try
        CU_IsOperatorSubmit()
    End Sub

    Private Sub InvokeOperatorSubmit()
        ' Callbacks may arrive on a non-UI thread, so the refresh is marshalled to the form's
        ' thread with a blocking Invoke.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CU_IsOperatorSubmit))
        Else
            CU_IsOperatorSubmit()
        End If
    End Sub

    'set ui flag
    Private Sub CU_IsOperatorSubmit()
        If CU.GetStoredFlag() Then
            LbLed1.LedColor = Color.Lime
            KryptonButton2.Text = "ON"
        Else
            LbLed1.LedColor = Color.Red
            KryptonButton2.Text = "OFF"
        End If
    End Sub

    ''' <summary>
    ''' The passed value is ignored; the running state is read again from BELREBEX.
    ''' </summary>
    Private Sub BELREBEX_PsuConnected(ByRef actived As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf UpdatePsuStatus))
        Else
            UpdatePsuStatus()
        End If
    End Sub

    Private Sub UpdatePsuStatus()
        ' When not running, the LED is switched off but keeps its last colour, and both buttons
        ' are disabled so the flag cannot be toggled.
        If BELREBEX.GetIsRunning() Then
            KryptonButton2.Enabled = True
            LocoAssistButton.Enabled = True
            CU_IsOperatorSubmit()  'refresh assist status
            LbLed1.State = LBLed.LedState.On

        Else
            LbLed1.State = LBLed.LedState.Off
            KryptonButton2.Enabled = False
            LocoAssistButton.Enabled = False
        End If
    End Sub

    Private Sub LocoAssistButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LocoAssistButton.Click
        ' Using disposes the modal dialog once ShowDialog returns.
        Using exp As New SYNOLIA.KDetectDecoderDialog
            exp.StartPosition = FormStartPosition.CenterParent
            exp.ShowDialog()
        End Using
    End Sub

End Class
