'''<summary>
'''Panel that shows and switches the BELREBEX connection.
'''</summary>
Public NotInheritable Class ControlPanel

	''' <summary>
	''' Both fields are declared WithEvents, so assigning them here attaches the Handles clauses on
	''' Ticked and NameChanged to these instances.
	''' </summary>
	Public Sub New()
		BELREBEX = Startup.GetSession()
		CU = New DeviceProtocol.ControlGroup
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub

    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
    Private WithEvents CU As DeviceProtocol.ControlGroup

    ''' <summary>
    ''' CountHandler and FlagHandler are reached through the type, so they are shared events that
    ''' keep this form referenced until Unload detaches them when the UI thread exits.
    ''' </summary>
    Private Sub OnStart() Handles BELREBEX.Ticked
        Init()
        AddHandler DeviceProtocol.BelrebexDevice.CountHandler, AddressOf OnReady
        AddHandler DeviceProtocol.BelrebexDevice.FlagHandler, AddressOf OnConnect
        AddHandler System.Windows.Forms.Application.ThreadExit, AddressOf Unload
    End Sub

    Private Sub Unload(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler DeviceProtocol.BelrebexDevice.CountHandler, AddressOf OnReady
        RemoveHandler DeviceProtocol.BelrebexDevice.FlagHandler, AddressOf OnConnect
        RemoveHandler System.Windows.Forms.Application.ThreadExit, AddressOf Unload
    End Sub

    ''' <summary>
    ''' Re-enables the button and hides the error picture, then labels the button with the opposite
    ''' action. The LED is lime and on while running; otherwise it is switched off and its last
    ''' colour is kept.
    ''' </summary>
    Private Sub Init()
        KryptonButton4.Enabled = True
        PictureBox1.Visible = False
        If BELREBEX.GetIsRunning() Then
            KryptonButton4.Text = "OFF BELREBEX"
            LbLed5.LedColor = Color.Lime
            LbLed5.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.ON
        Else
            KryptonButton4.Text = "ON BELREBEX"
            LbLed5.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.OFF

        End If

    End Sub

    ''' <summary>
    ''' Device events may arrive off the UI thread, so Invoke runs Init on the form's thread and
    ''' waits for it to finish.
    ''' </summary>
    Private Sub OnReady(ByRef CancelContraints As Boolean)
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf Init))
        Else
            Init()
        End If

    End Sub

    Private Sub OnConnect()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf ConnectOperation))
        Else
            ConnectOperation()
        End If

    End Sub


    ''' <summary>
    ''' Starts polling when stopped. When running, it disables the button first so it cannot be
    ''' clicked twice; the next Init enables it again.
    ''' </summary>
    Private Sub LbLed5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click


        If Not BELREBEX.GetIsRunning() Then

            CU.StartPollAfterDelay(0)

        Else
            KryptonButton4.Enabled = False
            CU.StartBackgroundTask()

        End If

    End Sub


    ''' <summary>
    ''' Shows a waiting state with a yellow blinking LED until a later Init resets it.
    ''' </summary>
    Private Sub ConnectOperation()
        KryptonButton4.Text = "WAIT"
        KryptonButton4.Enabled = False
        LbLed5.LedColor = Color.Yellow
        LbLed5.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Blink

    End Sub

    Private Sub Error_(ByRef Message As String) Handles BELREBEX.NameChanged
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Error2))
        Else
            Error2()
        End If
    End Sub

    ''' <summary>
    ''' The red blinking LED and error picture stay until Init hides the picture again.
    ''' </summary>
    Private Sub Error2()
        PictureBox1.Visible = True
        LbLed5.LedColor = Color.Red
        LbLed5.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Blink


    End Sub

End Class
