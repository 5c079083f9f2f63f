' Shows a panel of buttons that open modal settings dialogs, and enables or disables those buttons
' from the state of a device session. When the session raises Ticked, four Update methods are
' registered as device state callbacks. Each callback moves to the UI thread if needed, then calls
' its Unblock method, which reads one state flag and sets the Enabled property of one or two
' buttons. The session is assigned in the constructor, before any callback can read it.
Imports DeviceProtocol

Public NotInheritable Class ActionPanel
    Sub New()
        ' The session is assigned before InitializeComponent, so the WithEvents field is wired to
        ' Ticked before any control exists.
        Me.BELREBEX = Startup.GetSession()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Because the field is declared WithEvents, ControlAccess can handle Ticked through Handles,
    ''' and assigning a new object moves that subscription to it.
    ''' </summary>
    Private WithEvents BELREBEX As BelrebexDevice

    Private Sub Unblock_FeedB5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' The dialog opens at the cursor. ShowDialog blocks until the dialog closes, and the
        ' dialog is then disposed because forms shown modally are not disposed when closed.
        Dim Instance As New OptionsForm
        Instance.StartPosition = FormStartPosition.Manual
        Instance.DesktopLocation = MousePosition
        Instance.ShowDialog()
        Instance.Dispose()
    End Sub

    Private Sub Unblock_FeedB6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Dim Instance As New SettingsForm
        Instance.StartPosition = FormStartPosition.Manual
        Instance.DesktopLocation = MousePosition
        Instance.ShowDialog()
        Instance.Dispose()
    End Sub

    Private Sub Unblock_Feed5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        Dim Instance As New LaunchSettingsForm
        Instance.StartPosition = FormStartPosition.Manual
        Instance.DesktopLocation = MousePosition
        Instance.ShowDialog()
        Instance.Dispose()
    End Sub

    Private Sub Unblock_FeedT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click
        Dim Instance As New SerialSettingsForm
        Instance.StartPosition = FormStartPosition.Manual
        Instance.DesktopLocation = MousePosition
        Instance.ShowDialog()
        Instance.Dispose()
    End Sub

    Private Sub Unblock_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton5.Click
        ' Unlike the other four dialogs, this one keeps its default start position.
        Dim Instance As New JoystickOptionsForm
        Dim Result As DialogResult = Instance.ShowDialog
        Instance.Dispose()
    End Sub
    Private Sub UpdateFeedB5Access()
        Try
            ' The call is marshalled to the UI thread whenever it arrives on another thread,
            ' whether or not the panel is visible. Any exception is swallowed,
            ' and the button keeps its previous state.
            If Me.InvokeRequired Then
                ' Invoke blocks the calling thread until the UI thread has run the update.
                Me.Invoke(New MethodInvoker(AddressOf UnblockFeedB5CommandAccess))
            Else
                UnblockFeedB5CommandAccess()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpdateFeedB6Access()
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf UnblockFeedB6CommandAccess))
            Else
                UnblockFeedB6CommandAccess()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpdateFeedT2Access()
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf UnblockFeedT2CommandAccess))
            Else
                UnblockFeedT2CommandAccess()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpdateFeed5Access()
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf UnblockFeed5CommandAccess))
            Else
                UnblockFeed5CommandAccess()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Both buttons are disabled while the device runs: if GetIsRunning returns True, buttons 1 and
    ''' 5 get Enabled False.
    ''' </summary>
    Private Sub UnblockFeedB5CommandAccess()
        KryptonButton1.Enabled = Not BELREBEX.GetIsRunning()
        KryptonButton5.Enabled = Not BELREBEX.GetIsRunning()
    End Sub
    ''' <summary>
    ''' This runs through UpdateFeedB6Access, the lock callback, and disables the LaunchSettingsForm
    ''' button while the device is suspended.
    ''' </summary>
    Private Sub UnblockFeedB6CommandAccess()
        KryptonButton3.Enabled = Not BELREBEX.GetIsSuspended()
    End Sub
    ''' <summary>
    ''' This runs through UpdateFeedT2Access, the loaded-changed callback, and disables the
    ''' SerialSettingsForm button once the device reports it is loaded.
    ''' </summary>
    Private Sub UnblockFeedT2CommandAccess()
        KryptonButton4.Enabled = Not BELREBEX.GetIsLoaded()
    End Sub
    ''' <summary>
    ''' This runs through UpdateFeed5Access, the alarm callback, and disables the SettingsForm
    ''' button while GetIsEnabled returns True.
    ''' </summary>
    Private Sub UnblockFeed5CommandAccess()
        KryptonButton2.Enabled = Not BELREBEX.GetIsEnabled()
    End Sub

    ''' <summary>
    ''' Runs each time the session raises Ticked. It registers the four state callbacks through
    ''' shared BelrebexDevice methods, so each later state change calls the matching Update method.
    ''' </summary>
    Private Sub ControlAccess() Handles BELREBEX.Ticked
        BelrebexDevice.AddCountHandler(New BelrebexDevice.RunningChangedHandler(AddressOf UpdateFeedB5Access))
        BelrebexDevice.AddAlarmHandler(New BelrebexDevice.AlarmHandler(AddressOf UpdateFeed5Access))
        BelrebexDevice.AddSessionHandler(New BelrebexDevice.LockCallback(AddressOf UpdateFeedB6Access))
        BelrebexDevice.AddResultHandler(New BelrebexDevice.LoadedChangedHandler(AddressOf UpdateFeedT2Access))
    End Sub

End Class
