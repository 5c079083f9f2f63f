' Runs the program's decoder data work: DecoderBackgroundTasks moves entries between the device
' logger, export files and the local SQL Server Compact database on BackgroundWorker threads, and
' re-raises their progress and completion as its own events. SqlCeDataAccess and SettingsStore
' carry out the database reads and writes those tasks and the forms rely on. DataSourceManager
' prepares the database files and fills the shared DecoderDataSet. The data-access methods create
' a new SqlCeConnection per call and build command text by joining StringResources.LookupString
' fragments with their arguments. Most failures are caught, written to LogCore.FileLogWriter
' together with the failing command text, and replaced by a default result such as "0", an empty
' string or Nothing. MainDecoderDataSet is the one module-level value: LoadDecoderDataSet replaces
' it and GetDecoderDataSet hands it out, so it is Nothing until that load has run.
Imports System.Data.SqlServerCe

Module DecoderDataSetModule
    ''' <summary>
    ''' Shared instance the rest of the program reads through GetDecoderDataSet.
    ''' DataSourceManager.LoadDecoderDataSet assigns a new DecoderDataSet on every call, so
    ''' references taken before a reload keep pointing to the previous instance.
    ''' </summary>
    Public WithEvents MainDecoderDataSet As SYNOLIA.DecoderDataSet

    ''' <summary>
    ''' Returns the current instance without creating one, so before LoadDecoderDataSet has run the
    ''' result is Nothing.
    ''' </summary>
    Public Function GetDecoderDataSet() As SYNOLIA.DecoderDataSet
        Return MainDecoderDataSet
    End Function

    ''' <summary>
    ''' Each operation owns a dedicated BackgroundWorker. A Start method passes its argument to
    ''' RunWorkerAsync, the DoWork handler runs the matching worker function off the calling thread,
    ''' and the ProgressChanged and RunWorkerCompleted handlers turn the worker's notifications into
    ''' this class's Friend events. BackgroundWorker raises those two notifications through the
    ''' synchronization context captured when RunWorkerAsync was called, so when a form starts a
    ''' task, subscribers are called on the UI thread. RunWorkerAsync throws
    ''' InvalidOperationException while the same worker is still busy, so an operation must not be
    ''' started again before its completion event.
    ''' </summary>
    Public NotInheritable Class DecoderBackgroundTasks
        ''' <summary>
        ''' Session object taken from Startup.GetSession; in this class it is used to call
        ''' PostRefresh after the device programs have been cleared.
        ''' </summary>
        Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
        Private WithEvents CU As DeviceProtocol.ControlGroup

        ''' <summary>
        ''' Creates the six workers and enables progress reporting and cancellation on each of them.
        ''' Both flags are needed: ReportProgress throws InvalidOperationException when
        ''' WorkerReportsProgress is False, and CancelAsync throws when WorkerSupportsCancellation
        ''' is False. Because the fields are declared WithEvents, assigning them here is what
        ''' attaches the Handles methods below.
        ''' </summary>
        Public Sub New()
            BELREBEX = Startup.GetSession()
            CU = New DeviceProtocol.ControlGroup
            CentralSaveFileBackgroundWorker = New System.ComponentModel.BackgroundWorker
            CentralLoadFileBackgroundWorker = New System.ComponentModel.BackgroundWorker
            CentralDeleteBackgroundWorker = New System.ComponentModel.BackgroundWorker
            DBSaveFileBackgroundWorker = New System.ComponentModel.BackgroundWorker
            DBDeleteBackgroundWorker = New System.ComponentModel.BackgroundWorker
            SyncBackgroundWorker = New System.ComponentModel.BackgroundWorker
            CentralSaveFileBackgroundWorker.WorkerReportsProgress = True
            CentralLoadFileBackgroundWorker.WorkerReportsProgress = True
            CentralDeleteBackgroundWorker.WorkerReportsProgress = True
            DBSaveFileBackgroundWorker.WorkerReportsProgress = True
            DBDeleteBackgroundWorker.WorkerReportsProgress = True
            SyncBackgroundWorker.WorkerReportsProgress = True
            CentralSaveFileBackgroundWorker.WorkerSupportsCancellation = True
            CentralLoadFileBackgroundWorker.WorkerSupportsCancellation = True
            CentralDeleteBackgroundWorker.WorkerSupportsCancellation = True
            DBSaveFileBackgroundWorker.WorkerSupportsCancellation = True
            DBDeleteBackgroundWorker.WorkerSupportsCancellation = True
            SyncBackgroundWorker.WorkerSupportsCancellation = True
        End Sub
#Region "Aktionen die über Backgroundworker an die Oberfläche weitergeleitet werden"

        ''' <summary>
        ''' Declared WithEvents so the DoWork, ProgressChanged and RunWorkerCompleted handlers in
        ''' this region attach through their Handles clauses as soon as the constructor assigns each
        ''' worker.
        ''' </summary>
        Private WithEvents CentralSaveFileBackgroundWorker As System.ComponentModel.BackgroundWorker

        Private WithEvents CentralLoadFileBackgroundWorker As System.ComponentModel.BackgroundWorker

        Private WithEvents CentralDeleteBackgroundWorker As System.ComponentModel.BackgroundWorker

        Private WithEvents DBSaveFileBackgroundWorker As System.ComponentModel.BackgroundWorker

        Private WithEvents DBDeleteBackgroundWorker As System.ComponentModel.BackgroundWorker
        Private WithEvents SyncBackgroundWorker As System.ComponentModel.BackgroundWorker

        ''' <summary>
        ''' Completion events carry no arguments, so subscribers learn the outcome only from the
        ''' last progress message. The database export completes through SaveCompleted and reports
        ''' through SaveProgress, the same events the device export uses.
        ''' </summary>
        Friend Event SaveCompleted As SaveCompletedHandler
        Friend Event LoadCompleted As LoadCompletedHandler
        Friend Event DeleteCompleted As DeleteCompletedHandler
        Friend Event DbSaveCompleted As DbSaveCompletedHandler
        Friend Event DbDeleteCompleted As DbDeleteCompletedHandler
        Friend Event SyncCompleted As SyncCompletedHandler
        Friend Event SyncCancelled As SyncCancelledHandler

        ''' <summary>
        ''' Progress events carry the percentage and the status text the worker passed as UserState.
        ''' </summary>
        Friend Event SaveProgress As SaveProgressHandler
        Friend Event LoadProgress As LoadProgressHandler
        Friend Event DeleteProgress As DeleteProgressHandler
        Friend Event AuxProgress As AuxProgressHandler
        Friend Event DbDeleteProgress As DbDeleteProgressHandler
        Friend Event SyncProgress As SyncProgressHandler

        ''' <summary>
        ''' Starts the device-to-file export; fileName reaches CentralToFile_DO through
        ''' DoWorkEventArgs.Argument.
        ''' </summary>
        Friend Sub StartCentralSave(ByVal fileName As String)
            'Backgroundworker starten
            CentralSaveFileBackgroundWorker.RunWorkerAsync(fileName)
        End Sub
        ''' <summary>
        ''' Raises SaveCompleted for every outcome; e.Error, e.Cancelled and e.Result are not passed
        ''' on.
        ''' </summary>
        Private Sub CentralSaveFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CentralSaveFileBackgroundWorker.RunWorkerCompleted
            RaiseEvent SaveCompleted()
        End Sub

        ''' <summary>
        ''' Every ReportProgress call in the export passes a String as UserState, so the CType
        ''' succeeds; another type would raise InvalidCastException here.
        ''' </summary>
        Private Sub CentralSaveFileProgressHasChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles CentralSaveFileBackgroundWorker.ProgressChanged
            Dim percent As Integer = e.ProgressPercentage
            Dim status As String = CType(e.UserState, String)
            RaiseEvent SaveProgress(percent, status)
        End Sub

        ''' <summary>
        ''' Runs on a thread-pool thread. e.Result receives the Boolean from CentralToFile_DO, and
        ''' the cancellation flag is examined only after the export has finished.
        ''' </summary>
        Private Sub CentralSaveFileBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CentralSaveFileBackgroundWorker.DoWork
            Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            Dim arg As String = CType(e.Argument, String)
            e.Result = CentralToFile_DO(bw, arg)
            If bw.CancellationPending Then
                e.Cancel = True
            End If
        End Sub

        ''' <summary>
        ''' Reads every program from DeviceProtocol.Logger.GetPrograms and writes them into one text
        ''' file. Each entry becomes Address, Status, Value and Message joined by the resource
        ''' 1433153540 string and closed by the resource 1433153564 string, the same two strings
        ''' FileToCentral_DO splits on, so files written here can be read back there. Progress
        ''' reports 0 while reading, 99 once the count is known and 100 at the end. When the logger
        ''' returns no entries, no file is created or deleted and the final message quotes the full
        ''' path passed in.
        ''' </summary>
        Private Function CentralToFile_DO(ByVal BW As System.ComponentModel.BackgroundWorker, ByVal s As String) As Boolean
            Dim Cnt As Integer
            Dim fw As IO.StreamWriter
            Dim Contents As String
            ' Starts with a single element; GetPrograms receives the array, and its return value,
            ' not the array length, is taken as the number of valid entries.
            Dim e(0) As DeviceProtocol.BelrebexDevice.ChannelUpdate
            Dim x As Integer
            Contents = String.Empty
            ' When GetStoredFlag reports True, a notice is reported and the flag is cleared before
            ' reading. The next export, import or sync therefore does not show the notice again
            ' unless the flag is set again.
            If CU.GetStoredFlag() Then
                BW.ReportProgress(0, StringResources.LookupString(1433145229))
                CU.SetStoredFlag(False)
            End If
            BW.ReportProgress(0, StringResources.LookupString(1433153636))
            Cnt = DeviceProtocol.Logger.GetPrograms(e)
            BW.ReportProgress(99, CStr(Cnt) & StringResources.LookupString(1433153619))
            If Cnt > 0 Then
                For x = 0 To Cnt - 1
                    ' The whole file content is built in memory first; the target file is touched
                    ' only after every entry has been formatted.
                    Contents = Contents & e(x).Address & StringResources.LookupString(1433153540) & e(x).Status & StringResources.LookupString(1433153540) & e(x).Value & StringResources.LookupString(1433153540) & e(x).Message & StringResources.LookupString(1433153564)
                Next
                ' An existing file at the path is removed before CreateText writes the new
                ' contents.
                If IO.File.Exists(s) Then
                    IO.File.Delete(s)
                End If
                fw = IO.File.CreateText(s)
                fw.Write(Contents)
                fw.Close()
                ' Keeps only the text after the last occurrence of the resource 1433153555 string,
                ' for use in the final message. InStrRev gives a 1-based position and Substring
                ' takes a 0-based start. With a one-character match at position 8, Substring(8)
                ' starts at the ninth character, just after the match. With no match, InStrRev
                ' returns 0 and the whole path is kept.
                s = s.Substring(InStrRev(s, StringResources.LookupString(1433153555)))
            End If
            BW.ReportProgress(100, CStr(Cnt) & StringResources.LookupString(1433153771) & s & StringResources.LookupString(1433153776))
        End Function

        ''' <summary>
        ''' Starts the database-to-file export; like StartCentralSave, it takes the target path and
        ''' reports through the Save events.
        ''' </summary>
        Friend Sub StartDbSave(ByVal fileName As String)
            'Backgroundworker starten
            DBSaveFileBackgroundWorker.RunWorkerAsync(fileName)
        End Sub

        ''' <summary>
        ''' Same shape as the device export's DoWork: the Boolean from DBToFile_DO goes to e.Result,
        ''' and the cancellation flag is examined only after the export returns.
        ''' </summary>
        Private Sub DBSaveFileBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DBSaveFileBackgroundWorker.DoWork
            Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            Dim arg As String = CType(e.Argument, String)
            e.Result = DBToFile_DO(bw, arg)
            If bw.CancellationPending Then
                e.Cancel = True
            End If
        End Sub

        ''' <summary>
        ''' Forwards to SaveProgress, so a form listening for the device export also receives this
        ''' export's progress.
        ''' </summary>
        Private Sub DBSaveFileProgressHasChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles DBSaveFileBackgroundWorker.ProgressChanged
            Dim percent As Integer = e.ProgressPercentage
            Dim status As String = CType(e.UserState, String)
            RaiseEvent SaveProgress(percent, status)
        End Sub

        ''' <summary>
        ''' Raises SaveCompleted, matching the progress handler above, so the end of both exports
        ''' looks the same to subscribers.
        ''' </summary>
        Private Sub DBSaveFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DBSaveFileBackgroundWorker.RunWorkerCompleted
            RaiseEvent SaveCompleted()
        End Sub

        ''' <summary>
        ''' Exports the rows of table resource 1433141974 instead of the device programs, using the
        ''' same four-field layout as CentralToFile_DO. GetRowValues reads the four columns named in
        ''' coln and returns a single row of "0" strings when the table is empty or the query fails,
        ''' which is why the first cell is tested against 0. A real row whose first column holds 0
        ''' is treated the same way. All rows are converted into ChannelUpdate structures first, so
        ''' a value that does not fit CByte throws before the target file is touched.
        ''' </summary>
        Private Function DBToFile_DO(ByVal BW As System.ComponentModel.BackgroundWorker, ByVal s As String) As Boolean
            Dim Cnt As Integer
            Dim fw As IO.StreamWriter
            Dim Contents As String
            Dim x As Integer
            Dim e(0) As DeviceProtocol.BelrebexDevice.ChannelUpdate
            Contents = String.Empty
            Dim DBinfo As String(,)
            Dim coln(3) As String
            coln(0) = StringResources.LookupString(1433146161)
            coln(1) = StringResources.LookupString(1433141924)
            coln(2) = StringResources.LookupString(1433148666)
            coln(3) = StringResources.LookupString(1433141945)
            BW.ReportProgress(0, StringResources.LookupString(1433153636))
            DBinfo = Startup.AppState.GetRowValues(StringResources.LookupString(1433141974), coln)
            If CInt(DBinfo(0, 0)) <> 0 Then
                Dim perc As Integer = 0
                ' GetRowValues sizes its first dimension to the row count, so UBound + 1 is the
                ' number of rows; for 4 rows UBound is 3 and Cnt is 4.
                Cnt = UBound(DBinfo, 1) + 1
                ReDim e(Cnt - 1)
                BW.ReportProgress(0, CStr(Cnt) & StringResources.LookupString(1433153937))
                For x = 0 To Cnt - 1
                    e(x).Address = CInt(DBinfo(x, 0))
                    e(x).Status = CByte(DBinfo(x, 1))
                    e(x).Value = CByte(DBinfo(x, 2))
                    e(x).Message = DBinfo(x, 3)
                Next
                If IO.File.Exists(s) Then
                    IO.File.Delete(s)
                End If
                fw = IO.File.CreateText(s)
                For x = 0 To Cnt - 1
                    ' Spreads 0 to 99 over the rows and leaves 100 for the final message. With Cnt
                    ' = 4, x = 0 gives Int(24.75) = 24, x = 1 gives Int(49.5) = 49, x = 2 gives 74
                    ' and x = 3 gives 99. The / operator divides in floating point, so nothing is
                    ' truncated before the multiplication.
                    perc = CInt(Int((x + 1) / Cnt * 99))
                    ' + binds tighter than &, so x + 1 is added as a number before being joined;
                    ' for x = 2 the text shows 3.
                    BW.ReportProgress(perc, StringResources.LookupString(1433153872) & x + 1 & StringResources.LookupString(1433153855) & Cnt & StringResources.LookupString(1433154113) & e(x).Address)
                    ' Rows end with WriteLine's line terminator here, whereas CentralToFile_DO
                    ' ends each entry with the resource 1433153564 string that FileToCentral_DO
                    ' splits on.
                    Contents = e(x).Address & StringResources.LookupString(1433153540) & e(x).Status & StringResources.LookupString(1433153540) & e(x).Value & StringResources.LookupString(1433153540) & e(x).Message
                    fw.WriteLine(Contents)
                    ' Pauses 100 ms per row, so exporting 50 rows takes at least five seconds.
                    Threading.Thread.Sleep(100)
                Next
                fw.Close()
                s = s.Substring(InStrRev(s, StringResources.LookupString(1433153555)))
                BW.ReportProgress(100, CStr(Cnt) & StringResources.LookupString(1433153771) & s & StringResources.LookupString(1433153776))
            Else
                ' Reached for an empty table or a failed query; no file is created or deleted in
                ' that case.
                BW.ReportProgress(100, StringResources.LookupString(1433154082))
            End If
        End Function

        ''' <summary>
        ''' Starts clearing the device programs and marking the listed entries as not enabled; it
        ''' takes no argument.
        ''' </summary>
        Friend Sub StartCentralDelete()
            'Backgroundworker starten
            CentralDeleteBackgroundWorker.RunWorkerAsync()
        End Sub

        ''' <summary>
        ''' Stores CentralDelete_DO's result; as in the exports, cancellation is examined only after
        ''' the work is done.
        ''' </summary>
        Private Sub CentralDeleteBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CentralDeleteBackgroundWorker.DoWork
            Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            e.Result = CentralDelete_DO(bw)
            If bw.CancellationPending Then
                e.Cancel = True
            End If
        End Sub

        Private Sub CentralDeleteProgressHasChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles CentralDeleteBackgroundWorker.ProgressChanged
            Dim percent As Integer = e.ProgressPercentage
            Dim status As String = CType(e.UserState, String)
            RaiseEvent DeleteProgress(percent, status)
        End Sub

        ''' <summary>
        ''' Calls BELREBEX.PostRefresh before raising DeleteCompleted, so the refresh has been
        ''' requested by the time subscribers react. Errors from the worker are not examined.
        ''' </summary>
        Private Sub CentralDeleteCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CentralDeleteBackgroundWorker.RunWorkerCompleted
            BELREBEX.PostRefresh()
            RaiseEvent DeleteCompleted()
        End Sub

        ''' <summary>
        ''' Clears every program through DeviceProtocol.Logger.ClearPrograms. It then reads the key
        ''' column (resource 1433146161) from table resource 1433141902 and sets each listed entry
        ''' to not enabled through UpdateDecoderEnabled. GetColumnValues answers an empty table with
        ''' the single value "0", so in that case UpdateDecoderEnabled(0, False) still runs once and
        ''' inserts a row for 0 if none exists.
        ''' </summary>
        Private Function CentralDelete_DO(ByVal BW As System.ComponentModel.BackgroundWorker) As Boolean
            BW.ReportProgress(0, StringResources.LookupString(1433153918))
            DeviceProtocol.Logger.ClearPrograms()
            Dim info() As String
            Dim x As String
            info = Startup.AppState.GetColumnValues(StringResources.LookupString(1433141902), StringResources.LookupString(1433146161))
            For Each x In info
                Startup.AppState.UpdateDecoderEnabled(CInt(x), False)
            Next
            BW.ReportProgress(100, StringResources.LookupString(1433153979))
        End Function

        ''' <summary>
        ''' Starts deleting every row of table resource 1433141974 together with its dependent rows;
        ''' it takes no argument.
        ''' </summary>
        Friend Sub StartDbDelete()
            'Backgroundworker starten
            DBDeleteBackgroundWorker.RunWorkerAsync()
        End Sub

        Private Sub DBDeleteBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DBDeleteBackgroundWorker.DoWork
            Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            e.Result = DB_Delete(bw)
            If bw.CancellationPending Then
                e.Cancel = True
            End If
        End Sub

        Private Sub DBDeleteProgressHasChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles DBDeleteBackgroundWorker.ProgressChanged
            Dim percent As Integer = e.ProgressPercentage
            Dim status As String = CType(e.UserState, String)
            RaiseEvent DbDeleteProgress(percent, status)
        End Sub

        Private Sub DBDeleteWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DBDeleteBackgroundWorker.RunWorkerCompleted
            RaiseEvent DbDeleteCompleted()
        End Sub

        ''' <summary>
        ''' Walks the key column of table resource 1433141974, the table DBToFile_DO exports. For
        ''' each value it calls DeleteDecoderRecord with bUtd False, which runs the main delete and
        ''' the five dependent deletes. An empty table yields the single value "0", so
        ''' DeleteDecoderRecord(0, False) runs once. Each call opens its own connection, so n rows
        ''' mean n connections opened in turn.
        ''' </summary>
        Private Function DB_Delete(ByVal BW As System.ComponentModel.BackgroundWorker) As Boolean
            BW.ReportProgress(0, StringResources.LookupString(1433154287))
            Dim info() As String
            Dim x As String
            info = Startup.AppState.GetColumnValues(StringResources.LookupString(1433141974), StringResources.LookupString(1433146161))
            For Each x In info
                Startup.AppState.DeleteDecoderRecord(CInt(x), False)
            Next
            BW.ReportProgress(100, StringResources.LookupString(1433154269))
        End Function

        ''' <summary>
        ''' Starts the file-to-device import; s is the path of a file in the format CentralToFile_DO
        ''' writes.
        ''' </summary>
        Friend Sub StartCentralLoad(ByVal s As String)
            CentralLoadFileBackgroundWorker.RunWorkerAsync(s)
        End Sub
        ''' <summary>
        ''' The one completion handler in this class that inspects e.Error. An exception thrown in
        ''' FileToCentral_DO, for example by File.OpenText on a missing file, is logged in full, and
        ''' its message is sent as a final 100% LoadProgress before LoadCompleted is raised.
        ''' </summary>
        Private Sub CentralLoadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CentralLoadFileBackgroundWorker.RunWorkerCompleted
            If e.Error IsNot Nothing Then
                LogCore.FileLogWriter.WriteEntry(e.Error.ToString)
                RaiseEvent LoadProgress(100, e.Error.Message)
            End If
            RaiseEvent LoadCompleted()
        End Sub

        Private Sub CentralLoadFileProgressHasChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles CentralLoadFileBackgroundWorker.ProgressChanged
            Dim percent As Integer = e.ProgressPercentage
            Dim status As String = CType(e.UserState, String)
            RaiseEvent LoadProgress(percent, status)
        End Sub

        ''' <summary>
        ''' Runs FileToCentral_DO on the worker thread; exceptions it does not catch end up in
        ''' RunWorkerCompletedEventArgs.Error for CentralLoadFileCompleted.
        ''' </summary>
        Private Sub CentralLoadFileBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CentralLoadFileBackgroundWorker.DoWork
            Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            Dim arg As String = CType(e.Argument, String)
            e.Result = FileToCentral_DO(bw, arg)
            If bw.CancellationPending Then
                e.Cancel = True
            End If
        End Sub

        ''' <summary>
        ''' Loads an export file back into the device in two passes. The first pass splits the file
        ''' into lines on the resource 1433153564 string and each line into fields on the resource
        ''' 1433153540 string. It keeps only lines with exactly four fields and converts them into
        ''' ChannelUpdate entries; a conversion failure reports a message and leaves before anything
        ''' on the device changes. Only when at least one entry was read does the second pass call
        ''' ClearPrograms and then send the entries one by one with SetProgram, marking each
        ''' accepted address as enabled in the database.
        ''' </summary>
        Private Function FileToCentral_DO(ByVal BW As System.ComponentModel.BackgroundWorker, ByVal s As String) As Boolean
            Dim x As Integer = 0
            Dim fr As IO.StreamReader
            Dim Contents As String = String.Empty
            Dim e(0) As DeviceProtocol.BelrebexDevice.ChannelUpdate
            ' Same stored-flag notice as in the exports, reported and cleared before the file is
            ' read.
            If CU.GetStoredFlag() Then
                BW.ReportProgress(0, StringResources.LookupString(1433145229))
                CU.SetStoredFlag(False)
            End If
            ' The file name shown is the part after the last resource 1433153555 string, taken the
            ' same way as at the end of CentralToFile_DO.
            BW.ReportProgress(0, StringResources.LookupString(1433153755) & s.Substring(InStrRev(s, StringResources.LookupString(1433153555))) & StringResources.LookupString(1433153709))
            ' File.OpenText throws when the file cannot be opened; the exception is not caught
            ' here and reaches CentralLoadFileCompleted through e.Error.
            fr = IO.File.OpenText(s)
            Contents = fr.ReadToEnd
            fr.Close()
            ' Split with a string delimiter matches the whole delimiter, not its single
            ' characters. With field separator (sep) and line terminator (end), the text
            ' 1(sep)0(sep)3(sep)xyz(end) splits into one four-field line plus an empty trailing
            ' piece. The empty piece has UBound 0 and is skipped by the four-field test.
            Dim Zeilen() As String = Split(Contents, StringResources.LookupString(1433153564))
            Dim Zeile() As String
            Dim z As String
            For Each z In Zeilen
                Zeile = Split(z, StringResources.LookupString(1433153540))
                ' UBound = 3 means exactly four fields. A message that itself contains the field
                ' separator produces five or more fields, and that line is skipped without any
                ' report.
                If UBound(Zeile, 1) = 3 Then
                    ' Grows the array by one element per accepted line while keeping earlier
                    ' entries; the first accepted line fills the element created by the Dim.
                    ReDim Preserve e(x)
                    Try
                        e(x).Address = CInt(Zeile(0))
                        e(x).Status = CByte(Zeile(1))
                        e(x).Value = CByte(Zeile(2))
                        e(x).Message = Zeile(3)
                    Catch ex As Exception
                        BW.ReportProgress(100, StringResources.LookupString(1433153755) & s.Substring(InStrRev(s, StringResources.LookupString(1433153555))) & StringResources.LookupString(1433153717))
                        Exit Function
                    End Try
                    x = x + 1
                End If
            Next

            ' x is the number of accepted lines; a file without a single valid line leaves the
            ' device untouched and sends no final message.
            If x > 0 Then
                Dim perc As Integer = 0
                BW.ReportProgress(0, StringResources.LookupString(1433153918))
                DeviceProtocol.Logger.ClearPrograms()
                For cnt As Integer = 0 To x - 1
                    ' Same 0 to 99 spread as in DBToFile_DO: with x = 4 entries the steps are 24,
                    ' 49, 74 and 99.
                    perc = CInt(Int((cnt + 1) / x * 99))
                    BW.ReportProgress(perc, StringResources.LookupString(1433153872) & cnt + 1 & StringResources.LookupString(1433153855) & x & StringResources.LookupString(1433153843) & e(cnt).Address)
                    ' When SetProgram succeeds, UpdateDecoderEnabled marks the address enabled,
                    ' which also creates default parameter and setting rows for it if none exist.
                    ' When it fails the import stops: entries sent before it stay on the device,
                    ' and later ones are not sent.
                    If DeviceProtocol.Logger.SetProgram(e(cnt).Address, CByte(e(cnt).Status), CByte(e(cnt).Value), e(cnt).Message, True) Then
                        Startup.AppState.UpdateDecoderEnabled(e(cnt).Address, True)
                    Else
                        BW.ReportProgress(100, StringResources.LookupString(1433154022) & CStr(e(cnt).Address))
                        Return False
                    End If
                Next
                ' Final message with the number of entries sent to the device.
                BW.ReportProgress(100, CStr(x) & StringResources.LookupString(1433153988))
            End If

        End Function

        ''' <summary>
        ''' Starts the two-way synchronisation; CancelSync is the matching way to stop it.
        ''' </summary>
        Friend Sub StartSync()
            SyncBackgroundWorker.RunWorkerAsync()
        End Sub

        ''' <summary>
        ''' When SyncBackground_DO returns early because of a cancel request, CancellationPending is
        ''' still True, so e.Cancel is set here. A cancel request that arrives after the last loop
        ''' check also ends the run as cancelled, even though all work was done.
        ''' </summary>
        Private Sub DBSyncBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncBackgroundWorker.DoWork
            Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            e.Result = SyncBackground_DO(bw)
            If bw.CancellationPending Then
                e.Cancel = True
            End If
        End Sub

        Private Sub SyncBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles SyncBackgroundWorker.ProgressChanged
            Dim percentComplete As Integer = e.ProgressPercentage
            Dim status As String = CType(e.UserState, String)
            RaiseEvent SyncProgress(percentComplete, status)
        End Sub

        ''' <summary>
        ''' e.Cancelled mirrors the e.Cancel set in DoWork. SyncCancelled therefore follows a
        ''' CancelSync call, and SyncCompleted follows every other ending, including a stop on a
        ''' SetProgram failure or an exception in the worker.
        ''' </summary>
        Private Sub SyncBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SyncBackgroundWorker.RunWorkerCompleted
            If Not e.Cancelled Then
                RaiseEvent SyncCompleted()
            Else
                RaiseEvent SyncCancelled()
            End If
        End Sub

        ''' <summary>
        ''' Synchronises in two phases. The first reads every device program, runs
        ''' ExecuteCleanupScript and passes each program to EditDecoderEntry. That call inserts new
        ''' entries, deletes entries whose Value lies outside 1 to 17, and may open a comparison
        ''' dialog when the database holds different data. The second phase reads all rows of table
        ''' resource 1433141974 back and sends to the device each row that ValidateDecoderEntry
        ''' reports as not loaded, stopping at the first SetProgram failure. Progress runs 0 to 20
        ''' while reading, 20 to 50 in the first phase, drops to 0 while the rows are read, then 70
        ''' to 99, and ends at 100.
        ''' </summary>
        Private Function SyncBackground_DO(ByVal BW As System.ComponentModel.BackgroundWorker) As Boolean
            Dim FileCount, DBcount, fcnt As Integer
            Dim FileProgs() As DeviceProtocol.BelrebexDevice.ChannelUpdate
            Dim DBprogs(0) As DeviceProtocol.BelrebexDevice.ChannelUpdate
            ReDim FileProgs(0)
            Dim perc As Integer
            Dim info As String(,)
            Dim coln(3) As String

            ' Same stored-flag notice as in the file operations, followed by an extra 500 ms
            ' pause.
            If CU.GetStoredFlag() Then
                BW.ReportProgress(0, StringResources.LookupString(1433145229))
                CU.SetStoredFlag(False)
                Threading.Thread.Sleep(500)
            End If

            BW.ReportProgress(0, StringResources.LookupString(1433154234))
            DBcount = DeviceProtocol.Logger.GetPrograms(DBprogs)
            BW.ReportProgress(20, StringResources.LookupString(1433154417) & CStr(DBcount) & StringResources.LookupString(1433153619))
            ' The six unconditional 500 ms sleeps in this function add three seconds to every run,
            ' plus 100 ms per row in the second phase; with 40 rows that makes at least seven
            ' seconds of fixed delay.
            Threading.Thread.Sleep(500)
            BW.ReportProgress(20, StringResources.LookupString(1433154399))
            Startup.AppState.ExecuteCleanupScript()
            Threading.Thread.Sleep(500)
            If DBcount > 0 Then
                perc = 0
                ' Cancellation is checked before each entry, so CancelSync stops the loop at the
                ' next entry boundary; entries already passed to EditDecoderEntry stay changed.
                For fcnt = 0 To DBcount - 1
                    If BW.CancellationPending Then
                        Return False
                    Else
                        ' Maps the entries into the range 20 to 50. With DBcount = 4, the steps
                        ' are Int(7.5) + 20 = 27, Int(15) + 20 = 35, Int(22.5) + 20 = 42, and 50.
                        perc = CInt(Int((fcnt + 1) / DBcount * 30) + 20)
                        BW.ReportProgress(perc, String.Format(StringResources.LookupString(1433154312), fcnt + 1, DBcount, DBprogs(fcnt).Address))
                        ' EditDecoderEntry takes the entry ByRef and may fill an empty Message
                        ' with a generated name; its Boolean result is not used here.
                        Startup.AppState.EditDecoderEntry(DBprogs(fcnt))
                    End If
                Next
            End If

            Threading.Thread.Sleep(500)
            ' This report sets the progress back to 0 between the two phases.
            BW.ReportProgress(0, StringResources.LookupString(1433154478))
            coln(0) = StringResources.LookupString(1433146161)
            coln(1) = StringResources.LookupString(1433141924)
            coln(2) = StringResources.LookupString(1433148666)
            coln(3) = StringResources.LookupString(1433141945)
            ' Same four-column read as DBToFile_DO. A single "0" row from GetRowValues stands for
            ' an empty table or a failed query and leads to FileCount = 0.
            info = Startup.AppState.GetRowValues(StringResources.LookupString(1433141974), coln)
            If CInt(info(0, 0)) <> 0 Then
                FileCount = UBound(info, 1) + 1
                ReDim FileProgs(FileCount - 1)
                For fcnt = 0 To FileCount - 1
                    FileProgs(fcnt).Address = CInt(info(fcnt, 0))
                    FileProgs(fcnt).Status = CByte(info(fcnt, 1))
                    FileProgs(fcnt).Value = CByte(info(fcnt, 2))
                    FileProgs(fcnt).Message = info(fcnt, 3)
                Next
            Else
                FileCount = 0
            End If
            Threading.Thread.Sleep(500)
            BW.ReportProgress(70, StringResources.LookupString(1433154657) & CStr(FileCount) & StringResources.LookupString(1433154639))
            Threading.Thread.Sleep(500)
            BW.ReportProgress(70, StringResources.LookupString(1433154620))

            If FileCount > 0 Then
                perc = 0
                For fcnt = 0 To FileCount - 1
                    If BW.CancellationPending Then
                        Return False
                    Else
                        ' Maps the rows into 70 to 99. With FileCount = 2, the steps are Int(14.5)
                        ' + 70 = 84 and 99.
                        perc = CInt(Int((fcnt + 1) / FileCount * 29) + 70)
                        BW.ReportProgress(perc, String.Format(StringResources.LookupString(1433154785), fcnt + 1, FileCount, FileProgs(fcnt).Address))
                        ' ValidateDecoderEntry returns False for rows it does not find marked as
                        ' loaded, and sets the row enabled before returning; only those rows are
                        ' sent with SetProgram. If SetProgram then fails, the enabled mark stays
                        ' and the sync stops with a message naming the address.
                        If Not Startup.AppState.ValidateDecoderEntry(FileProgs(fcnt)) Then
                            If Not DeviceProtocol.Logger.SetProgram(FileProgs(fcnt).Address, CByte(FileProgs(fcnt).Status), CByte(FileProgs(fcnt).Value), FileProgs(fcnt).Message, True) Then
                                BW.ReportProgress(100, StringResources.LookupString(1433154022) & CStr(FileProgs(fcnt).Address))
                                Return False
                            End If
                        End If
                        Threading.Thread.Sleep(100)
                    End If
                Next
            End If
            Threading.Thread.Sleep(500)
            BW.ReportProgress(100, StringResources.LookupString(1433154695))
        End Function
        ''' <summary>
        ''' Only requests cancellation: SyncBackground_DO notices it at its next per-entry check, so
        ''' a sleep or an open dialog finishes first. This is the one CancelAsync call in the class.
        ''' </summary>
        Public Sub CancelSync()
            SyncBackgroundWorker.CancelAsync()
        End Sub

#End Region

        ''' <summary>
        ''' Progress delegates receive the percentage as p0 and the status text as p1; completion
        ''' delegates take no arguments.
        ''' </summary>
        Friend Delegate Sub LoadCompletedHandler()
        Friend Delegate Sub DbDeleteProgressHandler(ByVal p0 As Integer, ByVal p1 As String)
        Friend Delegate Sub SyncProgressHandler(ByVal p0 As Integer, ByVal p1 As String)
        Friend Delegate Sub DbDeleteCompletedHandler()
        Friend Delegate Sub AuxProgressHandler(ByVal p0 As Integer, ByVal p1 As String)
        Friend Delegate Sub DeleteProgressHandler(ByVal p0 As Integer, ByVal p1 As String)
        Friend Delegate Sub SaveProgressHandler(ByVal p0 As Integer, ByVal p1 As String)
        Friend Delegate Sub SaveCompletedHandler()
        Friend Delegate Sub DeleteCompletedHandler()
        Friend Delegate Sub DbSaveCompletedHandler()
        Friend Delegate Sub SyncCancelledHandler()
        Friend Delegate Sub SyncCompletedHandler()
        Friend Delegate Sub LoadProgressHandler(ByVal p0 As Integer, ByVal p1 As String)

    End Class

    ''' <summary>
    ''' Each query method builds a new SqlCeConnection from Startup.QuotedInstallPath, so nothing is
    ''' shared between calls. Command text is assembled from LookupString fragments and arguments.
    ''' Only values passed through EscapeSqlText have their single quotes doubled; table names,
    ''' column names and numbers are inserted as given. cn.Open sits outside the Try blocks, so a
    ''' database that cannot be opened raises an exception to the caller instead of producing the
    ''' usual default result.
    ''' </summary>
    Public NotInheritable Class SqlCeDataAccess
        'Kapselt die SQL spezifischen Datenbankfunktionen
        'Dies sind die Grundfunktionen vom Typ Get und Save
        'prinzipiell kein Benutzerkontakt
        'Funktionen sind parallel aufrufbar, enthalten keine globalen Variablen

        Public Function GetFieldValue(ByVal sWcond1 As String, ByVal sFldNam As String, ByVal sWcond As String, ByVal sWCProp As String) As String

            ' Reads one scalar; the arguments enter the command in the order sFldNam, sWcond1,
            ' sWcond, sWCProp. A SqlCeException is logged and answered with "0". A query that
            ' finds no row also yields "0", because CStr(Nothing) stays Nothing, which the check
            ' below treats as empty. EditDecoderEntry relies on this: CInt("0") gives 0, meaning
            ' not stored.
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim ln As String
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433147639) + sFldNam + StringResources.LookupString(1433147593) + sWcond1 + StringResources.LookupString(1433147612) + sWcond + StringResources.LookupString(1433147565) + sWCProp + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                ln = CStr(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                ln = CStr(0)
            End Try

            ' In Visual Basic, String = vbNullString is also True for an empty string, so both
            ' Nothing and "" become "0".
            If ln = vbNullString Then
                ln = CStr(0)
            End If

            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return ln

        End Function


        ''' <summary>
        ''' Returns every value of column sWCProp in table sWcond1. A count query sizes the array
        ''' first; a second command on the same connection then reads the rows, so the row count
        ''' must not grow between the two, or ln(icnt) runs past the end. An empty table or a
        ''' SqlCeException yields the one-element array {"0"}, so callers receive at least one
        ''' element whenever the method returns.
        ''' </summary>
        Public Function GetColumnValues(ByVal sWcond1 As String, ByVal sWCProp As String) As String()

            Dim icnt As Integer
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim sSel, Wnam As String
            Dim rdr As SqlCeDataReader
            Dim Cnt As Integer
            Dim ln As String()
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            ' Declared beforehand and named in Catch ers, which Visual Basic allows: the Catch
            ' assigns the caught exception to this existing local.
            Dim ers As SqlCeException

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            Wnam = StringResources.LookupString(1433147583) + sWcond1
            sSel = StringResources.LookupString(1433147639) + sWCProp
            sSel = sSel & StringResources.LookupString(1433147593) & sWcond1 & StringResources.LookupString(1433147523) & sWCProp

            cmd1.CommandText = Wnam
            cn.Open()
            Try
                Cnt = CInt(cmd1.ExecuteScalar())
                If Cnt > 0 Then
                    ReDim ln(Cnt - 1)
                    cmd1.CommandText = sSel
                    rdr = cmd1.ExecuteReader()
                    While rdr.Read()
                        ln(icnt) = CStr(rdr.Item(sWCProp))
                        icnt = icnt + 1
                    End While
                    rdr.Close()
                Else
                    ReDim ln(0)
                    ln(0) = CStr(0)
                End If
            Catch ers
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ers.ToString)
                MsgBox(ers.ToString)
                ReDim ln(0)
                ln(0) = CStr(0)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return ln
        End Function

        ''' <summary>
        ''' Returns the sWCFld values of the rows in table sWcond1 that match the condition built
        ''' from sWCM and sWCProp, using the same count-then-read pattern as GetColumnValues. Unlike
        ''' GetColumnValues, it returns Nothing when no row matches or a SqlCeException occurs, so
        ''' callers must test for Nothing before indexing.
        ''' </summary>
        Public Function GetFilteredValues(ByVal sWcond1 As String, ByVal sWCFld As String, ByVal sWCM As String, ByVal sWCProp As String) As String()

            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim sSel, Wnam As String
            Dim rdr As SqlCeDataReader
            Dim icnt As Integer, Cnt As Integer
            Dim ln As String()
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            Dim ers As SqlCeException

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            ln = Nothing

            Wnam = StringResources.LookupString(1433147583) & sWcond1 & StringResources.LookupString(1433147612) & sWCM & StringResources.LookupString(1433147538) & sWCProp & StringResources.LookupString(1433147498)
            'langen String mit Werten erzeugen
            sSel = StringResources.LookupString(1433147639) + sWCFld
            sSel = sSel & StringResources.LookupString(1433147593) & sWcond1 & StringResources.LookupString(1433147612) & sWCM & StringResources.LookupString(1433147538) & sWCProp & StringResources.LookupString(1433147748) & sWCFld
            cmd1.CommandText = Wnam
            cn.Open()
            Try
                Cnt = CInt(cmd1.ExecuteScalar())
                If Cnt > 0 Then
                    ReDim ln(Cnt - 1)
                    cmd1.CommandText = sSel
                    rdr = cmd1.ExecuteReader()
                    While rdr.Read()
                        ln(icnt) = CStr(rdr.Item(sWCFld))
                        icnt = icnt + 1
                    End While
                    rdr.Close()
                End If
            Catch ers
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ers.ToString)
                MsgBox(ers.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return ln
        End Function

        ''' <summary>
        ''' Returns a two-dimensional array with one row per table row and one column per name in
        ''' sFldNam, in the given order; sFldNam must hold at least one name. With four names and
        ''' three rows the result is z(2, 3), and the column list joins the names with the resource
        ''' 1433147761 string. For an empty table or a SqlCeException the result is one row of "0"
        ''' strings, z(0, 3) for four names, which DBToFile_DO and SyncBackground_DO detect by
        ''' testing z(0, 0).
        ''' </summary>
        Public Function GetRowValues(ByVal sWcond1 As String, ByVal sFldNam() As String) As String(,)

            Dim icnt As Integer
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim dummy As Integer
            Dim sSel, Wnam As String
            Dim rdr As SqlCeDataReader
            Dim cnt As Integer
            Dim z As String(,)
            Dim cmd1 As SqlCeCommand = New SqlCeCommand

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text

            Wnam = StringResources.LookupString(1433147583) + sWcond1
            sSel = StringResources.LookupString(1433147639) + sFldNam(0)
            Dim ers As SqlCeException
            For dummy = 1 To UBound(sFldNam, 1)
                sSel = sSel + StringResources.LookupString(1433147761) + sFldNam(dummy)
            Next
            sSel = sSel & StringResources.LookupString(1433147593) & sWcond1 & StringResources.LookupString(1433147523) & sFldNam(0)

            cn.Open()
            Try
                cmd1.CommandText = Wnam
                cnt = CInt(cmd1.ExecuteScalar())
                If cnt > 0 Then
                    ' The count fixes the first dimension, so the same count-then-read rule as in
                    ' GetColumnValues applies.
                    ReDim z(cnt - 1, UBound(sFldNam, 1))
                    cmd1.CommandText = sSel
                    rdr = cmd1.ExecuteReader()
                    While rdr.Read()
                        For dummy = 0 To UBound(sFldNam, 1)
                            z(icnt, dummy) = CStr(rdr.Item(sFldNam(dummy)))
                        Next
                        icnt = icnt + 1
                    End While
                    rdr.Close()
                Else
                    ReDim z(0, UBound(sFldNam, 1))
                    For dummy = 0 To UBound(sFldNam, 1)
                        z(0, dummy) = CStr(0)
                    Next
                End If
            Catch ers
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ers.ToString)
                MsgBox(ers.ToString)
                ReDim z(0, UBound(sFldNam, 1))
                For dummy = 0 To UBound(sFldNam, 1)
                    z(0, dummy) = CStr(0)
                Next
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return z
        End Function


        ''' <summary>
        ''' Reads one scalar for tn and wn. A missing row or a SqlCeException gives String.Empty,
        ''' whereas GetFieldValue answers "0".
        ''' </summary>
        Public Function GetTextValue(ByVal tn As String, ByVal wn As String) As String
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim ln As String
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433147720) + tn + StringResources.LookupString(1433147696) + wn + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                ln = CStr(cmd1.ExecuteScalar())
            Catch ers As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ers.ToString)
                ln = Nothing
            End Try
            If ln Is Nothing Then
                ln = String.Empty
            End If
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return ln
        End Function

        ''' <summary>
        ''' Returns the first two columns of the matching rows as z(n - 1, 1). Because of the
        ''' initial New String(0, 0) {}, a count of 0 or a SqlCeException returns a 1-by-1 array
        ''' holding Nothing rather than Nothing itself. cnt is reused: first as the count that sizes
        ''' the array, then reset to 0 and used as the row index.
        ''' </summary>
        Public Function GetKeyValuePairs(ByVal tn As String, ByVal wn As String) As String(,)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim scmd, sCount As String
            Dim cnt As Integer
            Dim z As String(,)
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            z = New String(0, 0) {}
            cnt = 0
            Dim dat As SqlCeDataReader
            sCount = StringResources.LookupString(1433147667) + tn + StringResources.LookupString(1433147696) + wn + StringResources.LookupString(1433147498)
            scmd = StringResources.LookupString(1433147867) + tn + StringResources.LookupString(1433147696) + wn + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                cmd1.CommandText = sCount
                cnt = CInt(cmd1.ExecuteScalar())
                If cnt > 0 Then
                    ReDim z(cnt - 1, 1)
                    cmd1.CommandText = scmd
                    dat = cmd1.ExecuteReader()
                    cnt = 0
                    While dat.Read()
                        z(cnt, 0) = CStr(dat.Item(0))
                        z(cnt, 1) = CStr(dat.Item(1))
                        cnt = cnt + 1
                    End While
                End If
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return z
        End Function

        ''' <summary>
        ''' Inserts or updates one value. ExecuteScalar returns Nothing only when no row exists,
        ''' which selects the insert; any existing row, even one whose value is NULL and comes back
        ''' as DBNull.Value, selects the update. Only sWcond goes through EscapeSqlText. The
        ''' existence query runs outside the Try, so its errors reach the caller, while errors of
        ''' the write are logged and not reported back.
        ''' </summary>
        Public Sub SaveColumnValue(ByVal sWcond1 As String, ByVal sFldNam As String, ByVal sWcond As String)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim l As Object
            Dim cmd1 As SqlCeCommand = New SqlCeCommand

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433147720) + sWcond1 + StringResources.LookupString(1433147696) + sFldNam + StringResources.LookupString(1433147498)
            cn.Open()
            l = cmd1.ExecuteScalar()
            If l Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433147802) + sWcond1 + StringResources.LookupString(1433147431) + sFldNam + StringResources.LookupString(1433147431) + EscapeSqlText(sWcond) + StringResources.LookupString(1433147498)
            Else
                cmd1.CommandText = StringResources.LookupString(1433147994) + EscapeSqlText(sWcond) + StringResources.LookupString(1433147954) + sWcond1 + StringResources.LookupString(1433147696) + sFldNam + StringResources.LookupString(1433147498)
            End If
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Puts TbN between two fixed fragments and runs the result; failures are logged and shown
        ''' twice, first the command text, then the exception.
        ''' </summary>
        Public Sub ExecuteTableStatement(ByVal TbN As String)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433147927) + TbN + StringResources.LookupString(1433148104)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(cmd1.CommandText)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Same as ExecuteTableStatement except for the closing fragment.
        ''' </summary>
        Public Sub ExecuteIndexStatement(ByVal TbN As String)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433147927) + TbN + StringResources.LookupString(1433148126)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(cmd1.CommandText)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Reads one byte for WC1. No row gives ExecuteScalar Nothing, and CByte(Nothing) = 0; a
        ''' SqlCeException also gives 0. A stored value above 255 makes CByte throw
        ''' OverflowException, which the SqlCeException handler does not catch.
        ''' </summary>
        Public Function GetStoredByte(ByVal WC1 As Integer) As Byte
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim bl As Byte
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433148087) + CStr(WC1) + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                bl = CByte(cmd1.ExecuteScalar)
            Catch ersq As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ersq.ToString)
                MsgBox(ersq.ToString)
                bl = 0
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return bl
        End Function

        ''' <summary>
        ''' Writes Val for WC1 in one statement. No existence check comes first and the affected-row
        ''' count is discarded, so a WC1 without a row changes nothing and reports nothing.
        ''' </summary>
        Public Sub SetStoredByte(ByVal WC1 As Integer, ByVal Val As Byte)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433148284) + CStr(Val) + StringResources.LookupString(1433148207) + CStr(WC1) + StringResources.LookupString(1433148218)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ersq As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ersq.ToString)
                MsgBox(ersq.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub
        ''' <summary>
        ''' Same as GetStoredByte, but with the command fragment 1433148210.
        ''' </summary>
        Public Function GetSecondaryByte(ByVal WC1 As Integer) As Byte
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim bl As Byte
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433148210) + CStr(WC1) + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                bl = CByte(cmd1.ExecuteScalar)
            Catch ersq As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ersq.ToString)
                MsgBox(ersq.ToString)
                bl = 0
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return bl
        End Function

        ''' <summary>
        ''' Same as SetStoredByte, but with the command fragment 1433148407.
        ''' </summary>
        Public Sub SetSecondaryByte(ByVal WC1 As Integer, ByVal Val As Byte)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433148407) + CStr(Val) + StringResources.LookupString(1433148207) + CStr(WC1) + StringResources.LookupString(1433148218)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ersq As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ersq.ToString)
                MsgBox(ersq.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Inserts or updates the enabled value for pNr, then, when enabling, makes sure default
        ''' parameter and setting rows exist. The insert writes CStr(CInt(bMit)), which is "-1" for
        ''' True and "0" for False because CInt(True) is -1 in Visual Basic. The update writes
        ''' CStr(bMit), "True" or "False". The existence query runs outside the Try, so its errors
        ''' reach the caller.
        ''' </summary>
        Public Sub UpdateDecoderEnabled(ByVal pNr As Integer, ByVal bMit As Boolean)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim l As Object
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433148330) & CStr(pNr) + StringResources.LookupString(1433147498)
            cn.Open()
            l = cmd1.ExecuteScalar()
            If l Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433148313) & CStr(pNr) & StringResources.LookupString(1433148455) & CStr(CInt(bMit)) + StringResources.LookupString(1433148218)
            Else
                cmd1.CommandText = StringResources.LookupString(1433148475) & CStr(bMit) & StringResources.LookupString(1433148207) & CStr(pNr) & StringResources.LookupString(1433148218)
            End If
            Try
                cmd1.ExecuteNonQuery()
            Catch ersq As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ersq.ToString)
                MsgBox(ersq.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            ' Passing True as IodC makes SaveDecoderParameters and SaveDecoderSettings insert only
            ' when no row exists for pNr and leave existing rows untouched; both do nothing when
            ' pNr is 0 or negative.
            If bMit Then
                ' Declared without New, so every member other than the one set below keeps its
                ' default value, 0 or False, in the inserted default row.
                Dim paramRec As DeviceProtocol.BelrebexDevice.ConfigurationFlags
                Dim dispRec As DeviceProtocol.BelrebexDevice.ProgrammingFlags
                paramRec.Address = pNr
                SaveDecoderParameters(paramRec, True)
                dispRec.Value = pNr
                SaveDecoderSettings(dispRec, True)
            End If
        End Sub

        ''' <summary>
        ''' Inserts or updates the entry for Rec.Address; addresses of 0 or less are ignored without
        ''' opening a connection. An empty Message is replaced by the resource 1433148433 string
        ''' followed by the address, the same default EditDecoderEntry applies; Rec is ByVal, so the
        ''' caller does not see it. spt comes from a separate GetFieldValue lookup keyed by
        ''' Rec.Value on its own connection and is 0 when nothing is found. The count query picks
        ''' insert for 0 and update otherwise.
        ''' </summary>
        Public Sub SaveDecoderEntry(ByVal Rec As DeviceProtocol.BelrebexDevice.ChannelUpdate)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand

            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text

            If Rec.Address > 0 Then
                'falls Descript leer ist, soll nicht leer sein
                If Rec.Message = String.Empty Then
                    Rec.Message = StringResources.LookupString(1433148433) + CStr(Rec.Address)
                End If
                Dim spt As Byte = CByte(GetFieldValue(StringResources.LookupString(1433148643), StringResources.LookupString(1433148643), StringResources.LookupString(1433148666), CStr(Rec.Value)))
                cmd1.CommandText = StringResources.LookupString(1433148621) + CStr(Rec.Address) + StringResources.LookupString(1433147498)
                cn.Open()
                ' ExecuteScalar is outside the Try; CInt(Nothing) is 0, so a count query that
                ' returns no row is treated as a new entry.
                Dim Rcd As Integer = CInt(cmd1.ExecuteScalar)
                If Rcd = 0 Then
                    cmd1.CommandText = StringResources.LookupString(1433148603) + CStr(Rec.Address) + StringResources.LookupString(1433148791) + CStr(Rec.Status) + StringResources.LookupString(1433148791) + CStr(Rec.Value) + StringResources.LookupString(1433148791) + CStr(spt) + StringResources.LookupString(1433148751) + EscapeSqlText(Rec.Message) + StringResources.LookupString(1433147498)
                Else
                    cmd1.CommandText = StringResources.LookupString(1433148741) + CStr(Rec.Status) + StringResources.LookupString(1433148704) + CStr(Rec.Value) + StringResources.LookupString(1433148686) + CStr(spt) + StringResources.LookupString(1433148672) + EscapeSqlText(Rec.Message) + StringResources.LookupString(1433148207) + CStr(Rec.Address) + StringResources.LookupString(1433148218)
                End If
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cn.Close()
                cmd1.Dispose()
                cn.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Writes a ConfigurationFlags row for Rec.Address and does nothing for 0 or less. A count
        ''' of 0 selects the insert. For an existing row, IodC True closes the connection and leaves
        ''' without writing, which is how UpdateDecoderEnabled adds defaults without overwriting
        ''' saved values; IodC False updates every flag. Boolean members are written through CStr as
        ''' "True" or "False".
        ''' </summary>
        Public Sub SaveDecoderParameters(ByVal Rec As DeviceProtocol.BelrebexDevice.ConfigurationFlags, ByVal IodC As Boolean)
            If Rec.Address > 0 Then
                Dim cn As SqlCeConnection = New SqlCeConnection
                Dim id As Integer
                Dim cmd1 As SqlCeCommand = New SqlCeCommand
                cn.ConnectionString = Startup.QuotedInstallPath
                cmd1.Connection = cn
                cmd1.CommandType = CommandType.Text
                cmd1.CommandText = StringResources.LookupString(1433148910) + CStr(Rec.Address) + StringResources.LookupString(1433147498)
                cn.Open()
                id = CInt(cmd1.ExecuteScalar)
                If id = 0 Then
                    cmd1.CommandText = StringResources.LookupString(1433148883) + CStr(Rec.Address) + StringResources.LookupString(1433147761) + CStr(Rec.Type) + StringResources.LookupString(1433149019) + CStr(Rec.IsLongAddress) + StringResources.LookupString(1433149009) + CStr(Rec.IsReadOnly) + StringResources.LookupString(1433149009) + CStr(Rec.IsPaged) + StringResources.LookupString(1433149009) + CStr(Rec.IsSigned) + StringResources.LookupString(1433149009) + CStr(Rec.IsEnabled) + StringResources.LookupString(1433149009) + CStr(Rec.IsInverted) + StringResources.LookupString(1433149009) + CStr(Rec.IsHidden) + StringResources.LookupString(1433149009) + CStr(Rec.IsCached) + StringResources.LookupString(1433149009) + CStr(Rec.IsLocked) + StringResources.LookupString(1433149009) + CStr(Rec.IsDefault) + StringResources.LookupString(1433147498)
                ElseIf IodC Then
                    cn.Close()
                    Exit Sub
                Else
                    cmd1.CommandText = StringResources.LookupString(1433148966) + CStr(Rec.Type) + StringResources.LookupString(1433148928) + CStr(Rec.IsLongAddress) + StringResources.LookupString(1433149165) + CStr(Rec.IsReadOnly) + StringResources.LookupString(1433149177) + CStr(Rec.IsPaged) + StringResources.LookupString(1433149127) + CStr(Rec.IsSigned) + StringResources.LookupString(1433149141) + CStr(Rec.IsEnabled) + StringResources.LookupString(1433149091) + CStr(Rec.IsInverted) + StringResources.LookupString(1433149105) + CStr(Rec.IsHidden) + StringResources.LookupString(1433149087) + CStr(Rec.IsCached) + StringResources.LookupString(1433149293) + CStr(Rec.IsLocked) + StringResources.LookupString(1433149307) + CStr(Rec.IsDefault) + StringResources.LookupString(1433149257) + CStr(Rec.Address) + StringResources.LookupString(1433148218)
                End If

                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cn.Close()
                cmd1.Dispose()
                cn.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Same scheme as SaveDecoderParameters for ProgrammingFlags, keyed by Rec.Value; the
        ''' existence query uses the same fragment, 1433148330, as UpdateDecoderEnabled.
        ''' </summary>
        Public Sub SaveDecoderSettings(ByVal Rec As DeviceProtocol.BelrebexDevice.ProgrammingFlags, ByVal IodC As Boolean)
            If Rec.Value > 0 Then
                Dim cn As SqlCeConnection = New SqlCeConnection
                Dim id As Integer
                Dim cmd1 As SqlCeCommand = New SqlCeCommand
                cn.ConnectionString = Startup.QuotedInstallPath
                cmd1.Connection = cn
                cmd1.CommandType = CommandType.Text
                cmd1.CommandText = StringResources.LookupString(1433148330) + CStr(Rec.Value) + StringResources.LookupString(1433147498)
                cn.Open()
                id = CInt(cmd1.ExecuteScalar)
                If id = 0 Then
                    cmd1.CommandText = StringResources.LookupString(1433149231) + CStr(Rec.Value) + StringResources.LookupString(1433149019) + CStr(Rec.IsReadable) + StringResources.LookupString(1433149009) + CStr(Rec.IsWritable) + StringResources.LookupString(1433149009) + CStr(Rec.IsPagedMode) + StringResources.LookupString(1433149009) + CStr(Rec.IsDirectMode) + StringResources.LookupString(1433149009) + CStr(Rec.IsAddressMode) + StringResources.LookupString(1433149009) + CStr(Rec.IsRegisterMode) + StringResources.LookupString(1433149009) + CStr(Rec.IsPomMode) + StringResources.LookupString(1433149009) + CStr(Rec.IsCvVerified) + StringResources.LookupString(1433149009) + CStr(Rec.IsBusy) + StringResources.LookupString(1433149009) + CStr(Rec.IsAcknowledged) + StringResources.LookupString(1433149009) + CStr(Rec.IsCancelled) + StringResources.LookupString(1433147498)
                ElseIf IodC Then
                    cn.Close()
                    Exit Sub
                Else
                    cmd1.CommandText = StringResources.LookupString(1433149429) + CStr(Rec.IsReadable) + StringResources.LookupString(1433149394) + CStr(Rec.IsWritable) + StringResources.LookupString(1433149346) + CStr(Rec.IsPagedMode) + StringResources.LookupString(1433149362) + CStr(Rec.IsDirectMode) + StringResources.LookupString(1433149314) + CStr(Rec.IsAddressMode) + StringResources.LookupString(1433149330) + CStr(Rec.IsRegisterMode) + StringResources.LookupString(1433141346) + CStr(Rec.IsPomMode) + StringResources.LookupString(1433141362) + CStr(Rec.IsCvVerified) + StringResources.LookupString(1433141314) + CStr(Rec.IsBusy) + StringResources.LookupString(1433141329) + CStr(Rec.IsAcknowledged) + StringResources.LookupString(1433141280) + CStr(Rec.IsCancelled) + StringResources.LookupString(1433148207) + CStr(Rec.Value) + StringResources.LookupString(1433148218)
                End If

                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cn.Close()
                cmd1.Dispose()
                cn.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Runs the main delete for pNr and, when bUtd is False, five further deletes with the same
        ''' number. Each statement has its own Try, so a failure is logged and shown while the
        ''' remaining statements still run. No transaction surrounds them, so a partial removal can
        ''' remain. DB_Delete and EditDecoderEntry both pass False and so run all six.
        ''' </summary>
        Public Sub DeleteDecoderRecord(ByVal pNr As Integer, ByVal bUtd As Boolean)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433141263) + CStr(pNr) + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            If Not bUtd Then
                cmd1.CommandText = StringResources.LookupString(1433141472) + CStr(pNr) + StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try

                cmd1.CommandText = StringResources.LookupString(1433141458) + CStr(pNr) + StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try

                cmd1.CommandText = StringResources.LookupString(1433141407) + CStr(pNr) + StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cmd1.CommandText = StringResources.LookupString(1433141616) + CStr(pNr) + StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cmd1.CommandText = StringResources.LookupString(1433141536) + CStr(pNr) + StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
            End If
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Does nothing when both numbers are equal. Otherwise it runs five String.Format commands
        ''' on one connection, each receiving GrIMk as {0} and GrIOd as {1}; each has its own Try,
        ''' so a failure in one does not stop the others.
        ''' </summary>
        Public Sub RenumberDecoderIds(ByVal GrIOd As Integer, ByVal GrIMk As Integer)
            If GrIOd <> GrIMk Then
                Dim cn As SqlCeConnection = New SqlCeConnection
                Dim cmd1 As SqlCeCommand = New SqlCeCommand
                cn.ConnectionString = Startup.QuotedInstallPath
                cmd1.Connection = cn
                cmd1.CommandType = CommandType.Text
                cn.Open()
                cmd1.CommandText = String.Format(StringResources.LookupString(1433141523), GrIMk, GrIOd)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cmd1.CommandText = String.Format(StringResources.LookupString(1433141718), GrIMk, GrIOd)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cmd1.CommandText = String.Format(StringResources.LookupString(1433141871), GrIMk, GrIOd)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cmd1.CommandText = String.Format(StringResources.LookupString(1433141841), GrIMk, GrIOd)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cmd1.CommandText = String.Format(StringResources.LookupString(1433141778), GrIMk, GrIOd)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
                cn.Close()
                cmd1.Dispose()
                cn.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Merges one device entry into the database during a sync. A stored address of 0 from
        ''' GetFieldValue means the address is not in table resource 1433141974. Values 1 to 17 keep
        ''' the entry: a new address is inserted, an identical stored entry is only re-enabled, and
        ''' a differing one opens PairCompareDialog. Any other Value removes a stored entry and its
        ''' dependent rows. For example, Value 0 for stored address 12 disables and deletes 12, and
        ''' Value 5 for an unknown address inserts it.
        ''' </summary>
        Public Function EditDecoderEntry(ByRef Rec As DeviceProtocol.BelrebexDevice.ChannelUpdate) As Boolean
            Dim myrec As DeviceProtocol.BelrebexDevice.ChannelUpdate
            Dim Sf As Boolean
            Dim temp As String
            Dim mb As Boolean = True

            temp = GetFieldValue(StringResources.LookupString(1433141974), StringResources.LookupString(1433146161), StringResources.LookupString(1433146161), CStr(Rec.Address))
            Try
                ' GetFieldValue already returns "0" for a missing row; the Try covers stored text
                ' that CInt cannot convert, which is also treated as not stored.
                myrec.Address = CInt(temp)
            Catch ex As Exception
                myrec.Address = 0
            End Try

            If Rec.Message = String.Empty Then
                Rec.Message = StringResources.LookupString(1433148433) + CStr(Rec.Address)
            End If

            Select Case Rec.Value
                ' The range is inclusive at both ends, so 1 and 17 keep the entry while 0 and 18
                ' remove it.
                Case 1 To 17
                    If myrec.Address <> 0 Then
                        'gebaue Ersetzung vorhandener Daten
                        'zuerst Daten von der Platte holen
                        myrec.Status = CByte(GetFieldValue(StringResources.LookupString(1433141974), StringResources.LookupString(1433141924), StringResources.LookupString(1433146161), CStr(Rec.Address)))
                        myrec.Value = CByte(GetFieldValue(StringResources.LookupString(1433141974), StringResources.LookupString(1433148666), StringResources.LookupString(1433146161), CStr(Rec.Address)))
                        myrec.Message = GetFieldValue(StringResources.LookupString(1433141974), StringResources.LookupString(1433141945), StringResources.LookupString(1433146161), CStr(Rec.Address))
                        'falls Daten gleich sind, nur neues Speichern, Funktion beendet
                        If Rec.Status = myrec.Status AndAlso Rec.Value = myrec.Value AndAlso Rec.Message = myrec.Message Then
                            ' All three fields match, so there is nothing to decide: only the
                            ' enabled mark is refreshed, and the function leaves without opening
                            ' the dialog.
                            UpdateDecoderEnabled(Rec.Address, True)
                            Exit Function
                        End If
                        'Da Daten nicht gleich, Abfrage durchführen
                        Dim dl As New PairCompareDialog
                        Dim dlr As DialogResult
                        'Daten in Fenster übertragen
                        dl.SetValueText(myrec.Address)
                        ' The Z setters receive the incoming entry and the S setters the stored
                        ' one; ShowDialog then blocks this thread until the user answers.
                        dl.SetZAddress(CByte(Rec.Status))
                        dl.SetSAddress(CByte(myrec.Status))
                        dl.SetZName(Rec.Message)
                        dl.SetSName(myrec.Message)
                        dl.SetZSystem(CByte(Rec.Value))
                        dl.SetSSystem(CByte(myrec.Value))
                        dlr = dl.ShowDialog
                        'Antwort abfragen
                        Select Case dlr
                            ' OK keeps the incoming data, Cancel keeps the stored data, and any
                            ' other result leaves both the database and the device unchanged.
                            Case Windows.Forms.DialogResult.OK
                                Sf = True
                            Case Windows.Forms.DialogResult.Cancel
                                Sf = False
                            Case Else
                                Exit Function
                        End Select

                        If Sf Then
                            'Datensatz (gewollte Überschreibung) abspeichern
                            SaveDecoderEntry(Rec)
                            UpdateDecoderEnabled(Rec.Address, True)
                        Else
                            ' Sends Rec.Address with 0, 31 and an empty message first, then the
                            ' stored entry; mb keeps only the second call's result.
                            mb = DeviceProtocol.Logger.SetProgram(Rec.Address, 0, 31, String.Empty, True)

                            'Daten nicht überschrieben, alte Programm laden
                            mb = DeviceProtocol.Logger.SetProgram(myrec.Address, CByte(myrec.Status), CByte(myrec.Value), myrec.Message, True)
                            UpdateDecoderEnabled(Rec.Address, True)
                        End If
                    Else
                        'neuen Datensatz einfügen
                        SaveDecoderEntry(Rec)
                        UpdateDecoderEnabled(Rec.Address, True)
                    End If

                ' Values outside 1 to 17 remove a stored entry: it is first marked not enabled,
                ' then deleted with all dependent rows. An address that is not stored needs
                ' nothing.
                Case Else
                    If myrec.Address <> 0 Then
                        'Löschen des Datensatzes
                        UpdateDecoderEnabled(Rec.Address, False)
                        DeleteDecoderRecord(Rec.Address, False)
                    End If
            End Select
            Return mb
        End Function

        ''' <summary>
        ''' Looks up a field of table resource 1433141902 for the address and compares it with the
        ''' resource 1433142125 string. Equal means already loaded and returns True. Anything else,
        ''' including the "0" that GetFieldValue gives for a missing row, marks the address enabled
        ''' and returns False, which tells SyncBackground_DO to send the entry to the device.
        ''' </summary>
        Public Function ValidateDecoderEntry(ByRef Rec As DeviceProtocol.BelrebexDevice.ChannelUpdate) As Boolean
            Dim pt As String
            pt = GetFieldValue(StringResources.LookupString(1433141902), StringResources.LookupString(1433141917), StringResources.LookupString(1433146161), CStr(Rec.Address))
            If pt <> StringResources.LookupString(1433142125) Then
                'nichts auf DB geladen
                UpdateDecoderEnabled(Rec.Address, True)
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Runs the fixed command of resource 1433142114; SyncBackground_DO calls it between
        ''' reading the device programs and writing them into the database.
        ''' </summary>
        Public Sub ExecuteCleanupScript()
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433142114)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Runs the fixed command of resource 1433142073 with the same logging and message box as
        ''' ExecuteCleanupScript.
        ''' </summary>
        Public Sub ExecuteSetupScript()
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433142073)
            cn.Open()
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub
        ''' <summary>
        ''' Saves a byte block for PNr. It first runs the resource 1433142043 command with PNr
        ''' appended and leaves if that fails, then inserts one row of PNr, index and value for
        ''' every nonzero byte. Zeros are not stored: {0, 7, 0, 3} produces only rows for index 1
        ''' and index 3, and LoadDecoderBytes restores the zeros from its zero-filled array. The
        ''' first failing insert stops the loop with earlier rows already written. LoadDecoderBytes
        ''' cannot read back indices above 111.
        ''' </summary>
        Public Sub SaveDecoderBytes(ByVal PNr As Integer, ByVal Rcd() As Byte)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433142043) + CStr(PNr)

            cn.Open()
            Try
                cmd1.ExecuteScalar()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
                cn.Close()
                Exit Sub
            End Try
            For cnt As Integer = 0 To UBound(Rcd, 1) Step 1
                If Rcd(cnt) <> 0 Then
                    cmd1.CommandText = StringResources.LookupString(1433142256) + CStr(PNr) + StringResources.LookupString(1433149009) + CStr(cnt) + StringResources.LookupString(1433149009) + CStr(Rcd(cnt)) + StringResources.LookupString(1433147498)
                    Try
                        cmd1.ExecuteNonQuery()
                    Catch ex As Exception
                        LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                        LogCore.FileLogWriter.WriteEntry(ex.ToString)
                        MsgBox(ex.ToString)
                        cn.Close()
                        Exit Sub
                    End Try
                End If
            Next
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Replaces the caller's array with a new zero-filled 112-byte one, indices 0 to 111, then
        ''' sets each stored index to its value. An index above 111 throws IndexOutOfRangeException,
        ''' which the SqlCeException handler does not catch.
        ''' </summary>
        Public Sub LoadDecoderBytes(ByVal PNr As Integer, ByRef Rcd() As Byte)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim rdr As SqlCeDataReader
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            ReDim Rcd(111)
            cmd1.CommandText = StringResources.LookupString(1433142193) + CStr(PNr)
            cn.Open()
            Try
                rdr = cmd1.ExecuteReader()
                While rdr.Read()
                    Rcd(CInt(rdr.Item(0))) = CByte(rdr.Item(1))
                End While
                rdr.Close()
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Stores the rows of a six-column table after first running the resource 1433142390
        ''' command, leaving if that fails. A row is skipped when columns 2 to 5 are all zero, since
        ''' the Or of the four integers is 0 only then; (1, 2, 0, 0, 4, 0) is written, and (1, 2, 0,
        ''' 0, 0, 0) is not. The first failing insert stops the loop.
        ''' </summary>
        Public Sub SaveDecoderTable(ByVal tbl(,) As Integer)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cmd1.CommandText = StringResources.LookupString(1433142390)
            cn.Open()
            Try
                cmd1.ExecuteScalar()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
                cn.Close()
                Exit Sub
            End Try
            For cnt As Integer = 0 To UBound(tbl, 1)
                If (tbl(cnt, 2) Or tbl(cnt, 3) Or tbl(cnt, 4) Or tbl(cnt, 5)) <> 0 Then
                    cmd1.CommandText = StringResources.LookupString(1433142361) + CStr(tbl(cnt, 0)) + StringResources.LookupString(1433149009) + CStr(tbl(cnt, 1)) + StringResources.LookupString(1433149009) + CStr(tbl(cnt, 2)) + StringResources.LookupString(1433142502) + CStr(tbl(cnt, 3)) + StringResources.LookupString(1433149009) + CStr(tbl(cnt, 4)) + StringResources.LookupString(1433149009) + CStr(tbl(cnt, 5)) + StringResources.LookupString(1433147498)
                    Try
                        cmd1.ExecuteNonQuery()
                    Catch ex As Exception
                        LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                        LogCore.FileLogWriter.WriteEntry(ex.ToString)
                        MsgBox(ex.ToString)
                        cn.Close()
                        Exit Sub
                    End Try
                End If
            Next
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Loads the six-column table. ReDim tbl(cnt, 5) creates cnt + 1 rows: with cnt = 3, rows 0
        ''' to 2 are filled and row 3 stays all zero, which SaveDecoderTable skips when saving back.
        ''' A count of 0 or a failed count query sets tbl to Nothing, so callers must test for it.
        ''' </summary>
        Public Sub LoadDecoderTable(ByRef tbl(,) As Integer)
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cnt As Integer
            Dim rdr As SqlCeDataReader
            Dim col, row As Integer
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cnt = 0
            cmd1.CommandText = StringResources.LookupString(1433142518)
            cn.Open()
            Try
                cnt = CInt(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            If cnt > 0 Then
                ReDim tbl(cnt, 5)
                cmd1.CommandText = StringResources.LookupString(1433142480)
                Try
                    rdr = cmd1.ExecuteReader()
                    While rdr.Read()
                        For col = 0 To 5
                            tbl(row, col) = CInt(rdr.Item(col))
                        Next
                        row = row + 1
                    End While
                    rdr.Close()
                Catch ex As SqlCeException
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
            Else
                tbl = Nothing
            End If
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Runs the caller's SQL unchanged and returns a scrollable ResultSetView, or Nothing when
        ''' the command fails; the connection is closed before returning.
        ''' </summary>
        Public Function ExecuteResultSetView(ByVal sql As String) As ResultSetView
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim rsv As ResultSetView
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            rsv = Nothing
            cmd1.CommandText = sql
            cn.Open()
            Try
                rsv = cmd1.ExecuteResultSet(ResultSetOptions.Scrollable).ResultSetView
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return rsv
        End Function

        ''' <summary>
        ''' Makes sure the install-path database exists and has the expected structure. The database
        ''' file is copied from the application folder when missing. Three probe queries then each
        ''' run their creation command when they return nothing, and an unconditional command
        ''' follows. Next, four names and six numbered names are checked against a listing and the
        ''' missing ones are created, another probe runs, and a stored number below 4000 triggers
        ''' one more command. A failing creation command of a probe, the unconditional command or
        ''' the last step returns False; failures while checking names are only logged. Reaching the
        ''' end returns True.
        ''' </summary>
        Public Function EnsureDatabaseSchema() As Boolean
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim rdr As SqlCeDataReader
            Dim idx As Integer
            Dim has1, has2 As Boolean
            Dim found() As Boolean
            Dim res As String
            Dim ds As DataSet
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            ds = New SYNOLIA.BELREBEXDataDataSet
            Dim has3, has4 As Boolean
            Dim fi As IO.FileInfo
            If Not IO.File.Exists(Startup.RegistryInstallPath & StringResources.LookupString(1433142637)) Then
                fi = New IO.FileInfo(My.Application.Info.DirectoryPath & StringResources.LookupString(1433142637))
                fi.CopyTo(Startup.RegistryInstallPath & StringResources.LookupString(1433142637))
            End If
            cn.Open()
            cmd1.CommandText = StringResources.LookupString(1433142650)
            Try
                ' CStr(Nothing) stays Nothing, so a probe returning no row and a probe failing
                ' with SqlCeException both lead to the creation command below.
                res = CStr(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                res = Nothing
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            If res Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433142532)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As SqlCeException
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    cn.Close()
                    cmd1.Dispose()
                    cn.Dispose()
                    Return False
                End Try
            End If
            cmd1.CommandText = StringResources.LookupString(1433142713)
            Try
                res = CStr(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                res = Nothing
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            If res Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433142850)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As SqlCeException
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    cn.Close()
                    cmd1.Dispose()
                    cn.Dispose()
                    Return False
                End Try
            End If
            cmd1.CommandText = StringResources.LookupString(1433142947)
            Try
                res = CStr(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                res = Nothing
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            If res Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433143117)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As SqlCeException
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    cn.Close()
                    cmd1.Dispose()
                    cn.Dispose()
                    Return False
                End Try
            End If
            cmd1.CommandText = StringResources.LookupString(1433143236)
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                cn.Close()
                cmd1.Dispose()
                cn.Dispose()
                Return False
            End Try
            has1 = False
            has2 = False
            has3 = False
            has4 = False
            cmd1.CommandText = StringResources.LookupString(1433143173)
            Try
                rdr = cmd1.ExecuteReader()
                While rdr.Read()
                    ' rdr.Item(0) is an Object compared with strings through late binding; each of
                    ' the four names sets its flag when it appears.
                    Select Case rdr.Item(0)
                        Case StringResources.LookupString(1433143339)
                            has1 = True
                        Case StringResources.LookupString(1433143350)
                            has2 = True
                        Case StringResources.LookupString(1433143303)
                            has3 = True
                        Case StringResources.LookupString(1433143316)
                            has4 = True
                    End Select
                End While
                rdr.Close()
                ' These creation commands share one Try, so the first failure skips the remaining
                ' ones and is only logged, not returned as False.
                If Not has1 Then
                    cmd1.CommandText = StringResources.LookupString(1433143521)
                    cmd1.ExecuteNonQuery()
                End If
                If Not has2 Then
                    cmd1.CommandText = StringResources.LookupString(1433143475)
                    cmd1.ExecuteNonQuery()
                End If
                If Not has3 Then
                    cmd1.CommandText = StringResources.LookupString(1433143627)
                    cmd1.ExecuteNonQuery()
                End If
                If Not has4 Then
                    cmd1.CommandText = StringResources.LookupString(1433143583)
                    cmd1.ExecuteNonQuery()
                End If
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            ' Indices 0 to 18 exist but only 13 to 18 are used, so each number maps directly to
            ' its array position.
            found = New Boolean(18) {}
            For idx = 13 To 18
                found(idx) = False
            Next
            cmd1.CommandText = StringResources.LookupString(1433143763)
            Try
                rdr = cmd1.ExecuteReader()
                While rdr.Read()
                    For idx = 13 To 18
                        ' The expected name is the resource 1433143930 string followed by the
                        ' number, for example that string followed by "13".
                        If rdr.Item(0) = StringResources.LookupString(1433143930) & CStr(idx) Then
                            found(idx) = True
                        End If
                    Next
                End While
                rdr.Close()
                For idx = 13 To 18
                    If Not found(idx) Then
                        ' The missing number is placed into the format string's {0} placeholder.
                        cmd1.CommandText = String.Format(StringResources.LookupString(1433143922), CStr(idx))
                        cmd1.ExecuteNonQuery()
                    End If
                Next
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cmd1.CommandText = StringResources.LookupString(1433143859)
            Try
                res = CStr(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                res = Nothing
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            If res Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433144025)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As SqlCeException
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    cn.Close()
                    cmd1.Dispose()
                    cn.Dispose()
                    Return False
                End Try
            End If
            cmd1.CommandText = StringResources.LookupString(1433144069)
            Try
                res = CStr(cmd1.ExecuteScalar())
                ' IsNumeric guards CDbl: "3500" triggers the command, while "4000", no result or
                ' non-numeric text do not.
                If IsNumeric(res) AndAlso CDbl(res) < 4000 Then
                    cmd1.CommandText = StringResources.LookupString(1433144195)
                    cmd1.ExecuteNonQuery()
                End If
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                cn.Close()
                cmd1.Dispose()
                cn.Dispose()
                Return False
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return True
        End Function

        ''' <summary>
        ''' Runs the fixed count command of resource 1433144356 and returns its value, or 0 when it
        ''' fails with SqlCeException.
        ''' </summary>
        Friend Function CountDecoderRecords(ByVal bFilter As Boolean) As Integer
            Dim sFilter As String
            Dim cnt As Integer
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cnt = 0
            sFilter = String.Empty
            If bFilter Then
                sFilter = StringResources.LookupString(1433144386)
            End If
            cmd1.CommandText = StringResources.LookupString(1433144356)
            cn.Open()
            Try
                cnt = CInt(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                cnt = 0
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return cnt
        End Function

        ''' <summary>
        ''' Moves data from the database at Startup.QuotedDocumentsFolderPath into the install-path
        ''' database. First, the application's database file is copied over the install-path file,
        ''' so the copy starts from that fresh file. A count query then picks one of two preparation
        ''' commands. Five tables follow, each read row by row from the old database and inserted
        ''' with the insert fragments that SaveColumnValue, SaveDecoderEntry and
        ''' SaveDecoderParameters also use. Each insert has its own Try, so a failing row is logged
        ''' and skipped while the rest continue.
        ''' </summary>
        Friend Sub MigrateDatabase()
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim fi As IO.FileInfo
            Dim cnOld As SqlCeConnection
            Dim sSel As String
            Dim rdr As SqlCeDataReader
            Dim cmdOld As SqlCeCommand
            Dim cnt As Integer
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            cnOld = New SqlCeConnection
            cmdOld = New SqlCeCommand
            cnOld.ConnectionString = Startup.QuotedDocumentsFolderPath
            cmdOld.Connection = cnOld
            cmdOld.CommandType = CommandType.Text
            fi = New IO.FileInfo(My.Application.Info.DirectoryPath & StringResources.LookupString(1433142637))
            ' Overwrites the install-path file unconditionally; whatever it held before is
            ' replaced.
            fi.CopyTo(Startup.RegistryInstallPath & StringResources.LookupString(1433142637), True)
            cmd1.CommandText = StringResources.LookupString(1433144350)
            cn.Open()
            ' This count runs outside any Try, as do the opens and ExecuteReader calls below, so
            ' their errors reach the caller.
            cnt = CInt(cmd1.ExecuteScalar())
            If cnt = 0 Then
                cmd1.CommandText = StringResources.LookupString(1433144531)
            Else
                cmd1.CommandText = StringResources.LookupString(1433144674)
            End If
            Try
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                MsgBox(ex.ToString)
            End Try
            cn.Close()

            sSel = StringResources.LookupString(1433144591)
            cmdOld.CommandText = sSel
            cnOld.Open()
            cn.Open()
            rdr = cmdOld.ExecuteReader()
            While rdr.Read()
                ' Only the third column is escaped; the first two reader values are inserted as
                ' their text form.
                cmd1.CommandText = StringResources.LookupString(1433147802) & rdr(0) & StringResources.LookupString(1433147431) & rdr(1) & StringResources.LookupString(1433147431) & EscapeSqlText(Convert.ToString(rdr(2))) & StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
            End While
            rdr.Close()
            cnOld.Close()
            cn.Close()

            sSel = StringResources.LookupString(1433144827)
            cmdOld.CommandText = sSel
            cnOld.Open()
            cn.Open()
            rdr = cmdOld.ExecuteReader()
            While rdr.Read()
                cmd1.CommandText = StringResources.LookupString(1433148603) & rdr(0) & StringResources.LookupString(1433148791) & rdr(1) & StringResources.LookupString(1433148791) & rdr(2) & StringResources.LookupString(1433148791) & rdr(3) & StringResources.LookupString(1433148751) & EscapeSqlText(Convert.ToString(rdr(4))) & StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
            End While
            rdr.Close()
            cnOld.Close()
            cn.Close()

            sSel = StringResources.LookupString(1433144738)
            cmdOld.CommandText = sSel
            cnOld.Open()
            cn.Open()
            rdr = cmdOld.ExecuteReader()
            While rdr.Read()
                ' Fifteen columns are copied; failures in this table are logged but, unlike the
                ' other tables, not shown in a message box.
                cmd1.CommandText = StringResources.LookupString(1433144846) & rdr(0) & StringResources.LookupString(1433148791) & rdr(1) & StringResources.LookupString(1433148791) & rdr(2) & StringResources.LookupString(1433145199) & rdr(3) & StringResources.LookupString(1433147431) & rdr(4) & StringResources.LookupString(1433147431) & rdr(5) & StringResources.LookupString(1433147431) & rdr(6) & StringResources.LookupString(1433147431) & rdr(7) & StringResources.LookupString(1433147431) & rdr(8) & StringResources.LookupString(1433147431) & rdr(9) & StringResources.LookupString(1433147431) & rdr(10) & StringResources.LookupString(1433147431) & rdr(11) & StringResources.LookupString(1433147431) & rdr(12) & StringResources.LookupString(1433147431) & rdr(13) & StringResources.LookupString(1433147431) & rdr(14) & StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                End Try
            End While
            rdr.Close()
            cnOld.Close()
            cn.Close()

            sSel = StringResources.LookupString(1433145190)
            cmdOld.CommandText = sSel
            cnOld.Open()
            cn.Open()
            rdr = cmdOld.ExecuteReader()
            While rdr.Read()
                cmd1.CommandText = StringResources.LookupString(1433145169) & rdr(0) & StringResources.LookupString(1433148791) & rdr(1) & StringResources.LookupString(1433148218)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
            End While
            rdr.Close()
            cnOld.Close()
            cn.Close()

            sSel = StringResources.LookupString(1433145114)
            cmdOld.CommandText = sSel
            cnOld.Open()
            cn.Open()
            rdr = cmdOld.ExecuteReader()
            While rdr.Read()
                cmd1.CommandText = StringResources.LookupString(1433148883) & rdr(0) & StringResources.LookupString(1433148791) & rdr(1) & StringResources.LookupString(1433145199) & rdr(2) & StringResources.LookupString(1433147431) & rdr(3) & StringResources.LookupString(1433147431) & rdr(4) & StringResources.LookupString(1433147431) & rdr(5) & StringResources.LookupString(1433147431) & rdr(6) & StringResources.LookupString(1433147431) & rdr(7) & StringResources.LookupString(1433147431) & rdr(8) & StringResources.LookupString(1433147431) & rdr(9) & StringResources.LookupString(1433147431) & rdr(10) & StringResources.LookupString(1433147431) & rdr(11) & StringResources.LookupString(1433147498)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    MsgBox(ex.ToString)
                End Try
            End While
            rdr.Close()
            cnOld.Close()
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
        End Sub

        ''' <summary>
        ''' Doubles every single quote, so O'Neil becomes O''Neil; Nothing becomes an empty string.
        ''' It is Shared, so SettingsStore calls it without an instance.
        ''' </summary>
        Friend Shared Function EscapeSqlText(ByVal value As String) As String
            If value Is Nothing Then
                Return String.Empty
            End If
            Return value.Replace("'", "''")
        End Function

        ''' <summary>
        ''' Delegates to EnsureDatabaseSchema. This and the following members only forward their
        ''' arguments, and several pairs, such as ReadValue and gzh, reach the same method.
        ''' </summary>
        Public Function Verify() As Boolean
            Return EnsureDatabaseSchema()
        End Function

        Public Sub Migrate()
            MigrateDatabase()
        End Sub

        ''' <summary>
        ''' Returns CountDecoderRecords with bFilter passed through.
        ''' </summary>
        Public Function GetLicenseState(ByVal bFilter As Boolean) As Integer
            Return CountDecoderRecords(bFilter)
        End Function

        Public Function ReadValue(ByVal tn As String, ByVal wn As String) As String
            Return GetTextValue(tn, wn)
        End Function

        Public Function gzh(ByVal tn As String, ByVal wn As String) As String
            Return GetTextValue(tn, wn)
        End Function

        Public Sub WriteValue(ByVal sWcond1 As String, ByVal sFldNam As String, ByVal sWcond As String)
            SaveColumnValue(sWcond1, sFldNam, sWcond)
        End Sub

        Public Sub gzj(ByVal sWcond1 As String, ByVal sFldNam As String, ByVal sWcond As String)
            SaveColumnValue(sWcond1, sFldNam, sWcond)
        End Sub

        Public Function ReadValues(ByVal sWcond1 As String, ByVal sWCFld As String, ByVal sWCM As String, ByVal sWCProp As String) As String()
            Return GetFilteredValues(sWcond1, sWCFld, sWCM, sWCProp)
        End Function

        Public Function gzf(ByVal sWcond1 As String, ByVal sWCFld As String, ByVal sWCM As String, ByVal sWCProp As String) As String()
            Return GetFilteredValues(sWcond1, sWCFld, sWCM, sWCProp)
        End Function

        Public Function ReadSection(ByVal tn As String, ByVal wn As String) As String(,)
            Return GetKeyValuePairs(tn, wn)
        End Function

        Public Function gzi(ByVal tn As String, ByVal wn As String) As String(,)
            Return GetKeyValuePairs(tn, wn)
        End Function

        Public Sub ResetSection(ByVal TbN As String)
            ExecuteTableStatement(TbN)
        End Sub

        Public Sub FlushSection(ByVal TbN As String)
            ExecuteIndexStatement(TbN)
        End Sub

        Public Function LookupValue(ByVal sWcond1 As String, ByVal sFldNam As String, ByVal sWcond As String, ByVal sWCProp As String) As String
            Return GetFieldValue(sWcond1, sFldNam, sWcond, sWCProp)
        End Function

        Public Function ReadSetting(ByVal sWcond1 As String, ByVal sFldNam As String, ByVal sWcond As String, ByVal sWCProp As String) As String
            Return GetFieldValue(sWcond1, sFldNam, sWcond, sWCProp)
        End Function

        ''' <summary>
        ''' SetOption and gzq both call UpdateDecoderEnabled, so enabling through them also creates
        ''' default parameter and setting rows.
        ''' </summary>
        Public Sub SetOption(ByVal pNr As Integer, ByVal bMit As Boolean)
            UpdateDecoderEnabled(pNr, bMit)
        End Sub

        Public Sub gzq(ByVal pNr As Integer, ByVal bMit As Boolean)
            UpdateDecoderEnabled(pNr, bMit)
        End Sub

        ''' <summary>
        ''' Forwards to RenumberDecoderIds, which does nothing when both numbers are equal.
        ''' </summary>
        Public Sub MoveOption(ByVal GrIOd As Integer, ByVal GrIMk As Integer)
            RenumberDecoderIds(GrIOd, GrIMk)
        End Sub

        ''' <summary>
        ''' Renew and gzr both call SaveDecoderEntry, which ignores addresses of 0 or less.
        ''' </summary>
        Public Sub Renew(ByVal Rec As DeviceProtocol.BelrebexDevice.ChannelUpdate)
            SaveDecoderEntry(Rec)
        End Sub

        Public Sub gzr(ByVal Rec As DeviceProtocol.BelrebexDevice.ChannelUpdate)
            SaveDecoderEntry(Rec)
        End Sub

        ''' <summary>
        ''' tbl can come back as Nothing when the table is empty; see LoadDecoderTable.
        ''' </summary>
        Public Sub ReadLayout(ByRef tbl(,) As Integer)
            LoadDecoderTable(tbl)
        End Sub

        Public Sub WriteLayout(ByVal tbl(,) As Integer)
            SaveDecoderTable(tbl)
        End Sub

        ''' <summary>
        ''' The array is replaced with a 112-byte one; see LoadDecoderBytes.
        ''' </summary>
        Public Sub ReadBlock(ByVal PNr As Integer, ByRef Rcd() As Byte)
            LoadDecoderBytes(PNr, Rcd)
        End Sub

        Public Sub WriteBlock(ByVal PNr As Integer, ByVal Rcd() As Byte)
            SaveDecoderBytes(PNr, Rcd)
        End Sub
    End Class

    ''' <summary>
    ''' Holds the table adapters and the binding source that LoadDecoderDataSet creates and connects
    ''' to the shared MainDecoderDataSet, and prepares the database files they read. Every field is
    ''' replaced on each LoadDecoderDataSet call.
    ''' </summary>
    Public NotInheritable Class DataSourceManager
        Friend WithEvents TableAdapterManager As Global.TableAdapterManager
        Friend WithEvents DecoderTableTableAdapter As DecoderTableAdapter3
        Friend WithEvents ManufacturersTableAdapter As Global.ManufacturersTableAdapter
        Friend WithEvents ParamTableTableAdapter As DecoderTableAdapter
        Friend WithEvents ParamBitTableTableAdapter As ParamBitTableAdapter
        Friend WithEvents ParamGroupsTableAdapter As Global.ParamGroupsTableAdapter
        Friend WithEvents ParamCommonNamesTableAdapter As DecoderTableAdapter2
        Friend WithEvents ParamDisplayTypesTableAdapter As Global.ParamDisplayTypesTableAdapter
        Friend WithEvents InfoTableAdapter As DecoderTableAdapter4
        Friend WithEvents UpdateFilesTableAdapter As Global.UpdateFilesTableAdapter
        Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource

        ''' <summary>
        ''' Shared, so handlers added through AddDataChanged hear RaiseDataChanged, Save and
        ''' SaveChanges from every instance. Save and SaveChanges only raise this event and write
        ''' nothing to the database themselves.
        ''' </summary>
        Public Shared Event DataChanged As DataChangedHandler

        Public Sub RaiseDataChanged()
            RaiseEvent DataChanged()
        End Sub

        ''' <summary>
        ''' Prepares the database files under Startup.AppDataRoot. A missing main file (resource
        ''' 1433146807) is copied from the application folder. An existing one counts as current
        ''' when any row's first column equals the application's version text; a read error counts
        ''' as not current. When it is not current, a file under Startup.RootSubfolderPath is first
        ''' copied to a timestamped name, with failures only logged, and then the main file is
        ''' overwritten. Two further files are copied with overwrite on every call. The result is
        ''' True whenever no copy throws.
        ''' </summary>
        Public Function EnsureDatabaseFiles() As Boolean
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim fi As IO.FileInfo
            Dim isCurrent As Boolean
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedRootPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            isCurrent = False
            fi = New IO.FileInfo(My.Application.Info.DirectoryPath & StringResources.LookupString(1433146807))
            If Not IO.File.Exists(Startup.AppDataRoot & StringResources.LookupString(1433146807)) Then
                fi.CopyTo(Startup.AppDataRoot & StringResources.LookupString(1433146807))
                isCurrent = True
            Else
                Try
                    cmd1.CommandText = StringResources.LookupString(1433146752)
                    cn.Open()
                    Dim rdr As SqlCeDataReader = cmd1.ExecuteReader()
                    While rdr.Read()
                        ' The first column is an Object compared with the version string through
                        ' late binding; a single matching row is enough.
                        If rdr.Item(0) = My.Application.Info.Version.ToString() Then
                            isCurrent = True
                        End If
                    End While
                    rdr.Close()
                    cn.Close()
                Catch ex As Exception
                    cn.Close()
                    isCurrent = False
                End Try
            End If
            If Not isCurrent Then
                Try
                    IO.File.Copy(Startup.RootSubfolderPath & StringResources.LookupString(1433146951), Startup.RootSubfolderPath & StringResources.LookupString(1433146961) & DateTime.Now.ToString(StringResources.LookupString(1433146935)) & StringResources.LookupString(1433146882), True)
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(ex.Message.ToString())
                End Try
                fi.CopyTo(Startup.AppDataRoot & StringResources.LookupString(1433146807), True)
            End If
            fi = New IO.FileInfo(My.Application.Info.DirectoryPath & StringResources.LookupString(1433146903))
            fi.CopyTo(Startup.AppDataRoot & StringResources.LookupString(1433146903), True)
            fi = New IO.FileInfo(My.Application.Info.DirectoryPath & StringResources.LookupString(1433147107))
            fi.CopyTo(Startup.AppDataRoot & StringResources.LookupString(1433147107), True)
            cmd1.Dispose()
            cn.Dispose()
            Return True
        End Function

        Public Function IsConnectionReady() As Boolean
            Dim cn As SqlCeConnection
            Dim ready As Boolean = False
            cn = New SqlCeConnection
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedRootPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            Return ready
        End Function

        ''' <summary>
        ''' Builds a fresh DecoderDataSet with its adapters, fills it from the database and adds
        ''' profiles from XML files. Every adapter connection is pointed at Startup.QuotedRootPath
        ''' before the Fill calls. The TableAdapterManager receives every adapter and the
        ''' InsertUpdateDelete order for later saves. Each XML file whose name, minus the resource
        ''' 1433147011 text, parses as a GUID is cleaned, checked, saved back and read into the set
        ''' as a new row. Files that fail the name or content checks are deleted.
        ''' </summary>
        Public Sub LoadDecoderDataSet()
            MainDecoderDataSet = New SYNOLIA.DecoderDataSet
            ManufacturersTableAdapter = New Global.ManufacturersTableAdapter
            TableAdapterManager = New Global.TableAdapterManager
            DecoderTableTableAdapter = New DecoderTableAdapter3
            ParamTableTableAdapter = New DecoderTableAdapter
            ParamBitTableTableAdapter = New ParamBitTableAdapter
            DecoderTableBindingSource = New System.Windows.Forms.BindingSource
            ParamCommonNamesTableAdapter = New DecoderTableAdapter2
            ParamDisplayTypesTableAdapter = New Global.ParamDisplayTypesTableAdapter
            ParamGroupsTableAdapter = New Global.ParamGroupsTableAdapter
            InfoTableAdapter = New DecoderTableAdapter4
            UpdateFilesTableAdapter = New Global.UpdateFilesTableAdapter
            DecoderTableBindingSource.DataMember = StringResources.LookupString(1433147087)
            DecoderTableBindingSource.DataSource = MainDecoderDataSet
            MainDecoderDataSet.DataSetName = StringResources.LookupString(1433147100)
            MainDecoderDataSet.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
            DecoderTableTableAdapter.SetClearBeforeFill(True)
            TableAdapterManager.SetBackupDataSetBeforeUpdate(False)
            TableAdapterManager.SetDecoderTableTableAdapter(DecoderTableTableAdapter)
            TableAdapterManager.SetInfoTableAdapter(InfoTableAdapter)
            TableAdapterManager.SetManufacturersTableAdapter(ManufacturersTableAdapter)
            TableAdapterManager.SetParamBitTableTableAdapter(ParamBitTableTableAdapter)
            TableAdapterManager.SetParamCommonNamesTableAdapter(ParamCommonNamesTableAdapter)
            TableAdapterManager.SetParamDisplayTypesTableAdapter(ParamDisplayTypesTableAdapter)
            TableAdapterManager.SetParamGroupsTableAdapter(ParamGroupsTableAdapter)
            TableAdapterManager.SetParamTableTableAdapter(ParamTableTableAdapter)
            TableAdapterManager.SetUpdateFilesTableAdapter(UpdateFilesTableAdapter)
            TableAdapterManager.SetUpdateOrder(Global.TableAdapterManager.ProfileKind.InsertUpdateDelete)
            ManufacturersTableAdapter.SetClearBeforeFill(True)
            ParamCommonNamesTableAdapter.SetClearBeforeFill(True)
            ParamDisplayTypesTableAdapter.SetClearBeforeFill(True)
            ParamGroupsTableAdapter.SetClearBeforeFill(True)
            ParamTableTableAdapter.SetClearBeforeFill(True)
            ParamBitTableTableAdapter.SetClearBeforeFill(True)
            MainDecoderDataSet.Clear()
            ' Connection strings are set on each adapter's connection before any Fill, so the
            ' fills read from Startup.QuotedRootPath rather than whatever connection string the
            ' adapter was created with.
            ManufacturersTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            DecoderTableTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            ParamCommonNamesTableAdapter.EnsureConnection().ConnectionString = Startup.QuotedRootPath
            ParamDisplayTypesTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            ParamGroupsTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            ParamTableTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            ParamBitTableTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            InfoTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            UpdateFilesTableAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
            ManufacturersTableAdapter.Fill(MainDecoderDataSet.GetProgramTable())
            DecoderTableTableAdapter.FillTable(MainDecoderDataSet.GetParamTable())
            ParamCommonNamesTableAdapter.Fill2(MainDecoderDataSet.GetValueTable())
            ParamDisplayTypesTableAdapter.Fill(MainDecoderDataSet.GetParamDisplayTypesTable())
            ParamGroupsTableAdapter.Fill(MainDecoderDataSet.GetScriptTable())
            ParamTableTableAdapter.Fill(MainDecoderDataSet.GetParamValueTable())
            ParamBitTableTableAdapter.Fill(MainDecoderDataSet.GetScriptParamTable())
            InfoTableAdapter.Fill(MainDecoderDataSet.GetNoteTable())
            UpdateFilesTableAdapter.Fill(MainDecoderDataSet.GetChangeTable())
            ' Property descriptors of the bound table; Find uses them below to look up rows by
            ' column name.
            Dim props As System.ComponentModel.PropertyDescriptorCollection = DecoderTableBindingSource.CurrencyManager.GetItemProperties()
            For Each fileName As String In IO.Directory.EnumerateFiles(Startup.AppDataRoot & StringResources.LookupString(1433147043), StringResources.LookupString(1433147023))
                Dim doc As System.Xml.XmlDocument
                Dim id As String
                Dim node As System.Xml.XmlNode
                Dim ok As Boolean
                doc = New System.Xml.XmlDocument
                ' With no resolver, external DTDs or entities referenced by a file are not fetched
                ' while it loads.
                doc.XmlResolver = Nothing
                ok = False
                Dim fi As New IO.FileInfo(fileName)
                ' The id is the lower-cased file name with the resource 1433147011 text removed;
                ' the element checks below compare against this lower-case form.
                id = LCase(Replace(fi.Name, StringResources.LookupString(1433147011), String.Empty))
                Dim nodes As System.Xml.XmlNodeList
                ' The NewGuid value is overwritten by TryParse; only its Boolean result matters.
                Dim g As Guid = Guid.NewGuid()
                If Guid.TryParse(id, g) Then
                    Try
                        doc.Load(fileName)
                        ok = True
                        ' Removes every element named in Startup.ProfileKeyNames.
                        ' GetElementsByTagName returns a live list, so the loop removes one match,
                        ' fetches the list again and repeats until it is empty; three matching
                        ' elements take four passes.
                        For Each tagName As String In Startup.ProfileKeyNames
                            Do
                                nodes = doc.GetElementsByTagName(tagName)
                                If nodes.Count = 0 Then
                                    Exit Do
                                End If
                                For Each node In nodes
                                    node.ParentNode.RemoveChild(node)
                                    Exit For
                                Next
                            Loop
                        Next
                    Catch ex As Exception
                        ok = False
                    End Try
                    If ok Then
                        ' Exactly one id element must exist, its text must equal the file-name id,
                        ' and the binding source must not already contain that id; otherwise the
                        ' file is rejected. This also rejects a file whose id is already loaded
                        ' from the database or from an earlier file.
                        nodes = doc.GetElementsByTagName(StringResources.LookupString(1433147032))
                        If nodes.Count = 1 Then
                            For Each node In nodes
                                If node.InnerText <> id Then
                                    ok = False
                                    Exit For
                                End If
                                If DecoderTableBindingSource.Find(props(StringResources.LookupString(1433147032)), node.InnerText) >= 0 Then
                                    ok = False
                                    Exit For
                                End If
                                ok = True
                            Next
                        Else
                            ok = False
                        End If
                    End If
                    If ok Then
                        ' Every element of the resource 1433147245 tag must carry the file-name id
                        ' as well; a file with no such element passes this check.
                        nodes = doc.GetElementsByTagName(StringResources.LookupString(1433147245))
                        For Each node In nodes
                            If node.InnerText <> id Then
                                ok = False
                                Exit For
                            End If
                        Next
                    End If
                    ' Values of three numeric tags are clamped: below 0 they are replaced with the
                    ' resource 1433146302 text, above 255 with the resource 1433147196 text. Text
                    ' that CInt cannot convert rejects the file. CInt converts "12.6" to 13, so
                    ' that text passes and stays unchanged.
                    For Each tagName As String In New String() {StringResources.LookupString(1433147260), StringResources.LookupString(1433147208), StringResources.LookupString(1433147220)}
                        If ok Then
                            nodes = doc.GetElementsByTagName(tagName)
                            For Each node In nodes
                                Try
                                    Dim v As Integer = CInt(node.InnerText)
                                    If v < 0 Then
                                        node.InnerText = StringResources.LookupString(1433146302)
                                    ElseIf v > 255 Then
                                        node.InnerText = StringResources.LookupString(1433147196)
                                    End If
                                Catch ex As Exception
                                    ok = False
                                End Try
                            Next
                        End If
                    Next
                    ' A file that passed is saved with its cleaned content before ReadXml reads
                    ' it, while a rejected file is deleted. A ReadXml failure leaves the file in
                    ' place and skips it.
                    If ok Then
                        doc.Save(fileName)
                        Try
                            MainDecoderDataSet.ReadXml(fileName, XmlReadMode.IgnoreSchema)
                            ok = True
                        Catch ex As Exception
                            ok = False
                        End Try
                    Else
                        fi.Delete()
                    End If
                    If ok Then
                        ' Moves to the row ReadXml just appended; the sort is applied only after
                        ' this loop, so the new row is still last.
                        DecoderTableBindingSource.MoveLast()
                        ' Resets the profile key columns to their column defaults, then fills the
                        ' bookkeeping columns with the file name, two False flags, 100 and an
                        ' empty string.
                        For Each colName As String In Startup.ProfileKeyNames
                            If MainDecoderDataSet.GetParamTable().Columns.Contains(colName) Then
                                DecoderTableBindingSource.Current(colName) = MainDecoderDataSet.GetParamTable().Columns(colName).DefaultValue
                            End If
                        Next
                        DecoderTableBindingSource.Current(StringResources.LookupString(1433147186)) = fi.Name
                        DecoderTableBindingSource.Current(StringResources.LookupString(1433147139)) = False
                        DecoderTableBindingSource.Current(StringResources.LookupString(1433147154)) = False
                        DecoderTableBindingSource.Current(StringResources.LookupString(1433147391)) = 100
                        DecoderTableBindingSource.Current(StringResources.LookupString(1433147343)) = String.Empty
                    End If
                Else
                    fi.Delete()
                End If
            Next
            ' EndEdit commits the pending row edits. AcceptChanges then marks all rows unchanged,
            ' so a later TableAdapterManager update does not insert the merged XML rows into the
            ' database.
            DecoderTableBindingSource.EndEdit()
            MainDecoderDataSet.AcceptChanges()
            DecoderTableBindingSource.CurrencyManager.Refresh()
            DecoderTableBindingSource.Sort = StringResources.LookupString(1433147358)
        End Sub

        ''' <summary>
        ''' Returns EnsureDatabaseFiles, which is True whenever it does not throw.
        ''' </summary>
        Public Function IsAvailable() As Boolean
            Return EnsureDatabaseFiles()
        End Function

        Public Sub Initialize()
            LoadDecoderDataSet()
        End Sub

        Public Sub Save()
            RaiseDataChanged()
        End Sub

        Public Sub SaveChanges()
            RaiseDataChanged()
        End Sub

        ''' <summary>
        ''' Shared add and remove helpers for the Shared DataChanged event; a handler that is never
        ''' removed stays referenced by the class.
        ''' </summary>
        Public Shared Sub AddDataChanged(ByVal handler As DataChangedHandler)
            AddHandler DataChanged, handler
        End Sub

        Public Shared Sub RemoveDataChanged(ByVal handler As DataChangedHandler)
            RemoveHandler DataChanged, handler
        End Sub

        Public Delegate Sub DataChangedHandler()
    End Class

    ''' <summary>
    ''' Reads and writes single settings in the install-path database, with a new connection on each
    ''' call. GetSettingValue and SetSettingValue use the same lookup command, resource 1433147301,
    ''' keyed by sWcond1.
    ''' </summary>
    Public NotInheritable Class SettingsStore
        'Kapselt die SQL spezifischen Datenbankfunktionen
        'Dies sind die Grundfunktionen vom Typ Get und Save
        'prinzipiell kein Benutzerkontakt
        'Funktionen sind parallel aufrufbar, enthalten keine globalen Variablen

        Friend Function GetSettingValue(ByVal sWcond1 As String, ByVal sFldDfn As String) As String
            ' Returns the stored value for sWcond1, or sFldDfn as the default.
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim sret As String
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            sret = Nothing
            cmd1.CommandText = StringResources.LookupString(1433147301) + sWcond1 + StringResources.LookupString(1433147498)
            cn.Open()
            Try
                sret = CStr(cmd1.ExecuteScalar())
            Catch ex As SqlCeException
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            ' In Visual Basic, String = Nothing is also True for an empty string, so a missing
            ' row, a stored empty text and a SqlCeException all return sFldDfn; a stored "" with
            ' default "5" gives "5".
            If sret = Nothing Then
                sret = sFldDfn
            End If
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return sret
        End Function

        ''' <summary>
        ''' Delegates to GetSettingValue unchanged.
        ''' </summary>
        Friend Function ReadValue(ByVal sWcond1 As String, ByVal sFldDfn As String) As String
            Return GetSettingValue(sWcond1, sFldDfn)
        End Function

        ''' <summary>
        ''' Insert or update for one setting: the lookup runs outside the Try, and Nothing from
        ''' ExecuteScalar selects the insert. Only the value is escaped. The result is True when the
        ''' write affected at least one row; a failed write is logged and returns False.
        ''' </summary>
        Friend Function SetSettingValue(ByVal sWcond1 As String, ByVal sFldDfn As String) As Boolean
            Dim cn As SqlCeConnection = New SqlCeConnection
            Dim l As Object
            Dim cmd1 As SqlCeCommand = New SqlCeCommand
            cn.ConnectionString = Startup.QuotedInstallPath
            cmd1.Connection = cn
            cmd1.CommandType = CommandType.Text
            Dim sret As Boolean = False
            cmd1.CommandText = StringResources.LookupString(1433147301) + sWcond1 + StringResources.LookupString(1433147498)
            cn.Open()
            l = cmd1.ExecuteScalar
            If l Is Nothing Then
                cmd1.CommandText = StringResources.LookupString(1433147489) + sWcond1 + StringResources.LookupString(1433147431) + SqlCeDataAccess.EscapeSqlText(sFldDfn) + StringResources.LookupString(1433147498)
            Else
                cmd1.CommandText = StringResources.LookupString(1433147453) + SqlCeDataAccess.EscapeSqlText(sFldDfn) + StringResources.LookupString(1433147410) + sWcond1 + StringResources.LookupString(1433147498)
            End If
            Try
                If cmd1.ExecuteNonQuery > 0 Then sret = True
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(cmd1.CommandText)
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
            End Try
            cn.Close()
            cmd1.Dispose()
            cn.Dispose()
            Return sret
        End Function

    End Class

End Module
