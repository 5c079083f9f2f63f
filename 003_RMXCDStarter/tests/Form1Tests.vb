' Form1, the start menu: each button starts what lies in the folder it names, relative to the working folder.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "rmxcd-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldDirectory As String = Environment.CurrentDirectory
    Private ReadOnly form As New Form1()

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Environment.CurrentDirectory = oldDirectory
        Directory.Delete(folder, True)
    End Sub

    ' A script under the name of the installer, which leaves a mark when it is started.
    Private Sub PlaceInstaller(ByVal relativePath As String)
        Dim file As String = Path.Combine(folder, relativePath)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & "touch """ & file & ".started""" & vbLf)
        Process.Start("chmod", "+x """ & file & """").WaitForExit()
    End Sub

    Private Function WasStarted(ByVal relativePath As String) As Boolean
        Dim mark As String = Path.Combine(folder, relativePath) & ".started"
        For i As Integer = 1 To 50
            If IO.File.Exists(mark) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Private Sub Click(ByVal name As String)
        CType(form.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub EachButtonStartsWhatLiesInItsFolder()
        Dim bits As String = If(Form1.Is64BitOperatingSystem(), "64", "32")
        Dim usb As String = Path.Combine("BELREBEX950USB", "dpinst" & bits & ".exe")
        Dim com As String = Path.Combine("com0com", If(bits = "64", "setupx64.exe", "setup.exe"))
        Dim setup As String = Path.Combine("SYNOLIA", "setup.exe")
        Dim manual As String = "Installationsanleitung.pdf"
        For Each file As String In {usb, com, setup, manual}
            PlaceInstaller(file)
        Next
        form.Show()
        Click("InstallUSBButton")
        Click("InstallcomButton")
        Click("InstallSYNOLIAButton")
        Click("OpenManualButton")
        Assert.True(WasStarted(usb))
        Assert.True(WasStarted(com))
        Assert.True(WasStarted(setup))
        Assert.True(WasStarted(manual))
    End Sub

    <Fact>
    Public Sub MissingInstallersArePassedOverAndCloseEndsTheMenu()
        form.Show()
        Click("InstallUSBButton")
        Click("InstallcomButton")
        Click("InstallSYNOLIAButton")
        Click("OpenManualButton")
        Assert.True(form.Visible)
        Click("CloseButton")
        Assert.True(form.IsDisposed OrElse Not form.Visible)
    End Sub

    <Fact>
    Public Sub LoadShowsTheFirstLineOfVersionTxtOrKeepsVersion()
        Dim label As Control = form.Controls.Find("VersionLabel", True)(0)
        form.Show()
        Assert.Equal("Version", label.Text)
        form.Close()

        IO.File.WriteAllText(Path.Combine(folder, "Version.txt"), "2.0.17" & vbLf & "second line" & vbLf)
        Using second As New Form1()
            second.Show()
            Assert.Equal("Version 2.0.17", second.Controls.Find("VersionLabel", True)(0).Text)
        End Using
    End Sub
End Class
