Public NotInheritable Class StatusPanelControl

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Private _Loopbacker As DeviceProtocol.ControlGroup = New DeviceProtocol.ControlGroup

    Private Sub MyPacketSend_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        DeviceProtocol.BelrebexDevice.AddSessionHandler(New DeviceProtocol.BelrebexDevice.LockCallback(AddressOf EvntDelFromLookbackRX))
        DeviceProtocol.BelrebexDevice.AddSlotHandler(New DeviceProtocol.BelrebexDevice.AbortedNotifier(AddressOf EvntDelFromCommandFinishd_F))
        DeviceProtocol.BelrebexDevice.AddCountHandler(New DeviceProtocol.BelrebexDevice.RunningChangedHandler(AddressOf EvntDelFromCommandFinishd_T))
        AddHandler Application.ThreadExit, AddressOf App_BeforeExit
    End Sub

    Private Sub App_BeforeExit(ByVal sender As Object, ByVal e As EventArgs)
        ' Removed on the UI thread's exit so the shared device handler lists no longer call back
        ' into this control.
        RemoveHandler Application.ThreadExit, AddressOf App_BeforeExit
        DeviceProtocol.BelrebexDevice.RemoveSessionHandler(New DeviceProtocol.BelrebexDevice.LockCallback(AddressOf EvntDelFromLookbackRX))
        DeviceProtocol.BelrebexDevice.RemoveSlotHandler(New DeviceProtocol.BelrebexDevice.AbortedNotifier(AddressOf EvntDelFromCommandFinishd_F))
        DeviceProtocol.BelrebexDevice.RemoveCountHandler(New DeviceProtocol.BelrebexDevice.RunningChangedHandler(AddressOf EvntDelFromCommandFinishd_T))

    End Sub


#Region "FROM CMD.RX"

#Region "1-RX, 3- SEND"

    Private Sub Set_Group_Buton()

        If BELREBEX.GetIsSuspended() = False Then
            ''3-2-RX-SEND,1-Off

            ActionButton.Enabled = BELREBEX.GetIsRunning()
            ActionButton.Text = "LOOPBACK"
            StatusLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
            Return
        End If

        '3-1-RX-SEND,1-LoopOn
        ActionButton.Enabled = True
        ActionButton.Text = "STOP LBACK"

        ' InPrg leaves the lamp yellow, so the colour is set back to lime before the lamp is
        ' switched on.
        StatusLed.LedColor = Color.Lime
        StatusLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.On

    End Sub

    Private Sub EvntDelFromLookbackRX(ByRef IsSender As Boolean)

        If InvokeRequired Then
            ' Invoke waits, so the device thread stays blocked until the UI update has finished.
            Invoke(New MethodInvoker(AddressOf Set_Group_Buton))

        Else
            Set_Group_Buton()

        End If

    End Sub

    Private Sub StartStop(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton.Click

        ' Same suspended test as Set_Group_Buton, so the button label and the action taken always
        ' agree.
        If Not BELREBEX.GetIsSuspended() Then 'STARTBACK
            _Loopbacker.StartDelayedPulse(0)

        Else 'STOP LOOPBACK
            ' Disabled at once so a second stop click cannot be sent; the next session event
            ' re-enables it through Set_Group_Buton.
            ActionButton.Enabled = False
            _Loopbacker.StartDelayedOpen(0)

        End If
    End Sub

#End Region

#Region "3 - RX-SEND"

#Region "3-1-SEND"

    Private Sub InPrg()
        ActionButton.Text = "IN PROGRESS"
        ActionButton.Enabled = False
        StatusLed.LedColor = Color.Yellow
        StatusLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Blink
    End Sub

    Private Sub EvntDelFromCommandFinishd_F()
        'SENT canceld
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf InPrg))

        Else
            InPrg()

        End If
    End Sub

#End Region

#Region "3-2- SEND CONFERM"
    Private Sub Set_Group_Buton2()
        ' Only the enabled flag changes; the text and lamp keep their last state.
        ActionButton.Enabled = BELREBEX.GetIsRunning()
    End Sub

    Private Sub EvntDelFromCommandFinishd_T(ByRef cmdindex As Boolean)
        'SENT homplate
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf Set_Group_Buton2))

        Else
            Set_Group_Buton2()

        End If
    End Sub
#End Region

#End Region

#End Region


End Class
