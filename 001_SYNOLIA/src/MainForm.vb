' Runs the application's startup and lifetime from a tray form that never shows itself. On Load it
' prepares registry, folders and settings, shows a splash on its own thread and reports progress
' through Loader, loops until the activation key validates, checks the data store, migrates
' settings and starts InitBackgroundWorker. Initic then builds the device tables and the control
' group on a worker thread, and InitCompleted restores tray options and window placement on the UI
' thread. The MainWindowblt flag links these steps: Load sets it after creating MainWindow, and
' Initic waits for it. Tray menu items and MainWindow events save window geometry and end in
' CloseApp.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Security
Imports Microsoft.Win32

Partial Friend NotInheritable Class MainForm
    ''' <summary>
    ''' Settings store filled by the one-time migration in Load and read by the BELREBEX event
    ''' handlers to decide which optional actions run.
    ''' </summary>
    Private AppConfig As DecoderDataSetModule.SettingsStore
    ''' <summary>
    ''' Progress channel to the splash; Notify takes a percentage (0 to 100) and a status text, with
    ''' 99 used for error texts.
    ''' </summary>
    Private WithEvents Loader As MessageBus
    Private Splashwindow As SplashForm
    ''' <summary>
    ''' Source of the NameChanged, Count, Flag, Param and Block events handled at the end of this
    ''' class.
    ''' </summary>
    Private WithEvents BELREBEX As New DeviceProtocol.BelrebexDevice()
    Friend WithEvents MainWindow As MainForm2
    Private SplashThread As Threading.Thread
    Private Guard As DeviceProtocol.ProcessGuard
    ''' <summary>
    ''' Created in Initic on the worker thread; the tray menu handlers, InitCompleted and dispINIT
    ''' all call it after that point.
    ''' </summary>
    Private WithEvents CU As DeviceProtocol.ControlGroup
    Private Routes As DeviceTables.RouteTable
    Private BusMap As DeviceTables.BusMapTable
    Private StateLoader As DeviceTables.StateTableLoader
    Private StateUpdater As DeviceTables.StateTableUpdater
    ''' <summary>
    ''' Reused for every registry access in this class; each block opens it, reads or writes one
    ''' value and closes it.
    ''' </summary>
    Private RegKEY As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Holds the most recent registry value read, both the key owner during activation and the
    ''' "1"/"0" tray option flags.
    ''' </summary>
    Dim RegKEY2 As String
    ''' <summary>
    ''' Window state applied when the window is reopened from the tray; it is never set to Minimized
    ''' by MainWindow_SizeChanged.
    ''' </summary>
    Dim AppStartVis As FormWindowState
    ''' <summary>
    ''' Set once MainWindow exists and is shown; Initic spins on it, and the menu handlers use it to
    ''' tell whether a window must be created first.
    ''' </summary>
    Private MainWindowblt As Boolean = False
    Private Validator As New Activation.KeyValidator()
    Private PageStates As Startup.PageStateSync

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Init_Main_Window(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Makes sure the per-user key exists; the tray option handlers and InitCompleted later
        ' open the same path with CreateSubKey.
        If Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433204867)) Is Nothing Then Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))

        If Not System.IO.Directory.Exists(Startup.DocumentsRootPath) Then
            System.IO.Directory.CreateDirectory(Startup.DocumentsRootPath)

        End If

        ' Runs once after an install that sets NewVersion: Upgrade copies the earlier settings, a
        ' failure there is ignored, and clearing the flag and saving stops it from running again.
        If (My.Settings.NewVersion) Then
            Try
                My.Settings.Upgrade()
            Catch ex As Exception
            End Try
            My.Settings.NewVersion = False
            My.Settings.Save()
        End If

        ' Started before any WriteEntry below; every exit path in this class stops it again.
        LogCore.FileLogWriter.Start()

        ' The maximum is raised before the minimum because SetMinThreads returns False and changes
        ' nothing when a minimum would exceed the current maximum; the minimum lets the pool
        ' create up to 1000 worker threads at once.
        System.Threading.ThreadPool.SetMaxThreads(2000, 5000)
        System.Threading.ThreadPool.SetMinThreads(1000, 2000)

        'Setup des Paletten Dialoges
        If My.Settings.KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom Then
            ' With the Custom mode selected, a named palette is loaded into a fresh KryptonPalette
            ' and made global; any other mode is applied directly in the Else branch.
            Dim myPalette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
            KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
            Select Case My.Settings.CustomPalette
                'ExtendedRenderer
                Case "Windows7"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteWindows7(myPalette)
                Case "Asphalt"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteAsphalt(myPalette)
                Case "Chrome"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteChrome(myPalette)
                Case "CreamV2"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteCream(myPalette)
                Case "Green"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteGreen(myPalette)
                Case "Hazel"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteHazel(myPalette)
                Case "McLane"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteMcLane(myPalette)
                Case "Plastic"
                    KryptonManager1.GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPalettePlastic(myPalette)
                Case Else
                    ' Names not in this list fall back to the mode stored in the KGlobalPalette
                    ' setting.
                    KryptonManager1.GlobalPaletteMode = My.MySettings.Default.KGlobalPalette
            End Select
        Else
            KryptonManager1.GlobalPaletteMode = My.Settings.KGlobalPalette
        End If


        ' Legacy profiles are migrated before storage is initialised; a failed migration requests
        ' an exit.
        If Not (Startup.ProfileStorage.MigrateLegacyProfiles()) Then
            Application.Exit()

        End If

        ' Kept on until InitCompleted has shown the window, so the wait cursor spans the whole
        ' background initialisation.
        Application.UseWaitCursor = True

        Loader = New MessageBus

        'starte den splashthread
        SplashThread = New System.Threading.Thread(AddressOf ShowSplash)
        ' The splash gets its own thread because its ShowDialog runs a message loop that would
        ' otherwise block this Load handler.
        SplashThread.Start()

        ' Polls every 100 ms until MessageBus.IsActive reads nonzero, so the Notify calls below
        ' are not sent before the bus reports itself active.
        While Interlocked.Read(MessageBus.IsActive) = False
            Threading.Thread.Sleep(100)
        End While

        ' StatusText is logged before and after InitialiseStorage, which receives the same text.
        LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433254874) & MessageBus.StatusText)
        If Not (Startup.ProfileStorage.InitialiseStorage(MessageBus.StatusText)) Then
            Application.Exit()
        End If
        LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433254818) & MessageBus.StatusText)

        ' Seeds the reopen state from the saved window state; MainWindow_SizeChanged keeps both in
        ' step later.
        AppStartVis = My.Settings.WindowState

        Loader.Notify(0, StringResources.LookupString(1433254795))
        Loader.Notify(5, StringResources.LookupString(1433255019))
        Try
            ' The key is opened read-only under HKLM; if the key is missing OpenSubKey returns
            ' Nothing, the GetValue call then throws, and the catch shows the E0052 text and
            ' requests an exit.
            RegKEY = Registry.LocalMachine.OpenSubKey(StringResources.LookupString(1433204867), False)
            RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433205069))
            RegKEY.Close()
        Catch ex As Exception
            Loader.Notify(99, "ERROR: für Logging-Funktion muss die SQL Datei heruntergeladen werden (E0052)")
            Threading.Thread.Sleep(3000)
            Loader.Notify(100, "Neu starten...")
            LogCore.FileLogWriter.Stop()
            Application.Exit()
        End Try

        ' A missing value gives an empty owner, so the validation below runs with String.Empty
        ' rather than Nothing.
        If Not RegKEY2 Is Nothing Then
            Activation.KeyOwner = RegKEY2

        Else
            Activation.KeyOwner = String.Empty
        End If

        ' Both operands of And are evaluated left to right, so KeyVersion is compared after
        ' TryValidate has run; the loop repeats until the key validates with a version of at least
        ' 2.
        Do Until Validator.TryValidate(Activation.KeyOwner, Activation.KeyKind, Activation._expectedChecksums(0), Activation._expectedChecksums(1), Activation.ExpiryDate, Activation.KeyVersion) And Activation.KeyVersion >= 2

            Loader.Notify(5, "Warte auf Sicherheitsdateien....")
            ' Each pass shows the registration dialog on top; OK rereads the owner from HKLM,
            ' anything else stops logging and requests an exit.
            Dim loginWindow As New RegistryKeyForm
            loginWindow.TopMost = True
            loginWindow.ShowInTaskbar = True
            Dim userClicked As DialogResult = loginWindow.ShowDialog
            loginWindow.Dispose()
            If userClicked = vbOK Then
                Try
                    RegKEY = Registry.LocalMachine.OpenSubKey(StringResources.LookupString(1433204867), False)
                    RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433205069))
                    RegKEY.Close()
                Catch ex As Exception
                    Loader.Notify(99, "ERROR: für Logging-Funktion muss die SQL Datei heruntergeladen werden (E0052)")
                    Threading.Thread.Sleep(3000)
                    Loader.Notify(100, "Neu starten...")
                    LogCore.FileLogWriter.Stop()
                    Application.Exit()
                End Try

                Activation.KeyOwner = RegKEY2

            Else
                'Wenn der Code nicht stimmt .....
                LogCore.FileLogWriter.Stop()
                Loader.Notify(100, "Neu starten...")
                Application.Exit()
                Exit Sub
            End If

            ' The key is checked again right after the dialog so the license kind can be examined
            ' within the same pass; the loop condition then decides whether another pass is
            ' needed.
            If Validator.TryValidate(Activation.KeyOwner, Activation.KeyKind, Activation._expectedChecksums(0), Activation._expectedChecksums(1), Activation.ExpiryDate, Activation.KeyVersion) And Activation.KeyVersion >= 2 Then
                Select Case Activation.KeyKind
                    ' Hardware dongle kinds need nothing more once the key is valid.
                    Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW

                    Case Activation.LicenseKind.ClassicSWDongle
                        ' A software dongle is accepted only with KeyVersion exactly 2; for
                        ' example a valid key of version 3 brings up the dialog again.
                        If Activation.KeyVersion <> 2 Then
                            Loader.Notify(5, StringResources.LookupString(1433255163))
                            Dim trialWindow As New RegistryKeyForm
                            trialWindow.TopMost = True
                            trialWindow.ShowInTaskbar = True
                            Dim userClicked2 As DialogResult = trialWindow.ShowDialog
                            trialWindow.Dispose()
                            If userClicked2 = vbOK Then
                                Try
                                    RegKEY = Registry.LocalMachine.OpenSubKey(StringResources.LookupString(1433204867), False)
                                    RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433205069))
                                    RegKEY.Close()
                                Catch ex As Exception
                                    Loader.Notify(99, "ERROR: für Logging-Funktion muss die SQL Datei heruntergeladen werden (E0052)")
                                    Threading.Thread.Sleep(3000)
                                    Loader.Notify(100, "Neu starten...")
                                    LogCore.FileLogWriter.Stop()
                                    Application.Exit()
                                End Try

                                Activation.KeyOwner = RegKEY2

                            Else
                                'Wenn der Code nicht stimmt .....
                                LogCore.FileLogWriter.Stop()
                                Threading.Thread.Sleep(3000)
                                Loader.Notify(100, "Neu starten...")
                                Application.Exit()
                                Exit Sub
                            End If
                        End If
                    ' Every other kind, ClassicHW included, gets the dialog again.
                    Case Else
                        Loader.Notify(5, StringResources.LookupString(1433255096))
                        Dim trialWindow As New RegistryKeyForm
                        trialWindow.TopMost = True
                        trialWindow.ShowInTaskbar = True
                        Dim userClicked2 As DialogResult = trialWindow.ShowDialog
                        trialWindow.Dispose()
                        If userClicked2 = vbOK Then
                            Try
                                RegKEY = Registry.LocalMachine.OpenSubKey(StringResources.LookupString(1433204867), False)
                                RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433205069))
                                RegKEY.Close()
                            Catch ex As Exception
                                Loader.Notify(99, "ERROR: für Logging-Funktion muss die SQL Datei heruntergeladen werden (E0052)")
                                Threading.Thread.Sleep(3000)
                                Loader.Notify(100, "Neu starten...")
                                LogCore.FileLogWriter.Stop()
                                Application.Exit()
                            End Try

                            Activation.KeyOwner = RegKEY2
                        Else
                            'Wenn der Code nicht stimmt .....
                            LogCore.FileLogWriter.Stop()
                            Threading.Thread.Sleep(3000)
                            Loader.Notify(100, "Neu starten...")
                            Application.Exit()
                            Exit Sub
                        End If
                End Select
            End If
        Loop

        ' Applies the same version rule when the loop body never ran, for example when a version 3
        ' software dongle key validates on the first check.
        If Activation.KeyKind = Activation.LicenseKind.ClassicSWDongle Then

            LogCore.FileLogWriter.WriteEntry("Software Dongle gefunden Computer Dongle akzeptiert.")
            If Activation.KeyVersion <> 2 Then
                Loader.Notify(5, StringResources.LookupString(1433255163))
                Dim trialWindow As New RegistryKeyForm
                trialWindow.TopMost = True
                trialWindow.ShowInTaskbar = True
                Dim userClicked2 As DialogResult = trialWindow.ShowDialog
                trialWindow.Dispose()
                If userClicked2 = vbOK Then
                    Try
                        RegKEY = Registry.LocalMachine.OpenSubKey(StringResources.LookupString(1433204867), False)
                        RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433205069))
                        RegKEY.Close()
                    Catch ex As Exception
                        Loader.Notify(99, "ERROR: für Logging-Funktion muss die SQL Datei heruntergeladen werden (E0052)")
                        Threading.Thread.Sleep(3000)
                        Loader.Notify(100, "Neu starten...")
                        LogCore.FileLogWriter.Stop()
                        Application.Exit()
                    End Try

                    Activation.KeyOwner = RegKEY2
                Else
                    'Wenn der Code nicht stimmt .....
                    LogCore.FileLogWriter.Stop()
                    Threading.Thread.Sleep(3000)
                    Loader.Notify(100, "Neu starten...")
                    Application.Exit()
                    Exit Sub
                End If
            End If

        End If

        Loader.Notify(10, "Computer Identifkation gefunden")

        ' Both checks show E0002 for 10 seconds before the exit is requested; the start goes no further.
        If Not (Startup.AppState.Verify()) Then
            Loader.Notify(100, "Bitte Updater als Administrator starten! (E0002)")
            Threading.Thread.Sleep(10000)
            Loader.Notify(100, "Neu starten...")
            LogCore.FileLogWriter.Stop()
            Application.Exit()
            Exit Sub
        End If

        ' The data store is initialised only after it reports available, with a 3 second pause
        ' before progress 20.
        If Not (Startup.GetDataStore().IsAvailable()) Then
            Loader.Notify(100, "Bitte Updater als Administrator starten! (E0002)")
            Threading.Thread.Sleep(10000)
            Loader.Notify(100, "Neu starten...")
            LogCore.FileLogWriter.Stop()
            Application.Exit()
            Exit Sub
        Else
            Threading.Thread.Sleep(3000)
            Loader.Notify(20, "GARVEVIO Core wird inizialisiert....")
            Startup.GetDataStore().Initialize()
        End If

        ' Created after the data store is initialised, and before the migration that writes into
        ' it.
        AppConfig = New DecoderDataSetModule.SettingsStore

        'Migration
        If Not My.Settings.SettingsMigrated Then
            ' Migration runs only when neither My.Settings.SettingsMigrated nor the store's
            ' "Settings" marker (value "1") is already set.
            If Not (AppConfig.GetSettingValue("Settings", CStr(False)) = "1") Then
                'Migration beginnt hier
                For Each p As System.Configuration.SettingsProperty In My.Settings.Properties
                    ' A name is skipped when it appears with a semicolon on each side inside the
                    ' list string; for example "vb" gives ";vb;", which InStr finds at position
                    ' 27.
                    If InStr("Settings;Settings.Designer;vb;Name", ";" & p.Name & ";", CompareMethod.Binary) = 0 Then

                        ' Only String, Int32, Byte, Boolean and Decimal values are copied, as
                        ' their ToString text; other types such as Size or Point are not migrated.
                        Select Case My.Settings.Item(p.Name).GetType
                            Case GetType(String), GetType(Int32), GetType(Byte), GetType(Boolean), GetType(Decimal)
                                If Not (AppConfig.SetSettingValue(p.Name, My.Settings.Item(p.Name).ToString)) Then

                                    ' The first failed write stops the loop; the markers below are
                                    ' set whether or not every value was copied.
                                    Exit For
                                End If
                        End Select

                    End If

                Next
            End If
        End If

        ' Both markers are written so the migration block is skipped on later starts.
        AppConfig.SetSettingValue("Settings", "1")
        My.Settings.SettingsMigrated = True
        My.Settings.Save()
        ' DirectInput is created only for the three dongle kinds; CloseApp disposes it for the
        ' same kinds.
        Select Case Activation.KeyKind

            Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW

                JoystickBridge.DirectInputService = New SlimDX.DirectInput.DirectInput
                JoystickBridge.DeviceRegistry.AssignIndexes()

            Case Activation.LicenseKind.ClassicSWDongle
                JoystickBridge.DirectInputService = New SlimDX.DirectInput.DirectInput
                JoystickBridge.DeviceRegistry.AssignIndexes()

            Case Else
                LogCore.FileLogWriter.Stop()
                Application.Exit()
        End Select

        Loader.Notify(30, "User Controls,Farben und Gradienten werden geladen....")

        ' The page states are loaded here, and loaded again into a new instance after
        ' BELREBEX.LoadRows. The second instance is the one CloseApp saves.
        PageStates = New Startup.PageStateSync
        PageStates.LoadPageStates()

        ' The guard is initialised before the rows are loaded.
        Guard = New DeviceProtocol.ProcessGuard
        Guard.Initialize()

        Loader.Notify(50, StringResources.LookupString(1433255645))

        BELREBEX.LoadRows()

        PageStates = New Startup.PageStateSync
        PageStates.LoadPageStates()

        ' InitWork runs Initic on a pool thread, and Initic blocks until MainWindowblt is set
        ' below, so InitCompleted always finds MainWindow assigned.
        InitBackgroundWorker.RunWorkerAsync()

        Select Case Activation.KeyKind
            Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW
                MainWindow = New MainForm2
                MainWindow.ShowMainView()

            Case Activation.LicenseKind.ClassicSWDongle
                MainWindow = New MainForm2
                MainWindow.ShowMainView()

            Case Else
                Loader.Notify(100, StringResources.LookupString(1433255611))
                LogCore.FileLogWriter.Stop()
                Application.Exit()
        End Select

        ' Stops the start if no usable main window was created.
        If IsNothing(MainWindow) OrElse MainWindow.IsDisposed Then
            Loader.Notify(100, StringResources.LookupString(1433255552))
            LogCore.FileLogWriter.Stop()
            Application.Exit()
        End If

        BELREBEX.RaiseTicked()

        ' Pending messages are processed before the flag is set that releases the waiting worker.
        Application.DoEvents()
        Interlocked.Exchange(MainWindowblt, True)

        ' Attached only after the window exists; MainWindow_Closing removes it again before
        ' anything else.
        AddHandler MainWindow.FormClosing, AddressOf MainWindow_Closing

    End Sub

    ''' <summary>
    ''' Runs on SplashThread: ShowDialog gives the splash its own message loop, and Dispose follows
    ''' once it closes.
    ''' </summary>
    Private Sub ShowSplash()

        Splashwindow = New SplashForm
        Splashwindow.ShowDialog()
        Splashwindow.Dispose()

    End Sub

    ''' <summary>
    ''' Cancels the normal close so CloseApp can shut things down in its own order; the handler is
    ''' removed first so the Close call in CloseApp does not come back here.
    ''' </summary>
    Private Sub MainWindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True
        RemoveHandler MainWindow.FormClosing, AddressOf MainWindow_Closing
        ' Size and location are saved only in the Normal state, because while minimized or
        ' maximized they are not the restore values.
        If MainWindow.WindowState = FormWindowState.Normal Then
            My.Settings.MainWindowClientSize = MainWindow.Size
            My.Settings.MainWindowLocation = MainWindow.Location
            My.Settings.Save()
        End If
        RemoveHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
        RemoveHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged
        MainWindow.Hide()
        CloseApp()
    End Sub

    ''' <summary>
    ''' Order matters: features are released and state saved while the window still exists, the
    ''' joystick bridge is released before DirectInput is disposed, and logging stops last.
    ''' </summary>
    Private Sub CloseApp()

        ReleaseFeatures()
        My.Settings.Save()
        PageStates.SavePageStates()
        RemoveHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
        RemoveHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged
        RemoveHandler MainWindow.FormClosing, AddressOf MainWindow_Closing
        Startup.DataSession.Close()
        MainWindow.Close()
        MainWindow.Dispose()

        Select Case Activation.KeyKind
            Case Activation.LicenseKind.ClassicSWDongle
                JoystickBridge.BridgeInitializer.Release()
                JoystickBridge.DirectInputService.Dispose()

            Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW
                JoystickBridge.BridgeInitializer.Release()
                JoystickBridge.DirectInputService.Dispose()
        End Select
        LogCore.FileLogWriter.Stop()

        ' IsInitialised is set only by CloseAndShutDown_Click in this class; it is cleared and the
        ' app restarted, otherwise the app exits, first starting the updater with NOSTART when
        ' IsRecovering is set.
        If Startup.IsInitialised Then

            Startup.IsInitialised = False
            Application.Restart()
        Else
            If Startup.IsRecovering Then
                Diagnostics.Process.Start("geo-updater.exe", "NOSTART")
            End If
            Application.Exit()

        End If


    End Sub

    Private Sub KMenu_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowAppMenuItem.Click
        Register_Menu_Click()

    End Sub
    Private Sub Menu_Clicked(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BELREBEXIcon.MouseDoubleClick
        Register_Menu_Click()
    End Sub

    ''' <summary>
    ''' Shared by the tray menu item and a double-click on the tray icon; it creates the window when
    ''' none exists yet, then shows it with the saved placement.
    ''' </summary>
    Private Sub Register_Menu_Click()
        'Symbolleistenicon wurde doppel angeklickt
        If Interlocked.Read(MainWindowblt) = False Then

            Select Case Activation.KeyKind

                Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW
                    MainWindow = New MainForm2
                    MainWindow.ShowMainView()

                Case Activation.LicenseKind.ClassicSWDongle
                    MainWindow = New MainForm2
                    MainWindow.ShowMainView()

                Case Else
                    Loader.Notify(100, StringResources.LookupString(1433255611))
                    LogCore.FileLogWriter.Stop()
                    Application.Exit()
            End Select


            Interlocked.Exchange(MainWindowblt, True)

            AddHandler MainWindow.FormClosing, AddressOf MainWindow_Closing

        End If

        ' Restores the last non-minimized state recorded by MainWindow_SizeChanged, or the saved
        ' state from startup.
        MainWindow.WindowState = AppStartVis

        ' The saved point is used only when both coordinates lie strictly inside the primary
        ' screen bounds; for example X = 1930 on a 1920 wide screen, or X = 0, falls back to
        ' (0,0).
        If (My.Settings.MainWindowLocation.X > 0 And My.Settings.MainWindowLocation.Y > 0) And (My.Settings.MainWindowLocation.X < My.Computer.Screen.Bounds.Width And My.Settings.MainWindowLocation.Y < My.Computer.Screen.Bounds.Height) Then
            MainWindow.Location = My.Settings.MainWindowLocation
        Else
            MainWindow.Location = New Point(0, 0)
        End If
        'fenster muss da sein um zu schauen ob es Großer als der minimale wert ist

        If My.Settings.MainWindowClientSize.Width < MainWindow.MinimumSize.Width Or My.Settings.MainWindowClientSize.Height < MainWindow.MinimumSize.Height Then
        Else
            MainWindow.Size = My.Settings.MainWindowClientSize
        End If


        MainWindow.Show()

        MainWindow.BringToFront()
        MainWindow.Focus()
        MainWindow.TopLevel = True

        ' The geometry handlers are attached only after placement is set, so the assignments above
        ' do not overwrite the saved values.
        AddHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
        AddHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged

    End Sub

    ''' <summary>
    ''' Saves the position only in the Normal state, so a minimized or maximized position never
    ''' becomes the restore point.
    ''' </summary>
    Private Sub MainWindow_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainWindow.WindowState = FormWindowState.Normal Then
            My.Settings.MainWindowLocation = MainWindow.Location
            My.Settings.Save()

        End If
    End Sub

    Private Sub MainWindow_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' On minimize, the per-user flag written by AusblendenWennMinimiertToolStripMenuItem_Click
        ' decides whether the window leaves the taskbar; when hidden, the handlers are detached
        ' until Register_Menu_Click attaches them again.
        If (MainWindow.WindowState = FormWindowState.Minimized) Then
            RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))

            RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433255753), StringResources.LookupString(1433255770))
            If (RegKEY2 = "1") Then

                RemoveHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
                RemoveHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged
                MainWindow.Hide()
            End If
            RegKEY.Close()

        Else
            ' Non-minimized states are recorded both in AppStartVis and in the settings, so
            ' reopening from the tray restores Normal or Maximized.
            AppStartVis = MainWindow.WindowState
            My.Settings.WindowState = AppStartVis

        End If

        If MainWindow.WindowState = FormWindowState.Normal Then
            My.Settings.MainWindowLocation = MainWindow.Location
            My.Settings.MainWindowClientSize = MainWindow.Size


        End If
        My.Settings.Save()


    End Sub

    ''' <summary>
    ''' Stores the flag that InitCompleted reads through CU.LoadFlag on the next start to decide
    ''' whether polling begins.
    ''' </summary>
    Private Sub StartMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartMenuItem.Click
        CU.SetStoredFlag(True)
    End Sub

    Private Sub OfflineMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopMenuItem.Click
        CU.SetStoredFlag(False)

    End Sub

    Private Sub ConnectMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectMenuItem.Click
        ' Starts polling with no delay, unlike the 3000 ms start from InitCompleted.
        CU.StartPollAfterDelay(0)
    End Sub

    Private Sub DisconnectMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisconnectMenuItem.Click
        CU.StartBackgroundTask()
    End Sub

    ''' <summary>
    ''' Writes "1" or "0" from the item's current check state; InitCompleted reads this value to
    ''' start minimized and to set the check box.
    ''' </summary>
    Private Sub MinimiertStartenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinimiertStartenToolStripMenuItem.Click
        RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))
        RegKEY.SetValue(StringResources.LookupString(1433255726), If(MinimiertStartenToolStripMenuItem.Checked, "1", "0"))
        RegKEY.Close()

    End Sub

    ''' <summary>
    ''' The window is hidden only if it was ever created; CloseApp then exits unless IsInitialised
    ''' was already set.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        If Interlocked.Read(MainWindowblt) = True Then
            RemoveHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
            RemoveHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged
            MainWindow.Hide()
        End If
        CloseApp()

    End Sub

    Private Sub CloseAndShutDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAndShutDownToolStripMenuItem.Click
        If Interlocked.Read(MainWindowblt) = True Then
            RemoveHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
            RemoveHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged
            MainWindow.Hide()
        End If

        ' Setting IsInitialised makes CloseApp call Application.Restart instead of
        ' Application.Exit.
        Startup.IsInitialised = True
        CloseApp()

    End Sub

    Private Sub AusblendenWennMinimiertToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AusblendenWennMinimiertToolStripMenuItem.Click
        RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))
        RegKEY.SetValue(StringResources.LookupString(1433255753), If(AusblendenWennMinimiertToolStripMenuItem.Checked, "1", "0"))
        RegKEY.Close()
        ' When the option is switched on while the window is already minimized, it is hidden now,
        ' since SizeChanged will not fire again for that state.
        If AusblendenWennMinimiertToolStripMenuItem.Checked Then
            If MainWindow.WindowState = FormWindowState.Minimized Then
                RemoveHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
                RemoveHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged
                MainWindow.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checked stores the path of AutoStart.cmd in the application folder under the run value;
    ''' unchecked removes that value.
    ''' </summary>
    Private Sub AppStartAuto_hinzufügen(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoStartToolStripMenuItem.Click
        If AutoStartToolStripMenuItem.Checked = True Then
            RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433255737))
            RegKEY.SetValue(StringResources.LookupString(1433255909), My.Application.Info.DirectoryPath & "\AutoStart.cmd")
            RegKEY.Close()

        Else
            RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433255737))

            RegKEY.DeleteValue(StringResources.LookupString(1433255909))
            RegKEY.Close()

        End If
    End Sub

    ''' <summary>
    ''' Runs on a pool thread; the Boolean from Initic becomes the worker's result, and False
    ''' requests an exit.
    ''' </summary>
    Private Sub InitWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles InitBackgroundWorker.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)

        e.Result = Initic()

        If worker.CancellationPending Then
            e.Cancel = True
        End If

        If Not CBool(e.Result) Then

            Application.Exit()

        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after Initic has returned, which happens only after Load set
    ''' MainWindowblt, so MainWindow is assigned here.
    ''' </summary>
    Private Sub InitCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles InitBackgroundWorker.RunWorkerCompleted


        ' The tray check boxes are restored from the per-user "1"/"0" flags; any other value, or
        ' none, leaves them as designed.
        RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))

        RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433255753))
        RegKEY.Close()
        If (RegKEY2 = "1") Then

            AusblendenWennMinimiertToolStripMenuItem.Checked = True
        End If


        RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))

        RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433255726))
        RegKEY.Close()
        If (RegKEY2 = "1") Then

            MinimiertStartenToolStripMenuItem.Checked = True
        End If


        RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433255737))

        ' Ersetzt wert vom registry auto starter
        RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433255909), "NULL")

        If (RegKEY2 = My.Application.Info.DirectoryPath & "\AutoStart.cmd") Then
            AutoStartToolStripMenuItem.Checked = True

        Else
            If RegKEY2 <> "NULL" Then
                Try
                    RegKEY.DeleteValue(StringResources.LookupString(1433255909))
                Catch ex As Exception
                End Try
            End If
            AutoStartToolStripMenuItem.Checked = False
        End If

        RegKEY.Close()

        BELREBEXIcon.Visible = True
        RegKEY = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433204867))
        RegKEY2 = RegKEY.GetValue(StringResources.LookupString(1433255726))

        ' The start-minimized flag overrides the saved window state; the resulting state also
        ' becomes AppStartVis.
        If (RegKEY2 = "1") Then
            MainWindow.WindowState = FormWindowState.Minimized

        Else
            MainWindow.WindowState = My.Settings.WindowState

        End If

        AppStartVis = MainWindow.WindowState

        ' Same placement rules as Register_Menu_Click: the location must lie inside the primary
        ' screen and the size must meet the minimum in both dimensions.
        If (My.Settings.MainWindowLocation.X > 0 And My.Settings.MainWindowLocation.Y > 0) And (My.Settings.MainWindowLocation.X < My.Computer.Screen.Bounds.Width And My.Settings.MainWindowLocation.Y < My.Computer.Screen.Bounds.Height) Then
            MainWindow.Location = My.Settings.MainWindowLocation
        Else
            MainWindow.Location = New Point(0, 0)
        End If
        'fenster muss da sein um zu schauen ob es Großer als der minimale wert ist

        If My.Settings.MainWindowClientSize.Width < MainWindow.MinimumSize.Width Or My.Settings.MainWindowClientSize.Height < MainWindow.MinimumSize.Height Then
        Else
            MainWindow.Size = My.Settings.MainWindowClientSize
        End If


        MainWindow.Show()
        AddHandler MainWindow.SizeChanged, AddressOf MainWindow_SizeChanged
        AddHandler MainWindow.LocationChanged, AddressOf MainWindow_LocationChanged

        Loader.Notify(100, "Neu starten...")

        Application.UseWaitCursor = False

        If Activation.KeyKind = Activation.LicenseKind.ClassicSWDongle Then
            MsgBox("CARPLAY IST AKTIV BITTE BLUETOOTH VERBINDUNG ÜBER RMXPCZ HERSTELLEN", vbInformation, StringResources.LookupString(1433172829))
        End If

        If Not (IsNothing(MainWindow) OrElse MainWindow.IsDisposed) Then
            MainWindow.BringToFront()
            MainWindow.Focus()
            MainWindow.TopLevel = True
        End If


        ' Polling starts after 3000 ms only when the stored flag was left on by
        ' StartMenuItem_Click.
        If CU.LoadFlag() Then
            CU.StartPollAfterDelay(3000)

        End If

    End Sub

    ''' <summary>
    ''' Builds the device tables in a fixed order (state loader, state updater, route map, bus map),
    ''' loads port names, creates the control group and initialises the joystick bridge, reporting
    ''' progress 65 through 95.
    ''' </summary>
    Private Function Initic() As Boolean
        Dim portLoader As SerialPortLookup.PortNameLoader

        Select Case Activation.KeyKind

            ' This list also includes ClassicHW, which the steps below do not include.
            Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHW,
                Activation.LicenseKind.ClassicSWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW
                Loader.Notify(65, "Suche nach GARVEVIO Geräten...")

                StateLoader = New DeviceTables.StateTableLoader
                StateLoader.RebuildTables()

                StateUpdater = New DeviceTables.StateTableUpdater
                StateUpdater.RebuildStateTable()

                Routes = New DeviceTables.RouteTable
                Routes.RebuildRouteMap()

                BusMap = New DeviceTables.BusMapTable
                BusMap.RebuildBusMap()

                System.Threading.Thread.Sleep(500)

        End Select

        Loader.Notify(70, "Gerät anmeldung...")

        portLoader = New SerialPortLookup.PortNameLoader
        portLoader.LoadPortNames()

        System.Threading.Thread.Sleep(500)

        Loader.Notify(80, "Kanalwahl Steuerung starten...")

        ' Created here on the worker thread; the UI code uses it only after InitCompleted has
        ' started.
        CU = New DeviceProtocol.ControlGroup

        Select Case Activation.KeyKind
            Case Activation.LicenseKind.ClassicSWDongle
                JoystickBridge.BridgeInitializer.Initialize()

            Case Activation.LicenseKind.ClassicHWDongle, Activation.LicenseKind.ClassicHWDongle_Plus_SW
                JoystickBridge.BridgeInitializer.Initialize()
        End Select

        System.Threading.Thread.Sleep(500)

        Loader.Notify(85, "...............")

        System.Threading.Thread.Sleep(500)

        Loader.Notify(95, "Vorgang erfolgreich beendet!")
        ' Polls every 10 ms until Load has set the flag, so the completion handler never runs
        ' before MainWindow exists; the function then returns True.
        Do While Interlocked.Read(MainWindowblt) <> True
            Threading.Thread.Sleep(10)
        Loop

        Return True
    End Function

#Region "Invoke-AppendText"

    ''' <summary>
    ''' The delegate and the structure let one value carry all the balloon arguments through
    ''' Control.Invoke.
    ''' </summary>
    Private Delegate Sub BalloonTipCallback(ByVal tip As BalloonTipData)
    Private Structure BalloonTipData
        Dim TimeOut As Integer
        Dim ToolTipIconType As ToolTipIcon
        Dim msg As String
    End Structure

    ''' <summary>
    ''' NameChanged may be raised off the UI thread; Invoke marshals the call and waits for it, and
    ''' the one-element array matches the delegate's single parameter.
    ''' </summary>
    Private Sub SystrayMessage(ByRef pMessage As String) Handles BELREBEX.NameChanged
        Dim myBalloon As BalloonTipData

        With myBalloon
            ' Passed to ShowBalloonTip as its timeout in milliseconds; the icon is always Error
            ' for this event.
            .TimeOut = 30
            .msg = pMessage
            .ToolTipIconType = ToolTipIcon.Error
        End With

        If (Me.InvokeRequired) Then
            Dim d As New BalloonTipCallback(AddressOf DoInvokeBallon)
            Dim retVal As Object() = New Object(0) {}

            retVal(0) = myBalloon

            Me.Invoke(d, retVal)
        Else
            'Aufruf vom eigenen Thread
            DoInvokeBallon(myBalloon)
        End If

    End Sub

    ''' <summary>
    ''' Shows the error balloon, brings an existing undisposed window to the front and plays the
    ''' exclamation sound.
    ''' </summary>
    Private Sub DoInvokeBallon(ByVal e As BalloonTipData)
        BELREBEXIcon.ShowBalloonTip(e.TimeOut, StringResources.LookupString(1433172829), e.msg, e.ToolTipIconType)
        If Not (IsNothing(MainWindow) OrElse MainWindow.IsDisposed) Then
            MainWindow.BringToFront()
            MainWindow.Focus()
            MainWindow.TopLevel = True
        End If


        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)

    End Sub
    ''' <summary>
    ''' Information balloon for the started state; the window is raised only if it exists and is not
    ''' disposed.
    ''' </summary>
    Private Sub dispAPPTIME()
        BELREBEXIcon.ShowBalloonTip(10, StringResources.LookupString(1433172829), StringResources.LookupString(1433247905), ToolTipIcon.Info)

        If Not (IsNothing(MainWindow) OrElse MainWindow.IsDisposed) Then
            MainWindow.BringToFront()
            MainWindow.Focus()
            MainWindow.TopLevel = True
        End If


    End Sub

    ''' <summary>
    ''' Information balloon for the stopped state, with any exception from showing it swallowed.
    ''' </summary>
    Private Sub dispIOSTOPPED()

        Try
            BELREBEXIcon.ShowBalloonTip(10, StringResources.LookupString(1433172829), StringResources.LookupString(1433247881), ToolTipIcon.Info)

            If Not (IsNothing(MainWindow) Or MainWindow.IsDisposed) Then
                MainWindow.BringToFront()
                MainWindow.Focus()
                MainWindow.TopLevel = True
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A True pShow shows the started balloon on the UI thread, then each of four settings
    ''' independently starts its delayed control action with no delay; a missing setting defaults to
    ''' "False", which CBool turns into False.
    ''' </summary>
    Private Sub dispINIT(ByRef pShow As Boolean) Handles BELREBEX.Count
        If pShow Then

            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf dispAPPTIME))
            Else
                dispAPPTIME()
            End If

            If CBool(AppConfig.GetSettingValue("AutoHello", CStr(False))) Then
                CU.StartDelayedRelayOn(0)
            End If

            If CBool(AppConfig.GetSettingValue("GoodBye", CStr(False))) Then
                CU.StartDelayedRelayOff(0)
            End If

            If CBool(AppConfig.GetSettingValue("GongTrueHomeKey", CStr(False))) Then

                CU.StartDelayedPulse(0)

            End If

            If CBool(AppConfig.GetSettingValue("GongTrueMenuKey", CStr(False))) Then

                CU.StartDelayedLatch(0)

            End If

        Else

            ' A False pShow shows the stopped balloon and stops all four services without checking
            ' the state flags that ReleaseFeatures checks.
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf dispIOSTOPPED))
            Else
                dispIOSTOPPED()
            End If

            DeviceProtocol.InputHooks.Stop()
            DeviceProtocol.DbSync.Stop()
            DeviceProtocol.CentralDb.Stop()
            DeviceProtocol.ActiveSession.Stop()

        End If
    End Sub
#End Region

    ''' <summary>
    ''' The services are stopped only while BELREBEX reports running, and each only when its own state
    ''' flag is set.
    ''' </summary>
    Private Sub BELREBEX_Flag() Handles BELREBEX.Flag
        ' Each BELREBEX state getter is paired with one service: visible with InputHooks, loaded
        ' with CentralDb, suspended with DbSync and enabled with ActiveSession.
        If BELREBEX.GetIsRunning() Then
            If BELREBEX.GetIsVisible() Then
                DeviceProtocol.InputHooks.Stop()
            End If
            If BELREBEX.GetIsLoaded() Then
                DeviceProtocol.CentralDb.Stop()
            End If
            If BELREBEX.GetIsSuspended() Then
                DeviceProtocol.DbSync.Stop()
            End If
            If BELREBEX.GetIsEnabled() Then
                DeviceProtocol.ActiveSession.Stop()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called first by CloseApp; uses the same pairing as BELREBEX_Flag, with the running state
    ''' also stopping PacketEncoder.
    ''' </summary>
    Public Sub ReleaseFeatures()
        If BELREBEX.GetIsVisible() Then
            DeviceProtocol.InputHooks.Stop()
        End If
        If BELREBEX.GetIsLoaded() Then
            DeviceProtocol.CentralDb.Stop()
        End If
        If BELREBEX.GetIsSuspended() Then
            DeviceProtocol.DbSync.Stop()
        End If
        If BELREBEX.GetIsEnabled() Then
            DeviceProtocol.ActiveSession.Stop()
        End If
        If BELREBEX.GetIsRunning() Then
            DeviceProtocol.PacketEncoder.Stop()
        End If
    End Sub

    ''' <summary>
    ''' The ByRef arguments are filled for the raiser of the event; when a setting is off, the
    ''' matching argument is set to Nothing so the raiser gets no data.
    ''' </summary>
    Private Sub BELREBEX_Param(ByRef layout As Integer(,), ByRef data As Byte()) Handles BELREBEX.Param
        If CBool(AppConfig.GetSettingValue(StringResources.LookupString(1433192909), CStr(False))) Then
            Startup.AppState.ReadLayout(layout)
        Else
            layout = Nothing
        End If
        If CBool(AppConfig.GetSettingValue(StringResources.LookupString(1433192956), CStr(False))) Then
            Startup.AppState.ReadBlock(1, data)
        Else
            data = Nothing
        End If
    End Sub

    ''' <summary>
    ''' This is the write counterpart of BELREBEX_Param, gated by the same two settings. Block number 1
    ''' is used for both read and write.
    ''' </summary>
    Private Sub BELREBEX_Block(ByRef layout As Integer(,), ByRef data As Byte()) Handles BELREBEX.Block
        ' Writes only when the matching setting is on; the arguments are left unchanged either
        ' way.
        If CBool(AppConfig.GetSettingValue(StringResources.LookupString(1433192909), CStr(False))) Then
            Startup.AppState.WriteLayout(layout)
        End If
        If CBool(AppConfig.GetSettingValue(StringResources.LookupString(1433192956), CStr(False))) Then
            Startup.AppState.WriteBlock(1, data)
        End If
    End Sub

End Class
