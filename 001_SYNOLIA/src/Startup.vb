' Holds the application's shared startup state and a per-user profile store. Each profile is a
' registry subkey under the current user, and its "MainDirectory" value names a folder on disk;
' ProfileStorage keeps the key and the folder in step when profiles are created, renamed, moved or
' deleted. InitialiseStorage has to run first. It fills the module-level path fields and creates
' the shared manager, data and device objects that other code reads. PageStateSync copies 100
' indexed counters between wBELREBEX and a settings store, so it needs the device object that
' InitialiseStorage creates.
Option Strict Off
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Win32

Module Startup

    ''' <summary>
    ''' Settings keys are "dBT" followed by an index from 1 to 100, and both methods walk the same
    ''' range, so a save followed by a load covers every counter.
    ''' </summary>
    Public NotInheritable Class PageStateSync
        Dim Store As New DecoderDataSetModule.SettingsStore

        Public Sub LoadPageStates()
            Dim Value As Integer
            For Index As Integer = 1 To 100
                ' A missing key comes back as "0". If a stored string is not numeric, CInt throws
                ' and the counters for the remaining indexes are not loaded.
                Value = CInt(Store.GetSettingValue("dBT" & CStr(Index), "0"))
                ' A stored value is applied only when wBELREBEX.GetGroup reports a group above zero.
                ' Otherwise the device keeps its current counter for that index.
                If wBELREBEX.GetGroup(Value) > 0 Then
                    wBELREBEX.SetCounter(Index, Value)
                End If
            Next
        End Sub
        ''' <summary>
        ''' Every counter is written as text whatever its group, including values that
        ''' LoadPageStates would later skip.
        ''' </summary>
        Public Sub SavePageStates()
            For Index As Integer = 1 To 100
                Store.SetSettingValue("dBT" & CStr(Index), CStr(wBELREBEX.GetCounter(Index)))
            Next
        End Sub
    End Class


    Friend ProfileKeyNames As List(Of String) = New List(Of String) From {StringResources.LookupString(1433156773), StringResources.LookupString(1433156936), StringResources.LookupString(1433157095), StringResources.LookupString(1433147139), StringResources.LookupString(1433147343), StringResources.LookupString(1433147154), StringResources.LookupString(1433147391), StringResources.LookupString(1433147186)}
    ''' <summary>
    ''' This is the same Documents folder that InitialiseStorage assigns to AppDataRoot and that
    ''' MigrateLegacyProfiles scans as its source.
    ''' </summary>
    Friend DocumentsRootPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\16RMXPC_RND"
    ''' <summary>
    ''' Set from the chosen profile's MainDirectory value by InitialiseStorage; it stays Nothing
    ''' until that call succeeds.
    ''' </summary>
    Friend RegistryInstallPath As String
    Friend AppDataRoot As String
    ''' <summary>
    ''' The Quoted fields wrap a path between resource strings, and InitialiseStorage fills them, so
    ''' they are only usable after it has run.
    ''' </summary>
    Friend QuotedInstallPath As String
    Friend QuotedRootPath As String
    Friend QuotedBackupPath As String
    Friend QuotedTempPath As String
    Friend DocumentsFolderPath As String
    Friend QuotedDocumentsFolderPath As String
    Friend RootSubfolderPath As String
    Friend AppDirectoryPath As String
    Friend SeedBytes As Byte() = New Byte(15) {}
    Friend FolderNames() As String
    Friend FileNames() As String

    Friend WithEvents KryptonManager1 As KryptonManager
    Friend AppState As DecoderDataSetModule.SqlCeDataAccess
    Friend WithEvents DDB As DecoderDataSetModule.DataSourceManager
    Friend DataSession As New ContextDispatch.ContextDispatchQueue
    Friend WithEvents wBELREBEX As DeviceProtocol.BelrebexDevice
    Friend IsInitialised As Boolean = False
    Friend IsLoaded As Boolean = False
    Friend IsRecovering As Boolean = False


#Region "Registry --------------------------------------------------------------------------------------"
    ''' <summary>
    ''' All members are Shared. The root key holds the DefaultRegisteredName and CheckCategory
    ''' values, and each profile subkey under it holds MainDirectory.
    ''' </summary>
    Friend NotInheritable Class ProfileStorage
        ''' <summary>
        ''' The cached profile name is set by InitialiseStorage and follows renames. It is separate
        ''' from the registry value that GetActiveProfileName reads, so SetActiveProfile changes
        ''' only the registry side.
        ''' </summary>
        Private Shared DefaultRegisteredName As String

        ''' <summary>
        ''' Reads the named profile's folder and derives every path field from it and from
        ''' Documents. It then ensures the Log and DeviceConfig folders exist under AppDataRoot and
        ''' the three subfolders exist under the profile folder. Only after that does it cache the
        ''' name and create the shared objects. Callers should check for False before they use
        ''' KryptonManager1, AppState, DDB or wBELREBEX.
        ''' </summary>
        Friend Shared Function InitialiseStorage(ByVal Name As String) As Boolean
            Dim SubDirs() As String = {StringResources.LookupString(1433227065), "Backup", "Template"}
            Dim RegKey As RegistryKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433227246) & Name)
            AppDataRoot = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\16RMXPC_RND"
            RegistryInstallPath = RegKey.GetValue("MainDirectory").ToString
            RegKey.Close()


            QuotedInstallPath = StringResources.LookupString(1433235566) & RegistryInstallPath & StringResources.LookupString(1433235579)
            DocumentsFolderPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & StringResources.LookupString(1433235501)
            QuotedDocumentsFolderPath = StringResources.LookupString(1433235566) & DocumentsFolderPath & StringResources.LookupString(1433235579)
            RootSubfolderPath = AppDataRoot & "\"
            QuotedRootPath = StringResources.LookupString(1433235566) & AppDataRoot & StringResources.LookupString(1433235459)
            QuotedBackupPath = StringResources.LookupString(1433235566) & AppDataRoot & StringResources.LookupString(1433235697)
            QuotedTempPath = StringResources.LookupString(1433235566) & AppDataRoot & StringResources.LookupString(1433235591)
            AppDirectoryPath = My.Application.Info.DirectoryPath & StringResources.LookupString(1433235805)

            Try
                If Not Directory.Exists(AppDataRoot & "\Log") Then
                    Directory.CreateDirectory(AppDataRoot & "\Log")
                End If
                If Not Directory.Exists(AppDataRoot & "\DeviceConfig") Then
                    Directory.CreateDirectory(AppDataRoot & "\DeviceConfig")
                End If
                ' A missing profile folder is not recreated, and the function returns False. Log
                ' and DeviceConfig have already been created by then.
                If Not Directory.Exists(RegistryInstallPath) Then
                    Return False
                End If

                For Each SubDir As String In SubDirs
                    If Not Directory.Exists(RegistryInstallPath & "\" & SubDir) Then
                        Directory.CreateDirectory(RegistryInstallPath & "\" & SubDir)
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
                Return False
            End Try
            ' These objects are created only after every directory step has succeeded, so a False
            ' return leaves the previous instances in place.
            DefaultRegisteredName = Name
            KryptonManager1 = New KryptonManager
            AppState = New DecoderDataSetModule.SqlCeDataAccess
            DDB = New DecoderDataSetModule.DataSourceManager
            wBELREBEX = New DeviceProtocol.BelrebexDevice

            Return True
        End Function

        ''' <summary>
        ''' Creates the root key when it is absent, optionally marks the profile as the default,
        ''' writes MainDirectory into the profile's subkey, and creates the same three subfolders
        ''' that InitialiseStorage checks. CreateDirectory does nothing on a folder that already
        ''' exists, so calling this for an existing name only overwrites MainDirectory and keeps the
        ''' folder contents.
        ''' </summary>
        Friend Shared Function CreateProfile(ByVal Name As String, ByVal IsDefault As Boolean, ByVal RootPath As String) As Boolean
            Dim subDirs() As String = {StringResources.LookupString(1433227065), "Backup", "Template"}
            Dim MainDirectoryPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & StringResources.LookupString(1433235775)

            Dim RegKey As Microsoft.Win32.RegistryKey = Nothing
            Dim ParentKey As Microsoft.Win32.RegistryKey = Nothing
            Try
                If Not Directory.Exists(MainDirectoryPath) Then
                    Directory.CreateDirectory(MainDirectoryPath)
                End If

                RegKey = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433235944))
                ' An empty RootPath means the folder defaults to MainDirectoryPath plus a
                ' separator plus the name, for example a name of "Stage" gives
                ' MainDirectoryPath\Stage.
                If RootPath = String.Empty Then RootPath = MainDirectoryPath & "\" & Name

                Directory.CreateDirectory(RootPath)

                If IsDefault Then
                    RegKey.SetValue("DefaultRegisteredName", Name, RegistryValueKind.String)
                End If
                ' The parent handle is no longer needed once the child key is open. Finally closes
                ' both variables again, which is harmless because closing an already closed
                ' RegistryKey is allowed.
                ParentKey = RegKey
                RegKey = RegKey.CreateSubKey(Name)
                ParentKey.Close()
                RegKey.SetValue("MainDirectory", RootPath, RegistryValueKind.String)

                For Each SubDir As String In subDirs
                    Directory.CreateDirectory(RootPath & "\" & SubDir)
                Next

                RegKey.Close()
            Catch ex As System.Exception
                MsgBox(ex.Message.ToString)
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
                Return False
            Finally
                If RegKey IsNot Nothing Then RegKey.Close()
                If ParentKey IsNot Nothing Then ParentKey.Close()
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Moves the folder, writes a new key pointing at the new location, deletes the old key
        ''' tree, and then carries the rename into the active and cached names. If any step throws,
        ''' the result is False and the steps already done stay done.
        ''' </summary>
        Friend Shared Function RenameProfile(ByVal OldName As String, ByVal NewName As String) As Boolean
            Dim NewDirInfo As DirectoryInfo
            Dim CurrentRootPath As String = AppDataRoot & StringResources.LookupString(1433235892)
            Dim RegKey As Microsoft.Win32.RegistryKey
            Dim OldRegKey As RegistryKey

            Try
                OldRegKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433227246) & OldName)
                NewDirInfo = New DirectoryInfo(CStr(OldRegKey.GetValue("MainDirectory")))

                OldRegKey.Close()
                ' Clears every attribute, including ReadOnly, before the move.
                NewDirInfo.Attributes = CType(0, FileAttributes)
                ' CurrentRootPath and NewName are joined with no separator added here, and the
                ' folder moves under AppDataRoot whatever its old location was.
                NewDirInfo.MoveTo(CurrentRootPath & NewName)

                RegKey = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433227246) & NewName)
                RegKey.SetValue("MainDirectory", CurrentRootPath & NewName, RegistryValueKind.String)
                RegKey.Close()

                Registry.CurrentUser.DeleteSubKeyTree(StringResources.LookupString(1433227246) & OldName)

                If GetActiveProfileName() = OldName Then
                    SetActiveProfile(NewName)
                End If
                If OldName = DefaultRegisteredName Then
                    DefaultRegisteredName = NewName
                End If

            Catch ex As System.Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Relocates a profile's folder to RootPath and repoints MainDirectory at it. The key is
        ''' opened writable so that SetValue can succeed.
        ''' </summary>
        Friend Shared Function MoveProfileFolder(ByVal Name As String, ByVal RootPath As String) As Boolean
            Dim OldRootPath As String
            Dim RegKey As Microsoft.Win32.RegistryKey = Nothing
            Dim NewDirInfo As DirectoryInfo
            Try
                RegKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433227246) & Name, True)
                OldRootPath = CStr(RegKey.GetValue("MainDirectory"))

                ' A target that is the profile folder itself or one of its parents is refused.
                Dim OldFullPath As String = Path.GetFullPath(OldRootPath).Replace("/"c, "\"c).TrimEnd("\"c) & "\"
                ' Both paths are normalised to backslashes with one trailing separator before the
                ' prefix test. For example, an old path of C:\P\Stage with target C:\P gives
                ' "C:\P\Stage\" starting with "C:\P\", so the move is refused. A target of
                ' C:\P\Sta gives "C:\P\Sta\", which is not a prefix, so the move is allowed;
                ' without the trailing separator it would have matched.
                If OldFullPath.StartsWith(Path.GetFullPath(RootPath).Replace("/"c, "\"c).TrimEnd("\"c) & "\", StringComparison.OrdinalIgnoreCase) Then
                    Return False
                End If

                ' Anything already at RootPath is deleted recursively, because
                ' DirectoryInfo.MoveTo throws when the destination exists.
                If Directory.Exists(RootPath) Then _
                    Directory.Delete(RootPath, True)
                NewDirInfo = New DirectoryInfo(OldRootPath)

                NewDirInfo.MoveTo(RootPath)
                RegKey.SetValue("MainDirectory", RootPath, RegistryValueKind.String)

                RegKey.Close()

            Catch ex As System.Exception
                Return False
            Finally
                If RegKey IsNot Nothing Then RegKey.Close()
            End Try

            Return True
        End Function

        ''' <summary>
        ''' CreateSubKey makes the key if it is absent. For an unknown name, MainDirectory is then
        ''' Nothing, Directory.Exists returns False so no folder is deleted, and the key just made
        ''' is removed again. Passing False to DeleteSubKeyTree stops a missing key from throwing.
        ''' </summary>
        Friend Shared Function DeleteProfile(ByVal Name As String) As Boolean
            Dim OldRootPath As String
            Dim tRegKey As Microsoft.Win32.RegistryKey
            Try
                tRegKey = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433227246) & Name)
                OldRootPath = CStr(tRegKey.GetValue("MainDirectory"))

                If Directory.Exists(OldRootPath) Then _
                    Directory.Delete(OldRootPath, True)
                tRegKey.Close()
                Registry.CurrentUser.DeleteSubKeyTree(StringResources.LookupString(1433227246) & Name, False)

            Catch ex As System.Exception
                MsgBox(ex.Message.ToString)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Does its work only when the list key lacks one specific subkey name. In that case it
        ''' creates a default profile called "Default", writes CheckCategory as 0, and moves the
        ''' listed folders and files out of the Documents root into CurrentMainDir. It returns True
        ''' when nothing needed migrating.
        ''' </summary>
        Friend Shared Function MigrateLegacyProfiles() As Boolean
            Dim tDir As String
            Dim tSubDir As String = StringResources.LookupString(1433235843)
            Dim tFileList As String = StringResources.LookupString(1433236066)
            Dim tSubDirs() As String

            Dim Exists As Boolean = False
            Dim di As DirectoryInfo
            Dim fi As FileInfo
            Dim DeletedDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\16RMXPC_RND"
            Dim OldMainDir As String = DeletedDir & StringResources.LookupString(1433236046)
            Dim CurrentMainDir As String = OldMainDir & StringResources.LookupString(1433236062)
            Try
                Using tListKey As RegistryKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433204867))
                    tSubDirs = tListKey.GetSubKeyNames
                End Using
                For Each key As String In tSubDirs
                    If key = StringResources.LookupString(1433236014) Then Exists = True
                Next

                If Exists = False Then
                    CreateProfile("Default", True, String.Empty)
                    SetMigrationDone(False)

                    For Each tDir In Directory.GetDirectories(DeletedDir)
                        di = New DirectoryInfo(tDir)
                        tDir = di.Name
                        ' The resource string is a list separated by CRLF. A name counts only when
                        ' it sits between two line breaks, so "Log" does not match an entry
                        ' "LogOld", and the binary comparison is case-sensitive.
                        If InStr(tSubDir, vbCrLf & tDir & vbCrLf, CompareMethod.Binary) > 0 Then
                            di.Attributes = (di.Attributes And (Not FileAttributes.ReadOnly))
                            ' Directory.Delete without the recursive flag removes only an empty
                            ' folder. A non-empty one throws, and the migration returns False.
                            If Directory.Exists(CurrentMainDir & "\" & tDir) Then _
                                Directory.Delete(CurrentMainDir & "\" & tDir) '기존에 동일한 폴더명이 있을때 해당 폴더 삭제
                            di.MoveTo(CurrentMainDir & "\" & tDir)
                        End If
                    Next

                    For Each tFile As String In Directory.GetFiles(DeletedDir)
                        fi = New FileInfo(tFile)
                        tFile = fi.Name
                        ' Files use the same whole-entry test. FileInfo.MoveTo throws when the
                        ' destination file already exists, which ends the migration with False.
                        If InStr(tFileList, vbCrLf & tFile & vbCrLf, CompareMethod.Binary) > 0 Then
                            fi.Attributes = (fi.Attributes And (Not FileAttributes.ReadOnly))
                            fi.MoveTo(CurrentMainDir & "\" & tFile)
                        End If
                    Next

                End If

            Catch ex As System.Exception
                MsgBox(ex.Message.ToString)
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Builds one entry per subkey of the root key. FolderPath is Nothing when a subkey has no
        ''' MainDirectory value.
        ''' </summary>
        Friend Shared Function ListProfiles() As List(Of ProfileEntry)
            Dim tRegistedName As RegistryKey
            Dim RegKey1 As Microsoft.Win32.RegistryKey
            Dim Profiles As List(Of ProfileEntry) = New List(Of ProfileEntry)()
            RegKey1 = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433235944))
            Dim tRegInfo As ProfileEntry

            For Each name As String In RegKey1.GetSubKeyNames()
                tRegistedName = RegKey1.OpenSubKey(name)
                tRegInfo = New ProfileEntry
                tRegInfo.Name = name
                tRegInfo.FolderPath = CStr(tRegistedName.GetValue("MainDirectory"))
                tRegistedName.Close()

                Profiles.Add(tRegInfo)
            Next
            RegKey1.Close()
            Return Profiles
        End Function

        ''' <summary>
        ''' The name must match a subkey name exactly, in case too, because the comparison is a
        ''' plain string equality. With no match the result is String.Empty.
        ''' </summary>
        Friend Shared Function GetProfileFolder(ByVal Name As String) As String

            Dim tRegistedName As RegistryKey
            Dim Path As String = String.Empty

            Dim RegKey1 As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433235944))
            For Each tName As String In RegKey1.GetSubKeyNames()
                If Name = tName Then
                    tRegistedName = RegKey1.OpenSubKey(tName)
                    Path = CStr(tRegistedName.GetValue("MainDirectory"))
                    tRegistedName.Close()
                    Exit For
                End If
            Next
            RegKey1.Close()
            Return Path
        End Function

        ''' <summary>
        ''' Falls back to "Default" both when the value is absent and when opening the root key
        ''' fails, since calling GetValue on Nothing throws and the Catch handles it.
        ''' </summary>
        Friend Shared Function GetActiveProfileName() As String
            Dim RegKey As Microsoft.Win32.RegistryKey
            Dim tDefaultName As String
            Try
                RegKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433235944))
                tDefaultName = RegKey.GetValue("DefaultRegisteredName", "Default").ToString
                RegKey.Close()
            Catch ex As System.Exception
                tDefaultName = "Default"
            End Try

            Return tDefaultName
        End Function

        ''' <summary>
        ''' Returns the name cached by InitialiseStorage, or Nothing before that call has succeeded.
        ''' </summary>
        Friend Shared Function GetCachedProfileName() As String
            Return DefaultRegisteredName
        End Function

        ''' <summary>
        ''' Writes the name only when a subkey with exactly that name exists, and returns whether it
        ''' did. CreateSubKey makes sure the root key exists before the scan.
        ''' </summary>
        Friend Shared Function SetActiveProfile(ByVal Name As String) As Boolean
            Dim RegKey As Microsoft.Win32.RegistryKey
            Dim Exists As Boolean = False
            RegKey = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433235944))

            For Each tName As String In RegKey.GetSubKeyNames()
                If tName = Name Then
                    Exists = True
                End If
            Next

            If Exists Then
                RegKey.SetValue("DefaultRegisteredName", Name, RegistryValueKind.String)
            End If

            RegKey.Close()

            Return Exists
        End Function

        ''' <summary>
        ''' A missing value defaults to 1 and so reads as True. MigrateLegacyProfiles writes 0 when
        ''' it creates the default profile.
        ''' </summary>
        Friend Shared Function IsMigrationDone() As Boolean
            Dim RegKey As Microsoft.Win32.RegistryKey
            Dim CheckCategory As Boolean = False
            RegKey = Registry.CurrentUser.OpenSubKey(StringResources.LookupString(1433235944))
            CheckCategory = CBool(RegKey.GetValue("CheckCategory", 1))
            RegKey.Close()
            Return CheckCategory
        End Function

        Friend Shared Sub SetMigrationDone(ByVal CheckCategory As Boolean)
            Dim CheckCategory1 As Microsoft.Win32.RegistryKey

            CheckCategory1 = Registry.CurrentUser.CreateSubKey(StringResources.LookupString(1433235944))
            If CheckCategory Then
                CheckCategory1.SetValue("CheckCategory", 1, RegistryValueKind.DWord)
            Else
                CheckCategory1.SetValue("CheckCategory", 0, RegistryValueKind.DWord)
            End If

            CheckCategory1.Close()

        End Sub

        ''' <summary>
        ''' Every name is accepted, whatever its content.
        ''' </summary>
        Friend Shared Function IsProfileNameAllowed(ByVal Name As String) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Every profile is reported as usable.
        ''' </summary>
        Friend Shared Function CanUseProfile(ByVal Name As String) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Pairs a profile's subkey name with the folder stored in its MainDirectory value.
        ''' </summary>
        Friend Structure ProfileEntry
            Public Name As String
            Public FolderPath As String
        End Structure
    End Class
#End Region

End Module
