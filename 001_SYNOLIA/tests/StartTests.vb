Imports System.Threading
Imports Microsoft.Win32

' The program's start: first run, splash, profiles, the licence key dialog, the steps behind the check and the
' tray menu. Registry paths are the hidden strings' stand-ins (each id stands for itself as text).
Public Class StartTests

    Private Shared ReadOnly Home As String = FileIO.SpecialDirectories.MyDocuments

    Private Shared Function Id(ByVal n As Integer) As String
        Return StringResources.LookupString(n)
    End Function

    ' What the installer leaves (the HKLM product key, without a licence key) and the profile path under the id the
    ' storage step opens (the stand-in splits the one real path into two ids). HKLM must be isolated by the run.
    Private Shared Sub SeedInstall()
        Assert.False(String.IsNullOrEmpty(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")), "MONO_REGISTRY_PATH must isolate HKLM")
        Registry.LocalMachine.CreateSubKey(Id(1433204867)).Close()
        SeedProfileKey("default", Home & Id(1433235775) & "\Default")
    End Sub

    Private Shared Sub SeedProfileKey(ByVal name As String, ByVal folder As String)
        Using k = Registry.CurrentUser.CreateSubKey(Id(1433227246) & name)
            k.SetValue("MainDirectory", folder)
        End Using
    End Sub

    ' Init_Main_Window's steps before the splash and the storage step (the splash hands over the active profile).
    Private Shared Sub StartToStorage()
        Registry.CurrentUser.CreateSubKey(Id(1433204867)).Close()
        IO.Directory.CreateDirectory(Startup.DocumentsRootPath)
        Assert.True(Startup.ProfileStorage.MigrateLegacyProfiles())
        SeedProfileKey("default", Startup.ProfileStorage.GetProfileFolder("default"))
        Assert.True(Startup.ProfileStorage.InitialiseStorage("default"))
    End Sub

    Private Shared Function FindOpen(Of T As Form)() As T
        Try
            Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.IsHandleCreated AndAlso f.Visible)
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ' The program's process ends after its start; this test process goes on, so an ended tray host is unhooked from the
    ' device session's shared events (its WithEvents field set to Nothing, which is how VB detaches) and disposed.
    Private Shared Sub EndTrayHost(ByVal tray As MainForm)
        GetType(MainForm).GetProperty("BELREBEX", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(tray, Nothing)
        tray.Dispose()
    End Sub

    <Fact>
    Public Sub FirstStartShowsSplashCreatesDefaultAndStopsAtKeyDialog()
        SeedInstall()
        Dim seen As New List(Of String)
        Dim splash As SplashForm = Nothing
        Dim notes As New Concurrent.ConcurrentQueue(Of String)
        Dim recorder As New MessageBus.MessageHandler(Sub(p, m) notes.Enqueue(p & " " & m))
        Dim driver As New Thread(
            Sub()
                Dim shown As RegistryKeyForm = Nothing
                For i = 1 To 1200
                    Thread.Sleep(50)
                    Dim f = FindOpen(Of RegistryKeyForm)()
                    If f Is Nothing OrElse f Is shown Then Continue For
                    shown = f
                    splash = FindOpen(Of SplashForm)()
                    Dim onSplash = If(splash Is Nothing, "none", CStr(splash.Invoke(Function() splash.ProgressBar1.Value & " " & splash.Label2.Text)))
                    f.Invoke(Sub()
                                 seen.Add("key dialog")
                                 seen.Add("splash " & onSplash)
                                 f.KryptonMaskedTextBox1.Text = "ABCDE-FGHI-JKLM-NOPQ-RSTU"
                                 seen.Add("set key enabled " & f.KryptonButton2.Enabled)
                                 f.KryptonButton2.PerformClick()
                                 seen.Add("after set key " & f.DialogResult.ToString())
                                 f.KryptonButton1.PerformClick()
                             End Sub)
                Next
            End Sub) With {.IsBackground = True}
        driver.Start()

        MessageBus.Subscribe(recorder)
        Try
            GetType(MainForm).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        Finally
            MessageBus.Unsubscribe(recorder)
            EndTrayHost(Application.OpenForms.OfType(Of MainForm)().Single())
        End Try

        Assert.True(seen.Count >= 4, "no key dialog; the splash was told: " & String.Join(" | ", notes))
        Assert.Equal({"key dialog", "splash 5 Warte auf Sicherheitsdateien....", "set key enabled False", "after set key None"}, seen.Take(4))
        Assert.Equal(1, seen.Where(Function(s) s = "key dialog").Count())
        ' Cancel ends the program: the splash thread closes its window too (else the process would stay up).
        For i = 1 To 50
            If splash.IsDisposed Then Exit For
            Thread.Sleep(100)
        Next
        Assert.True(splash.IsDisposed)
        Assert.True(IO.Directory.Exists(Startup.DocumentsRootPath))
        Dim profiles = Startup.ProfileStorage.ListProfiles()
        Dim def = profiles.Single(Function(p) p.Name.Equals("Default", StringComparison.OrdinalIgnoreCase))
        For Each d In {Id(1433227065), "Backup", "Template"}
            Assert.True(IO.Directory.Exists(def.FolderPath & "\" & d), d)
        Next
        Assert.Equal("default", Startup.ProfileStorage.GetActiveProfileName().ToLower())
        Assert.False(Startup.ProfileStorage.IsMigrationDone())
        Assert.True(IO.Directory.Exists(Startup.AppDataRoot & "\Log"))
        Assert.True(IO.File.Exists(Startup.DocumentsRootPath & Id(1433212838)), "file log")
    End Sub

    <Fact>
    Public Sub ProfilesAreCreatedListedSetActiveAndRenamed()
        StartToStorage()
        Dim name = "Zweig" & Guid.NewGuid().ToString("N").Substring(0, 6), renamed = "Ast" & name
        Assert.True(Startup.ProfileStorage.CreateProfile(name, False, String.Empty))
        Dim made = Startup.ProfileStorage.ListProfiles().Single(Function(p) p.Name.Equals(name, StringComparison.OrdinalIgnoreCase))
        Assert.True(IO.Directory.Exists(made.FolderPath & "\Backup"))

        Assert.True(Startup.ProfileStorage.SetActiveProfile(made.Name))
        Assert.Equal(made.Name, Startup.ProfileStorage.GetActiveProfileName())
        Assert.False(Startup.ProfileStorage.SetActiveProfile("Fehlt"))
        Assert.Equal(made.Name, Startup.ProfileStorage.GetActiveProfileName())

        ' A move into the profile's own folder or a folder above it is refused, and the folder is kept.
        Dim parent As String = IO.Path.Combine(IO.Path.GetTempPath(), name), folder As String = IO.Path.Combine(parent, name)
        IO.Directory.CreateDirectory(folder)
        SeedProfileKey(name, folder)
        Assert.False(Startup.ProfileStorage.MoveProfileFolder(name, folder))
        Assert.False(Startup.ProfileStorage.MoveProfileFolder(name, parent))
        Assert.True(IO.Directory.Exists(folder))
        IO.Directory.Delete(parent, True)

        SeedProfileKey(name, made.FolderPath)
        Assert.True(Startup.ProfileStorage.RenameProfile(name, renamed))
        Assert.False(IO.Directory.Exists(made.FolderPath))
        Assert.Null(Registry.CurrentUser.OpenSubKey(Id(1433227246) & name))
        Assert.True(Startup.ProfileStorage.InitialiseStorage(renamed))
        Assert.True(IO.Directory.Exists(Startup.RegistryInstallPath & "\Template"))
        Assert.True(Startup.ProfileStorage.SetActiveProfile("default"))
    End Sub

    <Fact>
    Public Sub StepsBehindTheCheckRunInInitMainWindowOrder()
        StartToStorage()
        Assert.NotNull(Startup.GetDataStore())
        Assert.NotNull(Startup.GetKryptonManager())
        ' As after the check (a test-only setting, never through a key). Under the stand-in the data steps
        ' (AppState.Verify, the data store, SettingsStore, PageStateSync, ProcessGuard, LoadRows, Initic's RouteTable /
        ' BusMapTable) stop at hidden file names and connection strings, and so does AssignIndexes once a joystick is
        ' attached: they are left out, as are Initic's StateTableLoader / Updater (they run, but stay hooked to the
        ' device's shared events in this process). MainForm2 cannot be constructed under the stand-in.
        Activation.KeyKind = Activation.LicenseKind.ClassicHWDongle
        Try
            JoystickBridge.DirectInputService = New SlimDX.DirectInput.DirectInput
            JoystickBridge.DeviceRegistry.AssignIndexes()
            Call New SerialPortLookup.PortNameLoader().LoadPortNames()
            Assert.Equal(IO.Ports.SerialPort.GetPortNames().Length, Startup.FolderNames.Length)
            Dim cu As New DeviceProtocol.ControlGroup
        Finally
            Activation.KeyKind = Activation.LicenseKind.None
        End Try
    End Sub

    <Fact>
    Public Sub TrayMenuStoresStartMinimisedHideAndAutoStart()
        Registry.CurrentUser.CreateSubKey(Id(1433204867)).Close()
        Dim options = Function(v As Integer) Registry.CurrentUser.OpenSubKey(Id(1433204867)).GetValue(Id(v))
        Dim autoStart = Function() Registry.CurrentUser.OpenSubKey(Id(1433255737)).GetValue(Id(1433255909))
        Dim tray As New MainForm()
        Try
            ' InitCompleted and MainWindow_SizeChanged read both options back as "1".
            tray.MinimiertStartenToolStripMenuItem.PerformClick()
            Assert.Equal("1", options(1433255726))
            tray.MinimiertStartenToolStripMenuItem.PerformClick()
            Assert.Equal("0", options(1433255726))
            ' Checking "hide when minimised" also looks at the main window, which cannot be built under the stand-in.
            tray.AusblendenWennMinimiertToolStripMenuItem.Checked = True
            tray.AusblendenWennMinimiertToolStripMenuItem.PerformClick()
            Assert.Equal("0", options(1433255753))

            tray.AutoStartToolStripMenuItem.PerformClick()
            Assert.Equal(ProjectInstances.GetKf().Info.DirectoryPath & "\AutoStart.cmd", autoStart())
            tray.AutoStartToolStripMenuItem.PerformClick()
            Assert.Null(autoStart())
        Finally
            EndTrayHost(tray)
        End Try
    End Sub

End Class
