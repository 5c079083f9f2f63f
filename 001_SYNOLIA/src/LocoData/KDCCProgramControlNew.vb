' Runs single-byte, register-pair and bulk parameter transfers for this user control on
' BackgroundWorker threads and shows their progress and results. Each DoWork handler calls a
' worker function that talks to `_classicDriver` or `_coils`, depending on whether SelectedFileKey
' matches one lookup key. The worker reports progress with a message, and the ProgressChanged
' handlers push that into the progress bar and labels 22 and 23. The worker functions change the
' shared per-address arrays `_paramValues`, `_changedFlags`, `_pendingFlags` and `_cellColors`.
' The Completed handlers then read those arrays to update the numeric up-downs, tree nodes and
' binding rows, and end by calling UnlockAfterProgramming.
Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew
    Inherits System.Windows.Forms.UserControl

#Region "Declarationen"


#End Region

#Region "ControlEvents"

    ''' <summary>
    ''' Builds a new byte from the stored value at `_selectedAddress`, not from the up-down's
    ''' current text, and writes it only into NumericUpDown02; `_paramValues` is left unchanged.
    ''' Checked sets bit 6 with Or 64, and unchecked clears it with And 191, which is every bit
    ''' except 64. For example, stored 5 becomes 69 when checked, and stored 69 becomes 5 when
    ''' unchecked. Nothing happens while Panel01 is hidden.
    ''' </summary>
    Private Sub OnBit6Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetPanel01().Visible Then
            Dim value As Byte
            If GetCheckBox02().Checked Then
                value = _paramValues(_selectedAddress) Or CByte(64)
            Else
                value = _paramValues(_selectedAddress) And CByte(191)
            End If
            GetNumericUpDown02().Value = value
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the bit 6 handler, but for bit 7: Or 128 sets it and And 127 clears it. For
    ''' example, stored 200 becomes 72 when unchecked, and stored 10 becomes 138 when checked. The
    ''' result goes only to NumericUpDown02.
    ''' </summary>
    Private Sub OnBit7Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetPanel01().Visible Then
            Dim value As Byte
            If GetCheckBox01().Checked Then
                value = _paramValues(_selectedAddress) Or CByte(128)
            Else
                value = _paramValues(_selectedAddress) And CByte(127)
            End If
            GetNumericUpDown02().Value = value
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The Boolean returned by WriteCell becomes e.Result for the
    ''' attached Completed handler, so this handler must not touch any controls.
    ''' </summary>
    Private Sub OnReadDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        e.Result = WriteCell(worker)
    End Sub

    ''' <summary>
    ''' Shows the reported percentage in the progress bar and, with a looked-up suffix, in label 22.
    ''' UserState is the message string passed to ReportProgress, so the worker must pass a string
    ''' or CStr fails.
    ''' </summary>
    Private Sub OnWriteProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetProgressBar01().Value = e.ProgressPercentage
        GetLabel22().Text = e.ProgressPercentage.ToString + StringResources.LookupString(1433170933)
        GetLabel23().Text = CStr(e.UserState)
    End Sub

    ''' <summary>
    ''' On success, copies the byte just fetched into the up-down and, when `_allowEdit` is set,
    ''' into a column of the current binding row, then colours the node green. On failure the node
    ''' turns red with the stored byte, which WriteCell has already reset to 0.
    ''' UnlockAfterProgramming runs on both paths, so the control is never left locked after a
    ''' finished job.
    ''' </summary>
    Private Sub OnWriteCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Result Then
            If _allowEdit Then    'Reg-Bool in KRC-Liste
                GetBindingSource02().Current(StringResources.LookupString(1433147220)) = _paramValues(_selectedAddress)
            End If
            GetNumericUpDown02().Value = _paramValues(_selectedAddress)
            UpdateNodeDisplay(_selectedAddress, Color.Green, _paramValues(_selectedAddress))
        Else
            UpdateNodeDisplay(_selectedAddress, Color.Red, _paramValues(_selectedAddress))
        End If
        UnlockAfterProgramming()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fetches the byte at `_selectedAddress` into a local and copies it into `_paramValues` only
    ''' when the driver call returns True. Progress goes 50 then 100, and the message at 100 differs
    ''' between success and failure. On success the changed and pending flags are cleared and the
    ''' colour is green. On failure the address is marked changed, no longer pending, and red.
    ''' </summary>
    Private Function WriteCell(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim result As Boolean
        Dim message As String
        Dim value As Byte = 0
        message = StringResources.LookupString(1433181563) + SelectedFileKey + StringResources.LookupString(1433161323) + _selectedAddress.ToString + StringResources.LookupString(1433181519)
        worker.ReportProgress(50, message)
        ' Clears the stored byte before the call, so a failed fetch leaves 0 at this address
        ' rather than an old value.
        _paramValues(_selectedAddress) = 0
        ' The string comparison is the only thing that selects `_classicDriver` over `_coils`;
        ' every other key falls through to `_coils`.
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            result = _classicDriver.ReadChannel(_selectedAddress, value, 0, False, 0)
        Else
            result = _coils.TryReadValue(_selectedAddress, value, 0, False, 0)
        End If
        If result Then
            _paramValues(_selectedAddress) = value
            _changedFlags(_selectedAddress) = False
            _pendingFlags(_selectedAddress) = False
            _cellColors(_selectedAddress) = Color.Green
            message = SelectedFileKey + StringResources.LookupString(1433161323) + _selectedAddress.ToString + StringResources.LookupString(1433181509)
        Else
            message = StringResources.LookupString(1433181525)
            _changedFlags(_selectedAddress) = True
            _pendingFlags(_selectedAddress) = False
            _cellColors(_selectedAddress) = Color.Red
        End If
        worker.ReportProgress(100, message)
        Return result
    End Function

    ''' <summary>
    ''' Sends the byte already stored at `_selectedAddress` to the selected driver, using
    ''' WriteChannel or `_coils`.TryReadValueWide. It does not reassign `_paramValues` itself. The
    ''' flag and colour bookkeeping mirrors WriteCell: success clears both flags and sets green, and
    ''' failure marks the address changed and red.
    ''' </summary>
    Private Function ReadCell(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim result As Boolean
        Dim message As String
        message = StringResources.LookupString(1433175027) + SelectedFileKey + StringResources.LookupString(1433161323) + _selectedAddress.ToString + StringResources.LookupString(1433181519)
        worker.ReportProgress(50, message)
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            result = _classicDriver.WriteChannel(_selectedAddress, _paramValues(_selectedAddress), 0, False, 0)
        Else
            result = _coils.TryReadValueWide(_selectedAddress, _paramValues(_selectedAddress), 0, False, 0)
        End If
        If result Then
            _changedFlags(_selectedAddress) = False
            _pendingFlags(_selectedAddress) = False
            _cellColors(_selectedAddress) = Color.Green
            message = SelectedFileKey + StringResources.LookupString(1433161323) + _selectedAddress.ToString + StringResources.LookupString(1433181491)
        Else
            message = StringResources.LookupString(1433181470)
            _changedFlags(_selectedAddress) = True
            _pendingFlags(_selectedAddress) = False
            _cellColors(_selectedAddress) = Color.Red
        End If
        worker.ReportProgress(100, message)
        Return result
    End Function

    ''' <summary>
    ''' Worker-thread entry point. ReadCell's Boolean is passed on as e.Result.
    ''' </summary>
    Private Sub OnReadCellDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        e.Result = ReadCell(worker)
    End Sub

    ''' <summary>
    ''' Same display logic as the other string-based progress handlers; UserState must be a String.
    ''' </summary>
    Private Sub OnReadProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetProgressBar01().Value = e.ProgressPercentage
        GetLabel22().Text = e.ProgressPercentage.ToString + StringResources.LookupString(1433170933)
        GetLabel23().Text = CStr(e.UserState)
    End Sub

    ''' <summary>
    ''' On success shows the address in NumericUpDown01 and its byte in NumericUpDown02; on failure
    ''' both controls keep their previous values. The unlock and refresh always run.
    ''' </summary>
    Private Sub OnReadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Result Then
            GetNumericUpDown01().Value = CDec(_selectedAddress)
            GetNumericUpDown02().Value = _paramValues(_selectedAddress)
        End If
        UnlockAfterProgramming()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Worker-thread entry point; the Boolean from ReadPair is True only when both registers of the
    ''' pair were fetched.
    ''' </summary>
    Private Sub OnScanDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        e.Result = ReadPair(worker)
    End Sub

    Private Sub OnScanProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetProgressBar01().Value = e.ProgressPercentage
        GetLabel22().Text = e.ProgressPercentage.ToString + StringResources.LookupString(1433170933)
        GetLabel23().Text = CStr(e.UserState)
    End Sub

    ''' <summary>
    ''' Combines the two fetched registers into one number for NumericUpDown03. If the combination
    ''' is rejected, it writes 0 and puts the failure text in label 23. Keys matching neither lookup
    ''' string leave NumericUpDown03 untouched. When e.Result is False, nothing is shown, but the
    ''' unlock still runs.
    ''' </summary>
    Private Sub OnScanCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Result Then
            Dim value As Integer
            If SelectedFileKey = StringResources.LookupString(1433157120) Then
                ' Register 17 must lie in 192..231, so the result spans 0 to 39*256+255, which is
                ' 10239. For example, reg17 = 195 and reg18 = 16 gives 3*256+16 = 784.
                If (_paramValues(17) < 232 AndAlso _paramValues(17) >= 192) Then
                    value = (CInt(_paramValues(17)) - 192) * 256 + _paramValues(18)
                    If value < 0 Or value > 10239 Then
                        GetNumericUpDown03().Value = 0
                        GetLabel23().Text = StringResources.LookupString(1433181525)
                    Else
                        GetNumericUpDown03().Value = CDec(value)
                    End If
                Else
                    GetNumericUpDown03().Value = 0
                    GetLabel23().Text = StringResources.LookupString(1433181525)
                End If
            ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
                ' Each of registers 1 and 2 must be below 100, so they act as two base-100 digits
                ' with register 2 high. For example, reg1 = 34 and reg2 = 12 gives 1234, and the
                ' largest is 9999.
                If (_paramValues(1) < 100 And _paramValues(2) < 100) Then
                    value = _paramValues(2) * 100 + _paramValues(1)
                    If value < 0 Or value > 9999 Then
                        GetNumericUpDown03().Value = 0
                        GetLabel23().Text = StringResources.LookupString(1433181525)
                    Else
                        GetNumericUpDown03().Value = CDec(value)
                    End If
                Else
                    GetNumericUpDown03().Value = 0
                    GetLabel23().Text = StringResources.LookupString(1433181525)
                End If
            End If
        End If
        UnlockAfterProgramming()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fetches two consecutive registers: 17 and 18 when the key matches the `_classicDriver`
    ''' lookup string, otherwise 1 and 2 through `_coils`. The second register is tried only if the
    ''' first succeeded. Result is True only when both succeed. Progress is 33 before the first
    ''' call, 66 after it, and 100 at the end. A register's slot in `_paramValues` is overwritten
    ''' only after its own call returns True. The local is preloaded with the stored byte before
    ''' each call.
    ''' </summary>
    Private Function ReadPair(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim Result As Boolean = False
        Dim Register As Byte
        Dim value As Byte
        Dim message As String = StringResources.LookupString(1433174980)
        worker.ReportProgress(33, message)
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            Register = &H11  'Reg 17
            value = _paramValues(Register)
            If _classicDriver.ReadChannel(Register, value, 0, False, 0) Then
                _paramValues(Register) = value
                worker.ReportProgress(66, message)
                value = _paramValues(Register + 1)
                If _classicDriver.ReadChannel(Register + 1, value, 0, False, 0) Then
                    _paramValues(Register + 1) = value
                    Result = True
                    message = StringResources.LookupString(1433174952)
                Else
                    message = StringResources.LookupString(1433181525)
                End If
            Else
                message = StringResources.LookupString(1433181525)
            End If
        Else
            Register = &H1
            value = _paramValues(Register)
            If _coils.TryReadValue(Register, value, 0, False, 0) Then
                _paramValues(Register) = value
                worker.ReportProgress(66, message)
                value = _paramValues(Register + 1)
                If _coils.TryReadValue(Register + 1, value, 0, False, 0) Then
                    _paramValues(Register + 1) = value
                    Result = True
                    message = StringResources.LookupString(1433174952)
                Else
                    message = StringResources.LookupString(1433181525)
                End If
            Else
                message = StringResources.LookupString(1433181525)
            End If
        End If
        worker.ReportProgress(100, message)
        Return Result
    End Function

    ''' <summary>
    ''' Worker-thread entry point; WritePair's Boolean becomes e.Result.
    ''' </summary>
    Private Sub OnPairDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        e.Result = WritePair(worker)
    End Sub

    ''' <summary>
    ''' Identical to the other string-based progress handlers; UserState must be a String.
    ''' </summary>
    Private Sub OnPairProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetProgressBar01().Value = e.ProgressPercentage
        GetLabel22().Text = e.ProgressPercentage.ToString + StringResources.LookupString(1433170933)
        GetLabel23().Text = CStr(e.UserState)
    End Sub

    ''' <summary>
    ''' Recombines the register pair without the range precondition that OnScanCompleted applies,
    ''' and relies only on NumericUpDown03's Minimum and Maximum. If e.Result is False or the key
    ''' matches neither lookup string, value stays at its default 0. For example, reg17 = 100 and
    ''' reg18 = 0 gives (100-192)*256 = -23552, which is set to 0 if it falls below Minimum.
    ''' </summary>
    Private Sub OnLimitCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Dim value As Integer
        If e.Result Then
            If SelectedFileKey = StringResources.LookupString(1433157120) Then
                value = (CInt(_paramValues(17)) - 192) * 256 + _paramValues(18)
            ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
                value = _paramValues(2) * 100 + _paramValues(1)
            End If
        End If
        If value > GetNumericUpDown03().Maximum Or value < GetNumericUpDown03().Minimum Then value = 0
        GetNumericUpDown03().Value = CDec(value)
        UnlockAfterProgramming()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Same two-step pattern as ReadPair, over registers 17/18 or 1/2. Each stored byte is passed
    ''' to WriteChannel, or to `_coils`.TryReadValueWide, and the second register is tried only
    ''' after the first succeeds. Progress is 33, 66 and 100. The result is True only when both
    ''' calls return True, and the final message reflects which outcome occurred.
    ''' </summary>
    Private Function WritePair(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim Result As Boolean = False
        Dim Register As Byte
        Dim value As Byte
        Dim message As String = StringResources.LookupString(1433174923)
        worker.ReportProgress(33, message)
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            Register = &H11  'Reg 17
            value = _paramValues(Register)
            If _classicDriver.WriteChannel(Register, value, 0, False, 0) Then
                _paramValues(Register) = value
                worker.ReportProgress(66, message)
                value = _paramValues(Register + 1)
                If _classicDriver.WriteChannel(Register + 1, value, 0, False, 0) Then
                    _paramValues(Register + 1) = value
                    Result = True
                    message = StringResources.LookupString(1433175147)
                Else
                    message = StringResources.LookupString(1433181470)
                End If
            Else
                message = StringResources.LookupString(1433181470)
            End If
        Else
            Register = &H1
            value = _paramValues(Register)
            If _coils.TryReadValueWide(Register, value, 0, False, 0) Then
                _paramValues(Register) = value
                worker.ReportProgress(66, message)
                value = _paramValues(Register + 1)
                If _coils.TryReadValueWide(Register + 1, value, 0, False, 0) Then
                    _paramValues(Register + 1) = value
                    Result = True
                    message = StringResources.LookupString(1433175147)
                Else
                    message = StringResources.LookupString(1433181470)
                End If
            Else
                message = StringResources.LookupString(1433181470)
            End If
        End If
        worker.ReportProgress(100, message)
        Return Result
    End Function

    ''' <summary>
    ''' `_isWriting` picks ScanRange or ScanRows. Both run on the worker thread and supply the
    ''' Boolean that becomes e.Result.
    ''' </summary>
    Private Sub OnSyncDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        If _isWriting Then
            e.Result = ScanRange(worker)
        Else
            e.Result = ScanRows(worker)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other progress handlers, this one casts UserState to ParamRecord, so any worker
    ''' wired to it must report ParamRecord objects. Records with address 0 or with `_isLocked` set
    ''' are ignored. Records with `_isReadOnly` set are stored in `_paramValues`, mirrored into the
    ''' matching binding row when editing is allowed, and shown green. All other records are shown
    ''' red with -1.
    ''' </summary>
    Private Sub OnSyncProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Dim record As ParamRecord = DirectCast(e.UserState, ParamRecord)
        GetProgressBar01().Value = e.ProgressPercentage
        GetLabel22().Text = e.ProgressPercentage.ToString + StringResources.LookupString(1433170933)
        GetLabel23().Text = record.Label
        Dim index As Integer
        Dim address As Integer = record.Address
        If (address <> 0 AndAlso record._isLocked = False) Then
            If record._isReadOnly Then
                If _allowEdit Then
                    ' Looks up the binding row whose address column equals the record's address;
                    ' Find returns -1 when there is no row, and the index check skips that case.
                    index = GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), CObj(record.Address))
                    If index >= 0 Then
                        GetBindingSource02()(index)(StringResources.LookupString(1433147220)) = record.Value
                    End If
                End If
                _paramValues(record.Address) = record.Value
                UpdateNodeDisplay(record.Address, Color.Green, record.Value)
                If record.Address = _selectedAddress Then
                    ' The ValueChanged handler is detached while the value is set and then
                    ' reattached, so this programmatic update does not run OnByteValueChanged.
                    RemoveHandler GetNumericUpDown02().ValueChanged, AddressOf OnByteValueChanged
                    GetNumericUpDown02().Value = record.Value
                    AddHandler GetNumericUpDown02().ValueChanged, AddressOf OnByteValueChanged
                End If
            Else
                UpdateNodeDisplay(record.Address, Color.Red, -1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after a bulk scan. It refreshes the selected address, recomputes the
    ''' register-pair number, and then takes one of two paths. If `_hasError` is set, it shows an
    ''' error box. Otherwise it may remove rows marked in `_changedFlags` and add rows marked in
    ''' `_editedFlags`. The address loops run from 1 to 1024, so every per-address array must hold
    ''' at least 1025 entries.
    ''' </summary>
    Private Sub OnSyncCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        GetNumericUpDown02().Value = _paramValues(_selectedAddress)
        LoadAddress(_selectedAddress)
        Dim address, value As Integer
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            ' Reg 17 is not range-checked here; only the final value is checked. For example,
            ' reg17 = 192 and reg18 = 0 gives 0, while reg17 = 191 goes negative and is shown as
            ' 0.
            value = (CInt(_paramValues(17)) - 192) * 256 + _paramValues(18)
            If (value >= 0 And value <= 10239) Then
                GetNumericUpDown03().Value = CDec(value)
            Else
                GetNumericUpDown03().Value = 0
            End If
        ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
            value = _paramValues(2) * 100 + _paramValues(1)
            If (value >= 0 And value <= 9999) Then
                GetNumericUpDown03().Value = CDec(value)
            Else
                GetNumericUpDown03().Value = 0
            End If
        End If
        ' An error message box names the key together with `_errorIndex`. The progress display is
        ' then reset, and the cleanup and add passes below are skipped.
        If _hasError Then
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(StringResources.LookupString(1433181669) & SelectedFileKey & _errorIndex.ToString & StringResources.LookupString(1433182192), StringResources.LookupString(1433179562), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            GetLabel23().Text = StringResources.LookupString(1433181525)
            GetLabel22().Visible = False
            GetProgressBar01().Value = 0
        Else
            ' The removal pass runs only when `_allowEdit`, `_isCancelled` and `_confirmWrite` are
            ' all True and the user answers Yes.
            If _allowEdit And _isCancelled And _confirmWrite Then       'CleanUp unbenutzer Reg
                Dim Result As DialogResult
                Dim index As Integer
                Result = MsgBox(StringResources.LookupString(1433175113) & SelectedFileKey & StringResources.LookupString(1433175100), MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, StringResources.LookupString(1433179562))
                If (Result = DialogResult.Yes) Then
                    GetLabel23().Text = StringResources.LookupString(1433175270) & SelectedFileKey & StringResources.LookupString(1433175281)
                    ' Update and DoEvents repaint label 23 before the loop, which can run for a
                    ' long time.
                    Me.Update()
                    Application.DoEvents()
                    Dim blRefresh As Boolean = False
                    For address = 1 To 1024
                        If _changedFlags(address) Then
                            With GetBindingSource02()
                                If .Count > 0 Then
                                    index = .Find(_addressDescriptors(StringResources.LookupString(1433156492)), CObj(address))
                                    If index >= 0 Then
                                        .Position = index
                                        ' Empties BindingSource03 by removing its current row
                                        ' until Count reaches 0 before removing the parent row.
                                        ' The loop relies on each RemoveCurrent lowering Count.
                                        Do Until GetBindingSource03().Count <= 0
                                            GetBindingSource03().RemoveCurrent()
                                        Loop
                                        .RemoveCurrent()
                                    End If
                                End If
                            End With
                            ' The flag is cleared even when no binding row was found. blRefresh
                            ' makes sure the tree is rebuilt only once, after all removals.
                            _changedFlags(address) = False
                            blRefresh = True
                        End If
                    Next
                    If blRefresh Then
                        RebuildTree()
                        LoadAddress(1)
                    End If
                    GetLabel23().Text = StringResources.LookupString(1433175208) & SelectedFileKey & StringResources.LookupString(1433175176)
                    Me.Update()
                    Application.DoEvents()
                End If
            End If
            ' The add pass runs only when `_allowEdit`, `_isAllWriting` and `_hasUnlisted` are all
            ' True. Each address with `_editedFlags` set gets a new row and is coloured Fuchsia.
            ' The tree is rebuilt once before those addresses are loaded again, and LoadAddress(1)
            ' leaves address 1 selected.
            If _allowEdit And _isAllWriting And _hasUnlisted Then
                GetLabel23().Text = StringResources.LookupString(1433175185) & SelectedFileKey & StringResources.LookupString(1433175421)
                Me.Update()
                Application.DoEvents()
                For address = 1 To 1024
                    If _editedFlags(address) Then
                        AddBindingRow(address, _paramValues(address))
                        _cellColors(address) = Color.Fuchsia
                    End If
                Next
                RebuildTree()
                For address = 1 To 1024
                    If _editedFlags(address) Then
                        LoadAddress(address)
                    End If
                Next
                LoadAddress(1)
                GetLabel23().Text = StringResources.LookupString(1433175377) & SelectedFileKey & StringResources.LookupString(1433175176)
            End If
        End If
        ' Unlocking happens on every path, including after the error box.
        UnlockAfterProgramming()
        Me.Update()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Appends a row to BindingSource02 and fills it for one address. MoveLast makes the new row
    ''' Current, assuming AddNew appends at the end. The area column is copied from
    ''' BindingSource01's current row. Two name columns get SelectedFileKey followed by the address
    ''' digits, so a key plus address 12 ends in "12". Two numeric columns get 0 and &amp;HFF, and
    ''' the value column gets the given byte.
    ''' </summary>
    Private Sub AddBindingRow(ByVal address As Integer, ByVal value As Byte)
        With GetBindingSource02()
            .AddNew()
            .MoveLast()
            .Current(StringResources.LookupString(1433147245)) = GetBindingSource01().Current(StringResources.LookupString(1433147032)).ToString   'Bereich
            .Current(StringResources.LookupString(1433156492)) = address
            .Current(StringResources.LookupString(1433156510)) = SelectedFileKey 'DAC NAME
            .Current(StringResources.LookupString(1433157017)) = SelectedFileKey & address.ToString
            .Current(StringResources.LookupString(1433147260)) = 0
            .Current(StringResources.LookupString(1433147208)) = &HFF
            .Current(StringResources.LookupString(1433147220)) = value
            .Current(StringResources.LookupString(1433157225)) = StringResources.LookupString(1433157143)
            .Current(StringResources.LookupString(1433157240)) = False
            .Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433157355)
            .Current(StringResources.LookupString(1433157166)) = StringResources.LookupString(1433157372)
            .Current(StringResources.LookupString(1433157175)) = SelectedFileKey & address.ToString
        End With
    End Sub

#End Region

End Class
End Namespace
