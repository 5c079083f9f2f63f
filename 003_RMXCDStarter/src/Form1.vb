' Launcher window whose buttons start setup executables and a PDF manual from folders under the
' process's current working directory. The USB and com0com handlers use Is64BitOperatingSystem to
' choose between a 64-bit and a 32-bit executable. The SYNOLIA and manual handlers always open one
' fixed file. Each launch, and the version read on load, sits in a Try with an empty Catch. A
' missing or failing file therefore leaves the form unchanged and shows no message.
Imports System.IO
Imports System.Diagnostics
Imports System.Windows.Forms

Public Class Form1

    Private Sub InstallUSBButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallUSBButton.Click
        ' Paths are built from Environment.CurrentDirectory, not the executable's folder, so
        ' starting the program from another working directory points every button elsewhere.
        Dim belrebex950Directory As String = System.IO.Path.Combine(Environment.CurrentDirectory, "BELREBEX950USB")
        Dim arguments As String
        Try

            If Form1.Is64BitOperatingSystem() Then
                arguments = System.IO.Path.Combine(belrebex950Directory, "dpinst64.exe")
            Else
                arguments = System.IO.Path.Combine(belrebex950Directory, "dpinst32.exe")
            End If

            ' Process.Start throws when the file is absent, and the empty Catch discards that
            ' error.
            System.Diagnostics.Process.Start(arguments)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub InstallcomButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallcomButton.Click
        ' Same pattern as the USB handler, but with the com0com folder and the
        ' setupx64.exe/setup.exe pair.
        Dim belrebex950Directory As String = System.IO.Path.Combine(Environment.CurrentDirectory, "com0com")
        Dim arguments As String
        Try

            If Form1.Is64BitOperatingSystem() Then
                arguments = System.IO.Path.Combine(belrebex950Directory, "setupx64.exe")
            Else
                arguments = System.IO.Path.Combine(belrebex950Directory, "setup.exe")
            End If

            System.Diagnostics.Process.Start(arguments)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub InstallSYNOLIAButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallSYNOLIAButton.Click

        Dim belrebex950Directory As String = System.IO.Path.Combine(Environment.CurrentDirectory, "SYNOLIA")

        Try

            ' This folder has no bitness check: the same setup.exe is started on every system.
            Dim arguments As String = System.IO.Path.Combine(belrebex950Directory, "setup.exe")
            System.Diagnostics.Process.Start(arguments)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub OpenManualButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenManualButton.Click
        Dim currentDirectory As String = Environment.CurrentDirectory

        Try
            Dim arguments As String = System.IO.Path.Combine(currentDirectory, "Installationsanleitung.pdf")
            System.Diagnostics.Process.Start(arguments)

        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function Is64BitOperatingSystem() As Boolean
        ' ToUpper makes the match case-insensitive, so "C:\Program Files (x86)" gives True and
        ' "C:\Program Files" gives False.
        Return Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToUpper().Contains("X86")
    End Function

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The relative name resolves against the current directory, like the button paths.
            Dim fi As FileInfo = New FileInfo("Version.txt")
            Using sr As StreamReader = fi.OpenText()
                ' Only the first line is read; an empty file makes ReadLine return Nothing,
                ' leaving the label as just "Version ".
                VersionLabel.Text = "Version " & sr.ReadLine()
            End Using
        Catch ex As Exception

        End Try

    End Sub
End Class
