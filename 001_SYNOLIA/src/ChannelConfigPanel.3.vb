' Loads and saves per-address level bytes for a channel, and mirrors them into a tree of nodes, a
' data-bound level table and a value box. OnSaveClicked copies _dataBytes into _config, locks the
' controls and starts the scan worker. LoadConfiguration exchanges _config on the worker thread
' and reports progress. WorkerCompleted then copies levels back, colours the nodes, persists each
' value through TrySetLevelValue and unlocks the controls. The handlers share _dataBytes,
' _bitRead, _currentAddress and _activeCount, and the remaining ones set control visibility by
' level, apply fixed presets, open a help file and move button-text updates onto the UI thread.
Partial Public NotInheritable Class ChannelConfigPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs off the UI thread, so it touches no controls; the Boolean from LoadConfiguration
    ''' travels to WorkerCompleted through e.Result.
    ''' </summary>
    Private Sub WorkerDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        e.Result = LoadConfiguration(worker)
    End Sub

    Private Sub WorkerProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
        ' LoadConfiguration reports only 50 and 100, so the bar jumps in two steps.
        CType(GetProgressBar(), AC.StdControls.Toolkit.Common.ProgressBar).Value = e.ProgressPercentage
        GetWarningLabel().Text = CStr(e.ProgressPercentage) & StringResources.LookupString(1433170933)
        ' UserState is the status text that LoadConfiguration passed with each report.
        GetInfoLabel().Text = e.UserState.ToString()
    End Sub

    Private Sub WorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        GetBaudRateBox().Value = _dataBytes(_currentAddress)
        Dim nodeColor As Color
        If e.Result = True Then
            nodeColor = Color.Green
            ' Only levels 2 to 5 are copied back, so level 1 in _dataBytes keeps whatever value it
            ' had before the exchange.
            _dataBytes(2) = _config.Level2
            _dataBytes(3) = _config.Level3
            _dataBytes(4) = _config.Level4
            _dataBytes(5) = _config.Level5
            For i As Integer = 2 To 5
                UpdateNode(i, nodeColor, _dataBytes(i))
                _bitRead(i) = True
                ' Writes each received value into the bound level table so that the stored rows
                ' match what the exchange returned.
                TrySetLevelValue(i, _dataBytes(i))
            Next
            ' Addresses 6 to 8 exist only when more than five are active; if the loaded config has
            ' no extended levels, those nodes are drawn red with value -1 and marked unread.
            If _activeCount > 5 Then
                If Not _config.HasExtendedLevels Then
                    nodeColor = Color.Red
                    For i As Integer = 6 To 8
                        UpdateNode(i, nodeColor, -1)
                        _bitRead(i) = False
                    Next
                Else
                    _dataBytes(6) = _config.Level6
                    _dataBytes(7) = _config.Level7
                    _dataBytes(8) = _config.Level8
                    For i As Integer = 6 To 8
                        UpdateNode(i, nodeColor, _dataBytes(i))
                        _bitRead(i) = True
                        TrySetLevelValue(i, _dataBytes(i))
                    Next
                End If
            End If
            GetBaudRateBox().Value = _dataBytes(_currentAddress)
        Else
            nodeColor = Color.Red
            ' On failure every active address from 1 up to _activeCount is marked red and unread,
            ' including address 1, which success never touches.
            For i As Integer = 1 To _activeCount
                UpdateNode(i, nodeColor, -1)
                _bitRead(i) = False
            Next
        End If
        UpdateStatusText()
        ' Re-enables the controls that OnSaveClicked locks before it starts the worker.
        UnlockControls()
        Me.Refresh()
    End Sub

    Private Function LoadConfiguration(worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim result As Boolean = False
        Dim readingText As String = StringResources.LookupString(1433202835)
        Dim successText As String = StringResources.LookupString(1433203069)
        Dim failureText As String = StringResources.LookupString(1433203014)
        worker.ReportProgress(50, readingText)
        ' The Boolean from Exchange is both the progress message choice and the method result that
        ' becomes e.Result.
        result = _configLoader.Exchange(_config, 0)
        If result Then
            worker.ReportProgress(100, successText)
        Else
            worker.ReportProgress(100, failureText)
        End If
        Return result
    End Function

    Private Sub OnSaveClicked(sender As Object, e As EventArgs)
        LockControls()
        ' Copies the edited bytes into _config before the worker runs, because the exchange works
        ' on _config and not on _dataBytes.
        _config.Level1 = _dataBytes(1)
        _config.Level2 = _dataBytes(2)
        _config.Level3 = _dataBytes(3)
        _config.Level4 = _dataBytes(4)
        _config.Level5 = _dataBytes(5)
        If _activeCount > 5 Then
            ' Extended levels are flagged only when more than five addresses are active; otherwise
            ' the flag and levels 6 to 8 keep their earlier values.
            _config.HasExtendedLevels = True
            _config.Level6 = _dataBytes(6)
            _config.Level7 = _dataBytes(7)
            _config.Level8 = _dataBytes(8)
        End If
        GetScanWorker().RunWorkerAsync()
    End Sub

    Private Sub OnRefreshClicked(sender As Object, e As EventArgs)
        ' Selecting the address again after the rebuild keeps the user on the same node.
        RebuildTree()
        SelectNode(_currentAddress)
    End Sub

    Private Sub OnRestoreDefaultsClicked(sender As Object, e As EventArgs)
        Dim savedAddress, i As Integer
        Dim answer As MsgBoxResult = MsgBox(StringResources.LookupString(1433182023), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringResources.LookupString(1433172829))
        Select Case answer
            Case MsgBoxResult.Yes
                ' The address is saved here and restored after LoadValues and the node redraw, so
                ' the selection is kept.
                savedAddress = _currentAddress
                LoadValues()
                ' Only nodes 2 to _activeCount are redrawn, each in its stored colour from
                ' _bitColors.
                For i = 2 To _activeCount
                    UpdateNode(i, _bitColors(i), _dataBytes(i))
                Next
                _currentAddress = savedAddress
                GetBaudRateBox().Value = _dataBytes(_currentAddress)
                UpdateStatusText()
                ' Sends the restored values straight on through the save path; OnSaveClicked
                ' ignores its sender.
                OnSaveClicked(GetBrowseButton(), New EventArgs())
        End Select
    End Sub

    Private Sub UpdateLevelVisibility(sender As Object, e As EventArgs)
        Dim index, level As Integer
        Dim visible As Boolean = False
        Try
            ' If Find cannot search the binding, the error is caught and index becomes -1, so no
            ' visibility is changed.
            index = GetChannelBindings().Find(_groupProperties(StringResources.LookupString(1433156492)), _currentAddress)
        Catch ex As NotSupportedException
            index = -1
        End Try
        If index >= 0 And GetTopPanel().Visible Then
            With GetChannelBindings()
                level = CInt(.Item(index)(StringResources.LookupString(1433147208)))
                ' The thresholds cascade: each lower test is ORed into the flag, so a higher level
                ' shows every group below it. For example, level 20 passes > 15, which shows the
                ' invert, auto-start, reconnect, checksum and CRC groups, while the enable, verify
                ' and logging groups stay hidden.
                visible = level > 127
                GetEnableCheck().Visible = visible
                GetErrorLabel().Visible = visible
                GetEnableDetailLabel().Visible = visible
                visible = visible Or level > 63
                GetVerifyCheck().Visible = visible
                GetHintLabel().Visible = visible
                GetRetryLabel().Visible = visible
                visible = visible Or level > 31
                GetLoggingCheck().Visible = visible
                GetFooterLabel().Visible = visible
                GetLoggingDetailLabel().Visible = visible
                visible = visible Or level > 15
                GetInvertCheck().Visible = visible
                GetInvertDetailLabel().Visible = visible
                GetFlowControlLabel().Visible = visible
                visible = visible Or level > 7
                GetAutoStartCheck().Visible = visible
                GetStatusLabel().Visible = visible
                GetAutoStartDetailLabel().Visible = visible
                visible = visible Or level > 3
                GetReconnectCheck().Visible = visible
                GetNoteLabel().Visible = visible
                GetParityLabel().Visible = visible
                visible = visible Or level > 1
                GetChecksumCheck().Visible = visible
                GetTargetLabel().Visible = visible
                GetDataBitsLabel().Visible = visible
                visible = visible Or level > 0
                GetCrcCheck().Visible = visible
                GetSourceLabel().Visible = visible
                GetBaudRateLabel().Visible = visible
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns False and leaves value unchanged when no row matches the address or any step throws;
    ''' a thrown error is logged twice, in full and by message.
    ''' </summary>
    Private Function TryGetLevelValue(address As Integer, ByRef value As Byte) As Boolean
        Dim position As Integer
        Dim result As Boolean = False
        Try
            With GetLevelBindings()
                position = .Find(_entryKeyDescriptors(StringResources.LookupString(1433156492)), address)
                If position >= 0 Then
                    ' CByte throws if the stored value lies outside 0 to 255, and the catch below
                    ' turns that into False.
                    value = CByte(.Item(position)(StringResources.LookupString(1433174047)))
                    result = True
                Else
                    result = False
                End If
            End With
        Catch ex As Exception
            result = False
            LogCore.FileLogWriter.WriteEntry(ex.ToString())
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString())
        End Try
        Return result
    End Function

    Private Function TrySetLevelValue(address As Integer, value As Byte) As Boolean
        Dim position As Integer
        Dim result As Boolean = False
        Try
            With GetLevelBindings()
                position = .Find(_entryKeyDescriptors(StringResources.LookupString(1433156492)), address)
                ' An existing row for the address is updated in place; otherwise a new row is
                ' appended and filled with the current parameter index, the address, the value and
                ' a fixed string.
                If position >= 0 Then
                    .Position = position
                    .Current(StringResources.LookupString(1433174047)) = value
                Else
                    .AddNew()
                    .MoveLast()
                    .Current(StringResources.LookupString(1433146161)) = _currentParamIndex
                    .Current(StringResources.LookupString(1433156492)) = address
                    .Current(StringResources.LookupString(1433174047)) = value
                    .Current(StringResources.LookupString(1433156510)) = StringResources.LookupString(1433156043)
                End If
                ' Commits the pending edit to the binding before the adapter writes the whole
                ' level table back to its store.
                .EndEdit()
            End With
            GetLevelAdapter().UpdateTable(GetLevelDataSet().GetLevelTable())
            ' True is returned only after both the commit and the table update have succeeded.
            result = True
        Catch ex As Exception
            result = False
            LogCore.FileLogWriter.WriteEntry(ex.ToString())
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString())
        End Try
        Return result
    End Function

    Private Sub OnPreset0Clicked(sender As Object, e As EventArgs)
        ' Each preset handler writes its fixed value only when the detail panel is visible and its
        ' own option button is checked. The Eighth to First buttons map to 0, 1, 2, 3, 7, 4, 5 and
        ' 6 in turn.
        If GetDetailPanel().Visible And GetEighthOptionButton().Checked Then
            Dim preset As Byte = 0
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset1Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetSeventhOptionButton().Checked Then
            Dim preset As Byte = 1
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset2Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetSixthOptionButton().Checked Then
            Dim preset As Byte = 2
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset3Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetFifthOptionButton().Checked Then
            Dim preset As Byte = 3
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset7Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetFourthOptionButton().Checked Then
            Dim preset As Byte = 7
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset4Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetThirdOptionButton().Checked Then
            Dim preset As Byte = 4
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset5Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetSecondOptionButton().Checked Then
            Dim preset As Byte = 5
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnPreset6Clicked(sender As Object, e As EventArgs)
        If GetDetailPanel().Visible And GetFirstOptionButton().Checked Then
            Dim preset As Byte = 6
            GetBaudRateBox().Value = preset
        End If
    End Sub

    Private Sub OnToggleClicked(sender As Object, e As EventArgs)
        ' Flips the stored flag; no display update happens here.
        _displayToggle.SetStoredFlag(Not _displayToggle.GetStoredFlag())
    End Sub

    Private Sub RefreshDisplaySafe()
        ' Invoke blocks until UpdateActionButtonText has run on the UI thread, so a caller on a
        ' worker thread never touches controls directly.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf UpdateActionButtonText))
        Else
            UpdateActionButtonText()
        End If
    End Sub

    Private Sub OnHelpClicked(sender As Object, e As EventArgs)
        Try
            ' Opens the path with its associated program; any failure, including a missing file,
            ' shows a message box instead.
            Process.Start(_helpFilePath)
        Catch ex As Exception
            MsgBox(StringResources.LookupString(1433174350), MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    Private Sub LoadFileName()
        Me._helpFilePath = __ncc8fefa54a8edaeb73d8dd60().Current(StringResources.LookupString(1433147343)).ToString()
        If _helpFilePath <> String.Empty Then
            ' A non-empty name is made relative to the application directory, and the button is
            ' shown only if that file exists.
            _helpFilePath = Startup.AppDirectoryPath & StringResources.LookupString(1433153555) & _helpFilePath
            GetCancelButton().Visible = System.IO.File.Exists(_helpFilePath)
        Else
            GetCancelButton().Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The argument is ignored; any call just refreshes the button text through the thread-safe
    ''' path.
    ''' </summary>
    Private Sub HandleInvalidate(ByRef value As Integer)
        RefreshDisplaySafe()
    End Sub

End Class
