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
        Directory.CreateDirectory(Path.Combine(folder, "target"))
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

    <Fact>
    Public Sub InstallRunsThroughTheNativeImagesAndMovesTheBetaData()
        Dim target As String = Path.Combine(folder, "target")
        IO.File.WriteAllText(Path.Combine(target, "Helper.dll"), "")
        Dim oldData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "valdarix digital", "BELREBEX-PC-Zentrale 2.0")
        Directory.CreateDirectory(oldData)
        IO.File.WriteAllText(Path.Combine(oldData, "licence.dat"), "beta")

        Create("AppFile=" & Path.Combine(target, "App.exe"), "TargetDir=" & target, "SerialNo=123",
               "PersonalFolderPath=" & folder & "\\").Install(New Hashtable())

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
