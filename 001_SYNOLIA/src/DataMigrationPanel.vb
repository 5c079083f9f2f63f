''' <summary>
''' Runs database maintenance from a panel: each button first asks for a file or a Yes/No answer,
''' then calls EnableButtons and starts one operation on DBWorker. DBWorker reports back through
''' paired progress and completion events. Every progress handler passes its values to ShowProgress,
''' and each completion handler ends with DisableButtons to restore the cursor and controls. Cancel
''' handling and ShowProgress share DBProgressBarBlock, so progress reports that arrive after a
''' cancel request are dropped. Completed is raised only by the close button.
''' </summary>
Public NotInheritable Class DataMigrationPanel

    'Private Attributes
    Private WithEvents BelrebexService As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to its events; this one instance
    ''' serves every operation the panel starts.
    ''' </summary>
    Private WithEvents DBWorker As DecoderDataSetModule.DecoderBackgroundTasks = New DecoderDataSetModule.DecoderBackgroundTasks
    ''' <summary>
    ''' Set to True after a cancel request, and while it is set ShowProgress ignores every call. It
    ''' is reset when a sync starts, completes or is cancelled.
    ''' </summary>
    Private DBProgressBarBlock As Boolean = False
    'Events
    Friend Delegate Sub CompletionHandler()

    Friend Event Completed As CompletionHandler

    Private Sub ProjectGroupBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, so no settings, license or file checks run there.
        If Not Me.DesignMode Then
            Dim severlocation As String = Startup.AppState.ReadSetting("ServerLocation", "Manage_Settings", "Settings", "Server")
            ' The migrate button stays hidden if any of three tests holds: the ServerLocation
            ' setting equals that exact text, the license state is above zero, or manage.mgt is
            ' missing from the documents folder. Or does not short-circuit, so all three checks
            ' run every time.
            If severlocation = "CENTRAL SERVER*" Or Startup.AppState.GetLicenseState(False) > 0 Or IO.File.Exists(Startup.DocumentsFolderPath & "manage.mgt") = False Then
                MigrateDataButton.Visible = False
            Else
                MigrateDataButton.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Called before any DBWorker operation starts: it shows the wait cursor, locks the button
    ''' group and close button, and turns the logger off. It then stops only those session parts
    ''' whose suspended, loaded or enabled flag is set.
    ''' </summary>
    Private Sub EnableButtons()
        Me.ParentForm.Cursor = Cursors.WaitCursor
        DBButtonGroup.Enabled = False
        DBCloseButton.Enabled = False
        DeviceProtocol.Logger.SetEnabled(False)
        If BelrebexService.GetIsSuspended() Then
            DeviceProtocol.DbSync.Halt()
        End If
        If BelrebexService.GetIsLoaded() Then
            DeviceProtocol.CentralDb.Release()
        End If
        If BelrebexService.GetIsEnabled() Then
            DeviceProtocol.ActiveSession.Pause()
        End If
        ' Repaints right away so the locked controls and cursor show before the worker call that
        ' follows.
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Undoes only the cursor and control changes made by EnableButtons; the logger and the session
    ''' parts stopped there are not restarted here.
    ''' </summary>
    Private Sub DisableButtons()
        Me.ParentForm.Cursor = Cursors.Default
        DBButtonGroup.Enabled = True
        DBCloseButton.Enabled = True
        Me.Refresh()
    End Sub
    Private Sub ShowProgress(ByVal progress As Integer, ByVal message As String)
        If Me.DBProgressBarBlock = True Then
            Exit Sub
        End If
        DBStatusLabel.Text = message
        ' For example, 0 fills the bar to 100 and 42 sets it to 42. A value such as 150 or -1
        ' changes only the label text and leaves the bar as it was.
        Select Case progress
            Case 0
                DBProgressBar.Value = 100
            Case 1 To 100
                DBProgressBar.Value = progress
        End Select
        Me.Refresh()
    End Sub
    Private Sub SyncButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncButton.Click
        ' Clears any block left from an earlier cancel so that this sync's progress is shown.
        Me.DBProgressBarBlock = False
        ' Only a sync shows the cancel button; the other operations leave it hidden.
        DBCancelButton.Visible = True
        EnableButtons()
        DBWorker.StartSync()
    End Sub
    Private Sub DBWorker_SyncProgress(ByVal progress As Integer, ByVal message As String) Handles DBWorker.SyncProgress
        ShowProgress(progress, message)
    End Sub
    Private Sub DBWorker_SyncCompleted() Handles DBWorker.SyncCompleted
        Me.DBProgressBarBlock = False
        DBCancelButton.Visible = False
        Me.Refresh()
        ' The session is asked to refresh only after the panel has repainted at the end of the
        ' sync.
        BelrebexService.PostRefresh()
        DisableButtons()
    End Sub
    Private Sub DBWorker_SyncCancelled() Handles DBWorker.SyncCancelled
        Me.DBProgressBarBlock = False
        ' Pushes the bar to 100 with a closing message; the block was cleared just above, so this
        ' call is not ignored.
        ShowProgress(100, "All done!")
        DBCancelButton.Visible = False
        Me.Refresh()
        BelrebexService.PostRefresh()
        DisableButtons()
    End Sub
    Private Sub CentralSaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CentralSaveButton.Click
        If CentralSaveFileDialog.ShowDialog(Me) <> DialogResult.OK Then
            Exit Sub
        End If
        Dim CentralSaveFile As String = CentralSaveFileDialog.FileName
        ' Even after OK, an empty name starts nothing and leaves the controls unlocked.
        If CentralSaveFile <> String.Empty Then
            EnableButtons()
            DBWorker.StartCentralSave(CentralSaveFile)
        End If
    End Sub
    Private Sub DBWorker_SaveProgress(ByVal progress As Integer, ByVal message As String) Handles DBWorker.SaveProgress
        ShowProgress(progress, message)
    End Sub
    Private Sub DBWorker_SaveCompleted() Handles DBWorker.SaveCompleted
        DBCancelButton.Visible = False
        DisableButtons()
    End Sub
    Private Sub CentralLoadButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CentralLoadButton.Click
        If CentralLoadFileDialog.ShowDialog(Me) <> DialogResult.OK Then
            Exit Sub
        End If
        Dim CentralLoadFile As String = CentralLoadFileDialog.FileName
        If CentralLoadFile <> String.Empty Then
            ' Only Yes locks the controls and starts the load; No leaves everything as it was.
            Select Case MsgBox("Do you wish to create " & CentralLoadFile & " as the location of the App Database?", MsgBoxStyle.YesNo, "Select Central Manage Database")
                Case MsgBoxResult.Yes
                    EnableButtons()
                    DBWorker.StartCentralLoad(CentralLoadFile)
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If
    End Sub
    Private Sub DBWorker_LoadProgress(ByVal progress As Integer, ByVal message As String) Handles DBWorker.LoadProgress
        ShowProgress(progress, message)
    End Sub
    Private Sub DBWorker_LoadCompleted() Handles DBWorker.LoadCompleted
        DisableButtons()
    End Sub
    Private Sub CentralDeleteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CentralDeleteButton.Click
        ' Only Yes starts the delete, and the confirmation is asked before any controls are
        ' locked.
        Select Case MsgBox("Are you sure you want to close your DB connection?", MsgBoxStyle.YesNo, "Close Connection")
            Case MsgBoxResult.Yes
                EnableButtons()
                DBWorker.StartCentralDelete()
            Case MsgBoxResult.No
                Exit Sub
        End Select
    End Sub
    Private Sub DBWorker_DeleteProgress(ByVal progress As Integer, ByVal message As String) Handles DBWorker.DeleteProgress
        ShowProgress(progress, message)
    End Sub
    Private Sub DBWorker_DeleteCompleted() Handles DBWorker.DeleteCompleted
        DisableButtons()
    End Sub
    Private Sub DBSaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBSaveButton.Click
        If DBSaveFileDialog.ShowDialog(Me) <> DialogResult.OK Then
            Exit Sub
        End If
        Dim DBSaveFile As String = DBSaveFileDialog.FileName
        If DBSaveFile <> String.Empty Then
            EnableButtons()
            DBWorker.StartDbSave(DBSaveFile)
        End If
    End Sub
    Private Sub DBWorker_AuxProgress(ByVal progress As Integer, ByVal message As String) Handles DBWorker.AuxProgress
        ShowProgress(progress, message)
    End Sub
    Private Sub DBWorker_DbSaveCompleted() Handles DBWorker.DbSaveCompleted
        DisableButtons()
    End Sub
    Private Sub DBDeleteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBDeleteButton.Click
        Select Case MsgBox("Are you sure you want to delete your Current DB?", MsgBoxStyle.YesNo, "Delete Database Requested.")
            Case MsgBoxResult.Yes
                EnableButtons()
                DBWorker.StartDbDelete()
            Case MsgBoxResult.No
                Exit Sub
        End Select
    End Sub
    Private Sub DBWorker_DbDeleteProgress(ByVal progress As Integer, ByVal message As String) Handles DBWorker.DbDeleteProgress
        ShowProgress(progress, message)
    End Sub
    Private Sub DBWorker_DbDeleteCompleted() Handles DBWorker.DbDeleteCompleted
        Me.Refresh()
        BelrebexService.PostRefresh()
        DisableButtons()
    End Sub
    Private Sub DBCloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBCloseButton.Click
        ' Closing only raises Completed; whatever happens to the panel afterwards is up to the
        ' subscribers.
        RaiseEvent Completed()
    End Sub
    Private Sub DBCancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBCancelButton.Click
        ' Order matters here: the message is shown first, and then the block is set, so later
        ' SyncProgress reports cannot overwrite it until SyncCancelled or SyncCompleted clears the
        ' block.
        ShowProgress(100, "Backing up database in progress ...")
        DBProgressBarBlock = True
        DBWorker.CancelSync()
    End Sub
    Private Sub MigrateDataButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MigrateDataButton.Click
        ' Migrate is called directly rather than through DBWorker, so none of the locking,
        ' progress or unlocking steps apply. The button is then hidden so it cannot be pressed
        ' again while this panel is open.
        Startup.AppState.Migrate()
        BelrebexService.Refresh()
        MigrateDataButton.Visible = False
        MsgBox("You are not allowed to cancel a Central DB process", MsgBoxStyle.Information, "Cannot Cancel Central DB Process")
    End Sub

End Class
