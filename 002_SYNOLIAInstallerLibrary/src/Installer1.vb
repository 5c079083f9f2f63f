Imports System.ComponentModel
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.Text
Imports System.Runtime.InteropServices


''' <summary>
''' Installer custom action that, on install, records the product version, target path and serial
''' number under a machine-wide registry key, grants the local Users group full control of that key
''' and precompiles the installed assemblies with ngen. Install then moves any older data folder
''' from the common application-data area into the folder given by the PersonalFolderPath parameter.
''' Uninstall reverses the registry entries only when their stored version matches this assembly,
''' asks whether to keep the serial, deletes the data file and removes the application's native
''' image. The fields carry parameter values from Install into MigrateBetaData, so MigrateBetaData
''' depends on Install having set them first.
''' </summary>
<RunInstaller(True)> _
Public Class Installer1

    Inherits System.Configuration.Install.Installer

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub
#Region " Component Designer generated code "

    ''' <summary>
    ''' Only builds the designer container; all real work happens in Install and Uninstall, which
    ''' read their inputs from Context.Parameters.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Set from the installer parameters in Install; PersonalFolderDir is read later by
    ''' MigrateBetaData, so it is only valid after Install has run.
    ''' </summary>
    Private SerialNo As String
    Private TargetDir As String
    Private PersonalFolderDir As String

    ''' <summary>
    ''' Fills Buffer with the runtime's install directory, which is concatenated directly with
    ''' ngen.exe to locate the native image generator; Length receives the number of characters
    ''' written.
    ''' </summary>
    Private Declare Function GetCORSystemDirectory Lib "mscoree.dll" ( _
                        <MarshalAs(UnmanagedType.LPWStr)> _
                        ByVal Buffer As StringBuilder, _
                        ByVal BufferLength As Integer, _
                        ByRef Length As Integer) As Integer

    ''' <summary>
    ''' Demands SecurityPermission of every caller in the stack before the override runs.
    ''' </summary>
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand)> _
    Public Overrides Sub Install(ByVal savedState As System.Collections.IDictionary)
        ' The base installer runs first, so the custom steps below happen after its own install
        ' work.
        MyBase.Install(savedState)

        Dim appFile As String = Me.Context.Parameters("AppFile")
        Dim TempPath As String = Me.Context.Parameters("TempPath")
        Dim SourcePath As String = Me.Context.Parameters("SourcePath")
        SerialNo = Me.Context.Parameters("SerialNo")
        TargetDir = Me.Context.Parameters("TargetDir")
        PersonalFolderDir = Me.Context.Parameters("PersonalFolderPath")
        ' Mid keeps characters 1 through Length-2, dropping the final two; for example, a
        ' 12-character parameter value becomes its first 10 characters.
        PersonalFolderDir = Mid(PersonalFolderDir, 1, PersonalFolderDir.Length - 2)
        If appFile = "" Then
            Throw New InstallException("No application specified")
        End If
        If SerialNo Is Nothing Then
            SerialNo = ""
        End If


        ' The Users group is resolved from its well-known SID and translated to an account name,
        ' so the access rule does not depend on the localized group name.
        Dim sid As New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing)
        Dim acct As NTAccount = TryCast(sid.Translate(GetType(NTAccount)), NTAccount)
        Dim loggedInDomain As String = acct.ToString

        Try


            ' CreateSubKey opens the key or creates it if missing; any failure in this block only
            ' shows a message box, and installation continues.
            Dim regKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\valdarix digital\BELREBEX-PC-Zentrale 2.0")
            Dim sec As RegistrySecurity = regKey.GetAccessControl(AccessControlSections.Access)

            ' Allow the users group to manipulate the registry key
            sec.AddAccessRule(New RegistryAccessRule(loggedInDomain, RegistryRights.FullControl, InheritanceFlags.ContainerInherit, PropagationFlags.None, AccessControlType.Allow))

            ' Apply the new permission to the registry. 
            regKey.SetAccessControl(sec)

            ' This version string is what Uninstall compares against before it removes any values.
            regKey.SetValue("Version", My.Application.Info.Version.ToString)
            regKey.SetValue("Path", TargetDir)
            regKey.SetValue("Serial", SerialNo)
            regKey.Close()
        Catch ex As Exception
            MsgBox("Registry Programminformationen konnten nicht geschrieben werden." & vbNewLine & _
                   "Stellen Sie sicher, dass Sie über administrative Rechte verfügen.")
        End Try

        Dim sb As New StringBuilder(1024)
        Dim length As Integer
        GetCORSystemDirectory(sb, sb.Capacity, length)

        ' Only top-level DLLs in TargetDir are compiled; DLLs whose path contains the installer
        ' library's name are skipped.
        For Each DLLFile As String In IO.Directory.GetFiles(TargetDir, "*.dll")
            If Not DLLFile.Contains("SYNOLIAInstallerLibrary") Then
                ' Doubled backslashes are collapsed, and the path is quoted below so spaces in it
                ' survive as one ngen argument.
                DLLFile = Replace(DLLFile, "\\", "\")
                Dim myProcessStartInfo = New ProcessStartInfo(sb.ToString & "ngen.exe", "install """ & DLLFile & """")
                myProcessStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                Dim myProcess As Process
                Try
                    myProcess = System.Diagnostics.Process.Start(myProcessStartInfo)
                    Using myProcess
                        ' Each ngen run finishes before the next starts; a failure is reported and
                        ' the loop continues with the next DLL.
                        myProcess.WaitForExit()
                    End Using
                Catch ex As Exception
                    MsgBox("Fehler beim generieren des nativen Images:" & vbNewLine & _
                        myProcessStartInfo.ToString & vbNewLine & _
                        ex.Message)

                End Try
            End If
        Next

        ' The application file itself is compiled last, after all its DLLs.
        Dim myProcessStartInfo2 = New ProcessStartInfo(sb.ToString & "ngen.exe", "install """ & appFile & """")
        myProcessStartInfo2.WindowStyle = ProcessWindowStyle.Hidden
        Dim myProcess2 As Process
        Try
            myProcess2 = System.Diagnostics.Process.Start(myProcessStartInfo2)
            Using myProcess2
                myProcess2.WaitForExit()
            End Using
        Catch ex As Exception
            MsgBox("Fehler beim generieren des nativen Images:" & vbNewLine & _
                    myProcessStartInfo2.ToString & vbNewLine & _
                    ex.Message)

        End Try

        MigrateBetaData()

    End Sub
    ''' <summary>
    ''' The old folder is deleted only if the whole recursive copy succeeds, because an exception
    ''' skips the Delete; nothing happens when the old folder does not exist.
    ''' </summary>
    Private Sub MigrateBetaData()
        Dim oldLicFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\valdarix digital\BELREBEX-PC-Zentrale 2.0"
        Dim newLicFolder As String = PersonalFolderDir & "\valdarix digital\BELREBEX-PC-Zentrale 2.0"
        Dim dir As New IO.DirectoryInfo(oldLicFolder)
        If dir.Exists Then
            Try
                DirectoryCopy(oldLicFolder, newLicFolder, True)
                dir.Delete(True)
            Catch ex As Exception
                MsgBox(ex.ToString & vbNewLine & _
                       ex.Message.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Recursively copies sourceDirName into destDirName, creating each destination level as
    ''' needed.
    ''' </summary>
    Private Sub DirectoryCopy(ByVal sourceDirName As String, ByVal destDirName As String, ByVal copySubDirs As Boolean)


        ' Get the subdirectories for the specified directory.
        Dim dir As New IO.DirectoryInfo(sourceDirName)
        Dim dirs() As IO.DirectoryInfo = dir.GetDirectories()

        If Not dir.Exists Then
            Throw New IO.DirectoryNotFoundException( _
                "Source directory does not exist or could not be found: " _
                + sourceDirName)
        End If

        ' If the destination directory doesn't exist, create it.
        If Not IO.Directory.Exists(destDirName) Then
            IO.Directory.CreateDirectory(destDirName)
        End If

        ' Get the files in the directory and copy them to the new location.
        Dim files() As IO.FileInfo = dir.GetFiles()
        For Each file As IO.FileInfo In files
            Dim temppath As String = IO.Path.Combine(destDirName, file.Name)
            ' Existing destination files are overwritten; files found only in the destination are
            ' left in place.
            file.CopyTo(temppath, True)
        Next

        ' If copying subdirectories, copy them and their contents to new location.
        If copySubDirs Then
            For Each subdir As IO.DirectoryInfo In dirs
                Dim temppath As String = IO.Path.Combine(destDirName, subdir.Name)
                ' Recursion passes the same flag down, so the whole subtree is copied depth-first.
                DirectoryCopy(subdir.FullName, temppath, copySubDirs)
            Next
        End If
    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand)> _
    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)

        Dim appFile As String = Me.Context.Parameters("AppFile")
        Dim DataFile As String = Me.Context.Parameters("DataFile")

        ' FileInfo.Delete does not throw when the file is absent, so a missing data file is
        ' tolerated.
        Dim MyFile As New IO.FileInfo(DataFile)

        ' CreateSubKey is used instead of OpenSubKey, so the key is never Nothing here even if it
        ' was never written.
        Dim regKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\valdarix digital\BELREBEX-PC-Zentrale 2.0")
        ' Values are only cleared when the stored version equals this assembly's version; a key
        ' without a Version value compares as an empty string and is left alone.
        If regKey.GetValue("Version", "") = My.Application.Info.Version.ToString Then
            Try
                ' The empty Catch ignores a Path value that is already missing.
                regKey.DeleteValue("Path")
            Catch ex As Exception
            End Try
            SerialNo = regKey.GetValue("Serial")
            ' deleting the serial value is user decision
            Dim AnswerKeepSerialNo As MsgBoxResult = MsgBox("Möchten Sie Ihre gespeicherte Lizenznummer behalten?", MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo, "BELREBEX-PC-Zentrale 2.0 Installer")
            ' Any answer other than Yes removes the stored serial.
            If Not AnswerKeepSerialNo = MsgBoxResult.Yes Then
                Try
                    regKey.DeleteValue("Serial")
                Catch ex As Exception
                End Try
            End If
        End If
        regKey.Close()
        MyFile.Delete()

        ' This check comes after the registry and data-file cleanup, so those steps still run when
        ' no application is specified.
        If appFile = "" Then
            Throw New InstallException("No application specified")
        End If

        Dim sb As New StringBuilder(1024)
        Dim length As Integer
        GetCORSystemDirectory(sb, sb.Capacity, length)
        ' Only the application file's native image is removed here.
        Dim myProcessStartInfo As New ProcessStartInfo(sb.ToString & "ngen.exe", "uninstall """ & appFile & """")
        myProcessStartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Dim myProcess As Process
        Try
            myProcess = System.Diagnostics.Process.Start(myProcessStartInfo)
            Using myProcess
                myProcess.WaitForExit()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The base uninstall runs last, after the custom cleanup.
        MyBase.Uninstall(savedState)

    End Sub

End Class
