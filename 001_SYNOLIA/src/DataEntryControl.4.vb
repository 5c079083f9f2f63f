' Implements the programming and read-back workflow of DataEntryControl. Click handlers build a
' request and start background workers. The DoWork handlers here call SyncParameters,
' ProgramDecoderStep, PollDevice or RunWork, and the matching progress and completed handlers
' update the status label, progress indicator and percent label on the UI thread. SyncParameters
' writes the current entry's settings and up to three channel slots into binding sources, then
' leaves the entry's address in _pendingId for ApplyPendingCode. PollDevice reads values into
' _cellBuffer and _cvLoaded, and OnPollProgress counts failed reads into _errorCount for
' OnPollCompleted.
Imports System.ComponentModel
Imports DeviceProtocol

Partial Public NotInheritable Class DataEntryControl
    Inherits UserControl

    ''' <summary>
    ''' Reader used by PollDevice for the DCC_CV capability; it must be assigned before such a poll
    ''' runs, or the ReadChannel call throws NullReferenceException.
    ''' </summary>
    Private _cvReader As BlockCipher

    ''' <summary>
    ''' Returns the Logger call's result; when that call fails nothing is written to the binding
    ''' sources and False goes back to the worker. The offset maps the fixed 25/50/75 steps into the
    ''' range offset..100, so the same steps can sit after an earlier phase.
    ''' </summary>
    Private Function SyncParameters(ByRef worker As BackgroundWorker, ByVal offset As Integer) As Boolean

        ' With offset 0 this reports 25; with offset 50 it reports 25*50\100+50 = 12+50 = 62,
        ' because integer division truncates.
        worker.ReportProgress((25 * (100 - offset)) \ 100 + offset, StringResources.LookupString(1433169341))

        Dim position As Integer
        Dim success As Boolean = Logger.__n5e1f4e34653e875d656c68cc(_currentBelrebexEntry.Address, _currentBelrebexEntry.Status, _currentBelrebexEntry.Value, _currentBelrebexEntry.Message, True)
        If success Then
            worker.ReportProgress((50 * (100 - offset)) \ 100 + offset, StringResources.LookupString(1433169304))
            Startup.AppState.gzr(_currentBelrebexEntry)
            Startup.AppState.gzq(_currentBelrebexEntry.Address, True)

            ' The settings row is written only when a decoder row is selected, since two of its
            ' columns are copied from that row.
            If GetDecoderBindingSource().Current IsNot Nothing Then
                With GetBelrebexBindingSource()
                    ' Looks up an existing row for this address so repeated syncs update the row
                    ' instead of adding duplicates; a miss appends a new row and moves onto it.
                    position = .Find(_bitKeys(StringResources.LookupString(1433146161)), _currentBelrebexEntry.Address)
                    If position >= 0 Then
                        .Position = position
                    Else
                        .AddNew()
                        .MoveLast()
                    End If
                    .Current(StringResources.LookupString(1433146161)) = _currentBelrebexEntry.Address
                    .Current(StringResources.LookupString(1433167307)) = GetDecoderBindingSource().Current(StringResources.LookupString(1433147032))
                    .Current(StringResources.LookupString(1433143339)) = GetDecoderBindingSource().Current(StringResources.LookupString(1433143339))
                    ' Stores the enum as a value of ProgCap's underlying integer type rather than
                    ' as the enum itself, so the column receives a plain number.
                    .Current(StringResources.LookupString(1433143350)) = Convert.ChangeType(_selectedCap, [Enum].GetUnderlyingType(GetType(ProgCap)))
                    .Current(StringResources.LookupString(1433143303)) = _baseValue
                    .Current(StringResources.LookupString(1433143316)) = _extraValue

                    ' Commits the pending edit on the current row before the table is handed on in
                    ' the next call.
                    .EndEdit()
                End With

                GetArSource().__n46f2cf38e9919ec42bbf672f(GetBelrebexData().msn)
            End If

            With GetMeBindingSource()
                ' Restricts the view to this address's rows, so the Find calls below only match
                ' rows of the current entry.
                .Filter = String.Format(StringResources.LookupString(1433167321), _currentBelrebexEntry.Address)
                ' Handles the three channel slots 0 to 2, keyed by a formatted slot name. If the
                ' key is above zero, an existing row is updated or a new one is appended. If the
                ' key is zero and a row exists, that row is removed. If the key is zero and no row
                ' exists, nothing changes.
                For i As Integer = 0 To 2
                    position = .Find(_bitDescriptors(StringResources.LookupString(1433167274)), String.Format(StringResources.LookupString(1433167291), i))
                    ' And evaluates both sides; both are plain reads here, so skipping the second
                    ' would make no difference.
                    If (position >= 0) And (_itemKeys(i) > 0) Then
                        .Position = position
                        .Current(StringResources.LookupString(1433146161)) = _currentBelrebexEntry.Address
                        .Current(StringResources.LookupString(1433167274)) = String.Format(StringResources.LookupString(1433167291), i)
                        .Current(StringResources.LookupString(1433156378)) = String.Format(StringResources.LookupString(1433169487), _itemKeys(i), _itemValues(i))
                    ElseIf _itemKeys(i) > 0 Then
                        .AddNew()
                        .MoveLast()
                        .Current(StringResources.LookupString(1433146161)) = _currentBelrebexEntry.Address
                        .Current(StringResources.LookupString(1433167274)) = String.Format(StringResources.LookupString(1433167291), i)
                        .Current(StringResources.LookupString(1433156378)) = String.Format(StringResources.LookupString(1433169487), _itemKeys(i), _itemValues(i))
                    ElseIf position >= 0 Then
                        .RemoveAt(position)
                    End If
                    .EndEdit()
                Next

                ' Same upsert pattern for a fixed-name row whose value comes from the current page
                ' row.
                position = .Find(_bitDescriptors(StringResources.LookupString(1433167274)), StringResources.LookupString(1433169473))
                If position >= 0 Then
                    .Position = position
                Else
                    .AddNew()
                    .MoveLast()
                End If
                .Current(StringResources.LookupString(1433146161)) = _currentBelrebexEntry.Address
                .Current(StringResources.LookupString(1433167274)) = StringResources.LookupString(1433169473)
                .Current(StringResources.LookupString(1433156378)) = GetPageBindingSource().Current(StringResources.LookupString(1433155292))
                .EndEdit()

                ' The last fixed row takes its value from the decoder row, so it is written only
                ' when one is selected.
                If GetDecoderBindingSource().Current IsNot Nothing Then
                position = .Find(_bitDescriptors(StringResources.LookupString(1433167274)), StringResources.LookupString(1433169489))
                If position >= 0 Then
                    .Position = position
                Else
                    .AddNew()
                    .MoveLast()
                End If
                .Current(StringResources.LookupString(1433146161)) = _currentBelrebexEntry.Address
                .Current(StringResources.LookupString(1433167274)) = StringResources.LookupString(1433169489)
                .Current(StringResources.LookupString(1433156378)) = GetDecoderBindingSource().Current(StringResources.LookupString(1433155292))
                .EndEdit()
                End If

            End With
            GetOptionsAdapter().__nd4a9b18a60aca9e5bfc7ff10(GetBelrebexData().msm)

            worker.ReportProgress((75 * (100 - offset)) \ 100 + offset, StringResources.LookupString(1433169471))
            ' Remembered for ApplyPendingCode, which consumes it once and resets it to zero.
            _pendingId = _currentBelrebexEntry.Address
            GetDevice().Refresh()
        End If
        Return success
    End Function

    Private Sub OnLoadEmpty(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RunSyncWorker(sender As Object, e As DoWorkEventArgs)
        Dim w As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        ' Offset 0 gives SyncParameters the whole progress range; its Boolean becomes e.Result for
        ' the completed handler.
        e.Result = SyncParameters(w, 0)
    End Sub

    Private Sub OnSyncCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ExitBusyState()

        GetProgressIndicator().Value = 100
        ' e.Result is an Object, so this compares late-bound against the Boolean the DoWork
        ' handler stored.
        If e.Result = False Then
            GetStatusLabel().Text = StringResources.LookupString(1433187065)
        Else
            GetStatusLabel().Text = StringResources.LookupString(1433169439)
        End If

    End Sub

    Private Sub RunVerifyWorker(sender As Object, e As DoWorkEventArgs)
        Dim w As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        ' Passes offset 1 to ProgramDecoderStep, whose Boolean result OnVerifyCompleted reads
        ' back.
        e.Result = ProgramDecoderStep(w, 1)
    End Sub

    Private Sub OnVerifyCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ExitBusyState()

        GetProgressIndicator().Value = 100
        If e.Result = False Then
            GetStatusLabel().Text = StringResources.LookupString(1433181470)
        Else
            GetStatusLabel().Text = StringResources.LookupString(1433187011)
        End If

    End Sub

    Private Sub OnStartClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An empty first input stops the start with a warning before any request is built.
        If GetInputTextOne().Text = String.Empty Then
            MsgBox(StringResources.LookupString(1433168918), MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
            Exit Sub
        End If
        BuildProgrammingRequest()
        ' A group number above zero for the entry's address blocks the start; only otherwise does
        ' the control go busy and launch the export worker.
        If GetDevice().GetGroup(_currentBelrebexEntry.Address) > 0 Then
            MsgBox(StringResources.LookupString(1433169090), MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
        Else
            EnterBusyState()
            GetExportWorker().RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Unlike OnStartClick, this performs neither the empty-input check nor the group check before
    ''' building the request and starting the import worker.
    ''' </summary>
    Private Sub OnRestartClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim answer As MsgBoxResult = MsgBoxResult.Yes

        BuildProgrammingRequest()
        EnterBusyState()
        GetImportWorker().RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Exposes the _isBusy flag to code outside the control.
    ''' </summary>
    Public Function IsRunning() As Boolean
        Return _isBusy
    End Function

    Private Sub OnSyncProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' Shows the worker's message text and raw percentage; the percent label stays visible once
        ' any progress has arrived.
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressIndicator().Value = e.ProgressPercentage
        GetPercentLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetPercentLabel().Visible = True
    End Sub

    ''' <summary>
    ''' Same display logic as OnSyncProgress, for the verify worker.
    ''' </summary>
    Private Sub OnVerifyProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressIndicator().Value = e.ProgressPercentage
        GetPercentLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetPercentLabel().Visible = True
    End Sub

    ''' <summary>
    ''' Same display logic as OnSyncProgress.
    ''' </summary>
    Private Sub OnPatchProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressIndicator().Value = e.ProgressPercentage
        GetPercentLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetPercentLabel().Visible = True
    End Sub
    ''' <summary>
    ''' Same display logic as OnSyncProgress.
    ''' </summary>
    Private Sub OnRetryProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressIndicator().Value = e.ProgressPercentage
        GetPercentLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetPercentLabel().Visible = True
    End Sub

    Private Sub ApplyPendingCode()
        ' Zero means no pending address; resetting it afterwards ensures one sync triggers the
        ' call at most once.
        If _pendingId > 0 Then
            GetDataSource().aja(_pendingId)
            _pendingId = 0
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt first. Defaults are then applied only after data has loaded, and only
    ''' when the decoder family's matching flag column is set in the current row. Families not
    ''' listed, such as 1, 4 or 8, apply nothing.
    ''' </summary>
    Private Sub OnModeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshChecklist()
        If _dataLoaded Then
            With GetDecoderBindingSource()
                Select Case _decoderFamily
                    Case 2, 5
                        If CBool(.Current(StringResources.LookupString(1433156043))) Then
                            ApplyDecoderDefaults()
                        End If
                    Case 3, 6
                        If CBool(.Current(StringResources.LookupString(1433156143))) Then
                            ApplyDecoderDefaults()
                        End If
                    Case 7, 17
                        If CBool(.Current(StringResources.LookupString(1433156033))) Then
                            ApplyDecoderDefaults()
                        End If
                    Case 9, 10, 12, 13, 15, 16
                        If CBool(.Current(StringResources.LookupString(1433156055))) Then
                            ApplyDecoderDefaults()
                        End If
                End Select
            End With
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the secondary combo from four Boolean columns of the current decoder row; the third
    ''' flag contributes two entries. It then selects an entry by matching a column value against
    ''' the flag column names. The fourth flag has no selection case. If no row is current or a read
    ''' throws, the exception is swallowed and the list keeps the items added so far.
    ''' </summary>
    Private Sub RefreshChecklist()

        GetSecondaryComboBox().Items.Clear()
        Try
            With GetDecoderBindingSource()
                If .Current(StringResources.LookupString(1433156043)) = True Then
                    GetSecondaryComboBox().Items.Add(StringResources.LookupString(1433173920))
                End If
                If .Current(StringResources.LookupString(1433156033)) = True Then
                    GetSecondaryComboBox().Items.Add(StringResources.LookupString(1433173902))
                End If
                If .Current(StringResources.LookupString(1433156055)) = True Then
                    GetSecondaryComboBox().Items.Add(StringResources.LookupString(1433165922))
                    GetSecondaryComboBox().Items.Add(StringResources.LookupString(1433173916))
                End If
                If .Current(StringResources.LookupString(1433156143)) = True Then
                    GetSecondaryComboBox().Items.Add(StringResources.LookupString(1433165896))
                End If

                Select Case .Current(StringResources.LookupString(1433156013))
                    Case StringResources.LookupString(1433156043)
                        GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173920)
                    Case StringResources.LookupString(1433156033)
                        GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173902)
                    Case StringResources.LookupString(1433156055)
                        GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433165922)
                End Select
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OnFilterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshChecklist()
    End Sub

    Private Sub OnSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshChecklist()
    End Sub

    Private Sub OnModeRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshChecklist()
    End Sub

    Private Sub OnItemRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshChecklist()
    End Sub
    ''' <summary>
    ''' The channel combo's selected index chooses the slot in _cvChanged and _itemKeys. Enabling
    ''' the channel shows the region controls and stores the selected function id as that slot's
    ''' key. Disabling it sets the key to 0, which makes SyncParameters remove the slot's row.
    ''' </summary>
    Private Sub OnChannelToggled(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim enabled As Boolean = GetRegionCheckBox().Checked
        Dim foundIndex As Integer
        Dim functionId As Integer = CType(GetRegionSelect().SelectedValue, Integer)
        Dim channel As Integer = GetChannelComboBox().SelectedIndex
        _cvChanged(channel) = enabled
        GetRegionSelect().Visible = enabled
        GetFieldLabelTwo().Visible = enabled
        GetFieldLabelThree().Visible = enabled
        GetRegionHint().Visible = enabled

        If enabled Then
            ' CByte throws OverflowException for ids outside 0 to 255; this line sits outside the
            ' Try, so that exception is not caught here.
            _itemKeys(channel) = CByte(functionId)
            Try
                With GetFunctionBindingSource()
                    foundIndex = .Find(_bitTableProperties(StringResources.LookupString(1433156550)), functionId)
                    ' Relabels the slot as prefix + 1-based channel number + separator + function
                    ' name. Channel index 0 with a found function yields the prefix followed by
                    ' "1", the separator and the name.
                    If foundIndex >= 0 Then GetChannelComboBox().Items(channel) = StringResources.LookupString(1433167474) & CStr(channel + 1) & StringResources.LookupString(1433161004) & CStr(.Item(foundIndex)(StringResources.LookupString(1433155292)))
                End With
            Catch ex As Exception

            End Try
        Else
            _itemKeys(channel) = 0
            GetChannelComboBox().Items(channel) = StringResources.LookupString(1433167474) & CStr(channel + 1)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the slot key and label in step when a different function is chosen while the channel
    ''' is enabled; it does nothing when the channel is disabled.
    ''' </summary>
    Private Sub OnChannelValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetRegionCheckBox().Checked Then
            Dim functionId As Integer = CType(GetRegionSelect().SelectedValue, Integer)
            Dim channel As Integer
            channel = GetChannelComboBox().SelectedIndex
            _itemKeys(channel) = CByte(functionId)
            Dim foundIndex As Integer
            Try
                With GetFunctionBindingSource()
                    foundIndex = .Find(_bitTableProperties(StringResources.LookupString(1433156550)), functionId)
                    If foundIndex >= 0 Then GetChannelComboBox().Items(channel) = StringResources.LookupString(1433167474) & CStr(channel + 1) & StringResources.LookupString(1433161004) & CStr(.Item(foundIndex)(StringResources.LookupString(1433155292)))
                End With
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub OnSpinChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The value is copied to the count control only while it fits that control's Maximum; a
        ' larger value disables both buttons instead of raising an out-of-range error.
        If GetValueNumeric().Value <= GetCountNumeric().Maximum Then
            GetCountNumeric().Value = GetValueNumeric().Value
            GetClickButtonFive().Enabled = True
            GetClickButtonTwo().Enabled = True
        Else
            GetClickButtonFive().Enabled = False
            GetClickButtonTwo().Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Goes busy, runs each preparation call whose device flag is set, then subscribes two
    ''' listeners to PacketEncoder. FinishSession removes the same two, so every InitializeSession
    ''' should be matched by one FinishSession.
    ''' </summary>
    Private Sub InitializeSession()
        EnterBusyState()
        If GetDevice().GetIsSuspended() Then
            DbSync.ekd()
        End If
        If GetDevice().GetIsLoaded() Then
            CentralDb.fcb()
        End If
        If GetDevice().GetIsEnabled() Then
            ActiveSession.eem()
        End If
        If GetDevice().GetIsVisible() Then
            InputHooks.eff()
        End If
        MyClass.Refresh()
        PacketEncoder.AddProgressListener(AddressOf UpdateProgressBar)
        PacketEncoder.AddStatusListener(AddressOf BeginWork)
    End Sub

    Private Sub FinishSession(ByVal keepStatus As Boolean)
        PacketEncoder.RemoveProgressListener(AddressOf UpdateProgressBar)
        PacketEncoder.RemoveStatusListener(AddressOf BeginWork)
        ExitBusyState()
        ' With keepStatus True the caller's own status text is left in place; otherwise a fixed
        ' text replaces it.
        If keepStatus = False Then GetStatusLabel().Text = StringResources.LookupString(1433187007)
    End Sub

    Private Sub RunPollWorker(sender As Object, e As DoWorkEventArgs)
        Dim w As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        ' Reset before polling, because OnPollProgress accumulates failures across the whole run.
        _errorCount = 0
        e.Result = PollDevice(w)
    End Sub

    Private Sub OnPollProgress(sender As Object, e As ProgressChangedEventArgs)
        Dim report As ProgressReport = DirectCast(e.UserState, ProgressReport)
        ' Divides the reported percentage by 3, so PollDevice's final 100 shows as 33 and a 95
        ' shows as 31.
        Dim i As Integer = e.ProgressPercentage \ 3
        GetProgressIndicator().Value = i
        GetPercentLabel().Text = i & StringResources.LookupString(1433170933)
        GetStatusLabel().Text = StringResources.LookupString(1433187188)
        ' Only the second report of each read carries a result, so only reports with IsStarting
        ' False and Succeeded False count as errors.
        If (Not report.Succeeded) And (Not report.IsStarting) Then _errorCount += 1
    End Sub

    Private Sub OnPollCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        ' When the poll returns True with failed reads, the user chooses whether to continue. Yes,
        ' or no failures at all, leads to the same PacketEncoder call without finishing the
        ' session here. No, or a False result, sets a status text and finishes the session while
        ' keeping that text.
        If e.Result = True Then
            If _errorCount > 0 Then
                Dim result As MsgBoxResult = MsgBox(StringResources.LookupString(1433187110) & _errorCount & StringResources.LookupString(1433187094), MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, StringResources.LookupString(1433172829))

                If result = MsgBoxResult.Yes Then
                    PacketEncoder.__nd8135d4d7916801dfde8c1c2(True)
                Else
                    GetStatusLabel().Text = StringResources.LookupString(1433187204)
                    FinishSession(True)
                End If
            Else
                PacketEncoder.__nd8135d4d7916801dfde8c1c2(True)
            End If
        Else
            GetStatusLabel().Text = StringResources.LookupString(1433187446)
            FinishSession(True)
        End If
    End Sub

    ''' <summary>
    ''' For the two per-item capabilities it always returns True; individual read failures reach the
    ''' UI only through the progress reports. For the two SX1 capabilities it returns the catalog
    ''' call's result, and any other capability returns True without reporting.
    ''' </summary>
    Private Function PollDevice(ByVal worker As BackgroundWorker) As Boolean
        Dim res_success As Boolean = False
        Dim res_val As Integer
        Select Case _capability
            Case ProgCap.SX2_PARAM, ProgCap.DCC_CV
                If _capability = ProgCap.SX2_PARAM Then
                    _filterName = StringResources.LookupString(1433159302)
                ElseIf _capability = ProgCap.DCC_CV Then
                    _filterName = StringResources.LookupString(1433157120)
                End If
                ' Reallocates the buffer for item numbers 0 to 896, clearing values from any
                ' earlier poll.
                ReDim _cellBuffer(0 To 896)

                With GetCleanBindingSource()

                    .Filter = String.Format(StringResources.LookupString(1433187364), _filterName)
                    ' Counted once after filtering and used as the divisor; with zero rows the
                    ' loop does not run, so no division by zero occurs.
                    Dim cnt As Integer = .Count

                    .MoveFirst()

                    For i As Integer = 1 To .Count

                        ' Rows whose item number exceeds 896 are skipped without a read or a
                        ' report, but the cursor still advances.
                        Dim item As Integer = .Current(StringResources.LookupString(1433156492))

                        If item <= 896 Then
                            Dim progress As New ProgressReport

                            progress.Message = String.Empty
                            progress.ItemIndex = item
                            progress.IsStarting = True
                            ' Each read is reported twice: before it at (i*95)\cnt and after it at
                            ' (i*100)\cnt. With cnt 4 and i 1 that is 23, then 25.
                            worker.ReportProgress((i * 95) \ cnt, DirectCast(progress, Object))

                            Select Case _capability
                                Case ProgCap.DCC_CV
                                    res_success = _cvReader.ReadChannel(item, res_val, 0, False, 0)
                                Case ProgCap.SX2_PARAM
                                    res_success = _session.TryReadValue(item, res_val, 0, False, 0)
                            End Select


                            progress = New ProgressReport

                            progress.Message = String.Empty
                            progress.ItemIndex = item
                            progress.IsStarting = False
                            progress.Succeeded = res_success
                            If res_success Then
                                progress.Flags = res_val
                                ' A value is stored only on success; _cvLoaded records the
                                ' outcome, so failed items keep 0 in the fresh buffer.
                                _cellBuffer(item) = res_val
                            End If
                            _cvLoaded(item) = res_success

                            worker.ReportProgress((i * 100) \ cnt, DirectCast(progress, Object))
                        End If
                        .MoveNext()
                    Next

                End With
                Dim progress_2 As New ProgressReport
                progress_2.Message = String.Empty
                progress_2.ItemIndex = 0
                progress_2.IsStarting = False
                progress_2.Succeeded = True

                ' A closing report at 100 marked as succeeded, so it never counts as an error in
                ' OnPollProgress.
                worker.ReportProgress(100, DirectCast(progress_2, Object))

            Case ProgCap.SX1_STANDARD, ProgCap.SX1_ENHANCED
                Dim progress As New ProgressReport
                progress.ItemIndex = 0
                progress.IsStarting = True
                worker.ReportProgress(50, DirectCast(progress, Object))
                res_success = _catalog.ecz(_currentEntry, 0)

                progress = New ProgressReport
                progress.Message = String.Empty
                progress.ItemIndex = 0
                progress.IsStarting = False
                progress.Succeeded = res_success

                worker.ReportProgress(100, DirectCast(progress, Object))

                Return res_success

        End Select
        Return True

    End Function
    ''' <summary>
    ''' Follows the same pattern as RunPollWorker but delegates to RunWork and does not reset
    ''' _errorCount.
    ''' </summary>
    Private Sub OnPollDoWork(sender As Object, e As DoWorkEventArgs)
        Dim w As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        e.Result = RunWork(w)
    End Sub

End Class
