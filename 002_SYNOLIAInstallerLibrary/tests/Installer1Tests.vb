' Installer1 as the install utility drives it: parameters in its Context, then Install or Uninstall.
' Its own error path shows message boxes; the tests answer them and keep their texts.
Imports System.Configuration.Install
Imports System.Linq

Public Class Installer1Tests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "inst-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly messages As New List(Of String)
    Private WithEvents answerer As New Timer() With {.Interval = 50}

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "Target"))
        answerer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Dispose()
        Directory.Delete(folder, True)
    End Sub

    ' Answers each message box with its default button, keeping its text.
    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            Dim text = open.GetType().GetProperty("UIAMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            messages.Add(If(text Is Nothing, open.Text, CStr(text.GetValue(open, Nothing))))
            open.Close()
        Next
    End Sub

    Private Function Create(ByVal ParamArray parameters() As String) As SYNOLIAInstallerLibrary.Installer1
        Dim inst As New SYNOLIAInstallerLibrary.Installer1()
        inst.Context = New InstallContext(Nothing, parameters)
        Return inst
    End Function

    ' As the README runs it, from the library's folder: through the install-utility stand-in (stubs/InstallUtil), which
    ' hands the parameters on with their values as given, into a target folder whose path has capitals.
    <Fact>
    Public Sub InstallRunsThroughTheNativeImagesAndMovesTheBetaData()
        Dim target As String = Path.Combine(folder, "Target")
        IO.File.WriteAllText(Path.Combine(target, "Helper.dll"), "")
        Dim oldData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "valdarix digital", "BELREBEX-PC-Zentrale 2.0")
        Directory.CreateDirectory(oldData)
        IO.File.WriteAllText(Path.Combine(oldData, "licence.dat"), "beta")

        Dim host As Reflection.MethodInfo = Reflection.Assembly.Load("InstallUtil").EntryPoint
        Assert.Equal(0, host.Invoke(Nothing, New Object() {New String() {"/AppFile=" & Path.Combine(target, "App.exe"),
            "/TempPath=" & Path.GetTempPath(), "/SourcePath=" & folder, "/SerialNo=123", "/TargetDir=" & target,
            "/PersonalFolderPath=" & folder & "\\", "SYNOLIAInstallerLibrary.dll"}}))

        ' Under Mono the registry's access rules and the native-image tool are not there: each
        ' failure is told and passed over, one per library in TargetDir and one for the application.
        Assert.Equal(3, messages.Count)
        Assert.StartsWith("Registry Programminformationen", messages(0))
        Assert.All(messages.Skip(1), Sub(m) Assert.StartsWith("Fehler beim generieren des nativen Images", m))
        Assert.Equal("beta", IO.File.ReadAllText(Path.Combine(folder, "valdarix digital", "BELREBEX-PC-Zentrale 2.0", "licence.dat")))
        Assert.False(Directory.Exists(oldData))
    End Sub

    <Fact>
    Public Sub InstallWithoutAnApplicationIsRefused()
        Dim inst = Create("TargetDir=" & folder, "PersonalFolderPath=" & folder & "\\")
        Dim ex = Assert.Throws(Of InstallException)(Sub() inst.Install(New Hashtable()))
        Assert.Equal("No application specified", ex.Message)
    End Sub

    <Fact>
    Public Sub UninstallDeletesTheDataFileThenNeedsTheApplication()
        Dim dataFile As String = Path.Combine(folder, "data.sdf")
        IO.File.WriteAllText(dataFile, "")
        Create("AppFile=" & Path.Combine(folder, "App.exe"), "DataFile=" & dataFile).Uninstall(Nothing)
        Assert.False(IO.File.Exists(dataFile))
        Assert.Contains(messages, Function(m) m.Length > 0)

        IO.File.WriteAllText(dataFile, "")
        Dim ex = Assert.Throws(Of InstallException)(Sub() Create("DataFile=" & dataFile).Uninstall(Nothing))
        Assert.False(IO.File.Exists(dataFile))
    End Sub
End Class
