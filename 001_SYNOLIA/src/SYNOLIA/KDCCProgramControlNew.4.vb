' Reads parameter values through one of two drivers on a background worker, records each address's
' outcome in shared per-address state, and wires the buttons that start reads, writes, resets and
' range scans. ScanRows walks the rows of the second binding source, while ScanRange walks a
' numeric address span. Both pick a driver by comparing SelectedFileKey with one resource string
' and report a ParamRecord before and after each read. Both fill the _changedFlags, _pendingFlags
' and _cellColors arrays indexed by address. Click handlers call LockForProgramming before
' starting a worker, and OnWorkerCompleted reloads the selected address, shows any first-address
' error and unlocks. Two addresses hold one combined value that OnValueChanged splits and the
' selection and completion handlers recombine.
Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads every row of the second binding source in order, taking each row's address from one
    ''' column, and returns True only if the loop ends without cancellation or a failure on the
    ''' first row. Each row gives two progress reports, one at i*95\max while locked and one at
    ''' i*100\max with the result; for max=4 and i=2 that is 47 then 50. A failed read on a later
    ''' row only marks that address red and sets _confirmWrite, and the scan goes on.
    ''' </summary>
    Private Function ScanRows(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim msg                 As String
        Dim msg2                As String
        Dim msg3                As String
        Dim blnReadSuccessful   As Boolean = False
        Dim intValue            As Integer = Nothing
        Dim z                   As ParamRecord
        Dim i                   As Int32
        Dim reg                 As Integer

        msg = StringResources.LookupString(1433181563) & SelectedFileKey & StringResources.LookupString(1433181727)
        msg2 = SelectedFileKey & StringResources.LookupString(1433181714)
        msg3 = StringResources.LookupString(1433181951) & SelectedFileKey & StringResources.LookupString(1433181897)
        ' Cleared at the start of each scan and raised by any address marked red, so afterwards it
        ' tells whether any address failed.
        _confirmWrite = False
        ' Computed once before the loop, so every row uses the same driver for reads and rewrites.
        Dim isClassic As Boolean = (SelectedFileKey = StringResources.LookupString(1433157120))
        Dim d As BindingSource = GetBindingSource02()
        ' With a count of zero the loop is skipped and only the completion report is sent.
        Dim max As Integer = d.Count
        ' MoveFirst puts Current on the row for i=1, so the index and the cursor advance together
        ' through MoveNext.
        d.MoveFirst()
        For i = 1 To max
            If worker.CancellationPending = False Then
                ' The address column is converted with CInt and used directly as an index into the
                ' per-address arrays, so it must lie within their bounds.
                reg = CInt(d.Current(StringResources.LookupString(1433156492)))
                ' This first record is locked and carries the reading text, so the UI can show the
                ' address in progress before the blocking read.
                z = New ParamRecord
                z.Label = String.Format(msg, CStr(reg))
                z.Address = reg
                z._isLocked = True
                worker.ReportProgress(i * 95 \ max, z)
                If isClassic Then
                    blnReadSuccessful = _classicDriver.ReadChannel(reg, intValue, 0, False, 0)
                Else
                    blnReadSuccessful = _coils.TryReadValue(reg, intValue, 0, False, 0)
                End If
                ' A fresh record carries the outcome; _isReadOnly holds the read result so the
                ' receiver can tell failed reads apart.
                z = New ParamRecord
                z.Address = reg
                z._isLocked = False
                z._isReadOnly = blnReadSuccessful 'Saved for error handling
                If blnReadSuccessful = True Then
                    z.Label = String.Format(msg2, CStr(reg))
                    If _isDecoderReset = True Then
                        ' Zero is kept as read when the row's flag column is true; otherwise a
                        ' zero or negative value goes to the rewrite branch. With Or, both
                        ' operands are evaluated, so the flag column is read even for positive
                        ' values.
                        If (intValue > 0) Or CBool(d.Current(StringResources.LookupString(1433157240))) Then   'This option ignores register values of zero
                            ' CByte throws OverflowException for values outside 0 to 255, so
                            ' stored values must be in byte range.
                            z.Value = CByte(intValue)
                            _changedFlags(reg) = False
                            _pendingFlags(reg) = False
                            _cellColors(reg) = Color.Green
                        Else 'Reg value is zero
                            ' The zero is probed by writing 1; success is judged from intValue
                            ' after the call, not from a return value.
                            intValue = 1
                            If isClassic Then
                                _classicDriver.WriteChannel(reg, intValue, 0, False, 0)
                            Else
                                _coils.TryReadValueWide(reg, intValue, 0, False, 0)
                            End If
                            ' A nonzero intValue is treated as a successful write, so the address
                            ' is set back to zero and shown green; otherwise it is marked red and
                            ' sets _confirmWrite like a failed read.
                            If intValue <> 0 Then
                                intValue = 0
                                If isClassic Then
                                    _classicDriver.WriteChannel(reg, intValue, 0, False, 0)
                                Else
                                    _coils.TryReadValueWide(reg, intValue, 0, False, 0)
                                End If
                                z.Value = CByte(intValue)
                                _changedFlags(reg) = False
                                _pendingFlags(reg) = False
                                _cellColors(reg) = Color.Green
                            Else 'Write zero failed
                                z._isReadOnly = False 'this is saved for error handing
                                z.Label = String.Format(msg3, CStr(reg))
                                _changedFlags(reg) = True
                                _pendingFlags(reg) = False
                                _cellColors(reg) = Color.Red
                                _confirmWrite = True
                            End If 'if write of zero was successful
                        End If
                    Else 'Zero values are not rewritten
                        z.Value = CByte(intValue)
                        _changedFlags(reg) = False
                        _pendingFlags(reg) = False
                        _cellColors(reg) = Color.Green
                    End If
                Else 'Read failed
                    z.Label = String.Format(msg3, CStr(reg))
                    _changedFlags(reg) = True
                    _pendingFlags(reg) = False
                    _cellColors(reg) = Color.Red
                    _confirmWrite = True
                    ' Only a failure on the first row aborts: it stores the address in _errorIndex
                    ' and sets _hasError for OnWorkerCompleted, and this return skips the second
                    ' progress report for that row.
                    If i = 1 Then
                        _errorIndex = reg
                        _hasError = True
                        Return False
                    End If
                End If
                worker.ReportProgress(i * 100 \ max, z)
                ' Runs on every path that does not return, keeping Current in step with i even
                ' after a later failed read.
                d.MoveNext()
            Else
                ' On cancellation a record with address 0 and the cancel text is reported and
                ' False is returned; state already set for earlier rows stays as it is.
                z = New ParamRecord
                z.Address = 0
                z._isLocked = False
                z._isReadOnly = False
                z.Label = StringResources.LookupString(1433181880)
                worker.ReportProgress(i * 95 \ max, z)
                Return False
            End If
        Next

        ' The final report is 100 with _isReadOnly True, matching the convention that True means
        ' success.
        z = New ParamRecord
        z.Address = 0
        z._isLocked = False
        z._isReadOnly = True
        z.Label = StringResources.LookupString(1433181853) & SelectedFileKey & StringResources.LookupString(1433181841)
        worker.ReportProgress(100, z)
        Return True
    End Function
    ''' <summary>
    ''' Walks every address from _minParamAddress to _maxParamAddress inclusive instead of list
    ''' rows, with the same two-report progress scheme and intProgress counting from 1. For min 5
    ''' and max 14, max is 10 and address 7 reports 28 then 30. The two branches differ only in the
    ''' driver used. When _isAllWriting is set, readable addresses missing from the list are flagged
    ''' in _editedFlags and raise _hasUnlisted.
    ''' </summary>
    Private Function ScanRange(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim msg                 As String
        Dim msg2                As String
        Dim msg3                As String
        Dim blnReadSuccessful   As Boolean = False

        Dim i As Integer
        Dim max As Integer
        Dim iFindInList As Integer

        Dim intValue            As Integer = Nothing
        Dim z                   As ParamRecord
        Dim intProgress As Integer = 0

        msg = StringResources.LookupString(1433181563) & SelectedFileKey & StringResources.LookupString(1433181727)
        msg2 = SelectedFileKey & StringResources.LookupString(1433181714)
        msg3 = StringResources.LookupString(1433181951) & SelectedFileKey & StringResources.LookupString(1433181897)

        ' Inclusive count. If the maximum is below the minimum, the For loops below do not run and
        ' only the completion report is sent.
        max = (_maxParamAddress - _minParamAddress) + 1
        intProgress = 1
        _confirmWrite = False
        ' Cleared each scan and raised only for a readable address absent from the list, so
        ' callers can check it afterwards.
        _hasUnlisted = False

        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            For i = _minParamAddress To _maxParamAddress
                If worker.CancellationPending = False Then
                    z = New ParamRecord
                    z.Label = String.Format(msg, CStr(i))
                    z.Address = i
                    z._isLocked = True
                    worker.ReportProgress(intProgress * 95 \ max, z)
                    blnReadSuccessful = _classicDriver.ReadChannel(i, intValue, 0, False, 0)
                    z = New ParamRecord
                    z.Address = i
                    z._isLocked = False
                    z._isReadOnly = blnReadSuccessful 'Saved for error handling
                    If blnReadSuccessful = True Then
                        z.Label = String.Format(msg2, CStr(i))
                        ' Zero is special only when _isDecoderReset is set; with it off, a zero
                        ' takes the later branch and is stored as read.
                        If (intValue = 0) And _isDecoderReset Then
                            ' Find matches the list row whose address column equals i; a result
                            ' below zero means the address is not listed, and then the rewrite
                            ' probe always runs.
                            iFindInList = GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), i)
                            If iFindInList >= 0 AndAlso CBool(GetBindingSource02().Item(iFindInList)(StringResources.LookupString(1433157240))) Then
                                z.Value = CByte(intValue)
                                _changedFlags(i) = False
                                _pendingFlags(i) = False
                                _cellColors(i) = Color.Green
                            Else 'Reg value is zero
                                intValue = 1
                                _classicDriver.WriteChannel(i, intValue, 0, False, 0)
                                If intValue <> 0 Then
                                    intValue = 0
                                    _classicDriver.WriteChannel(i, intValue, 0, False, 0)
                                    z.Value = CByte(intValue)
                                    _changedFlags(i) = False
                                    _pendingFlags(i) = False
                                    _cellColors(i) = Color.Green
                                    ' Only addresses absent from the list are flagged, and only
                                    ' when _isAllWriting is set, so listed addresses never raise
                                    ' _hasUnlisted.
                                    If (_isAllWriting = True) And (GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), i) < 0) Then
                                        _editedFlags(i) = True
                                        _hasUnlisted = True
                                    End If
                                Else 'Write zero failed
                                    z._isReadOnly = False 'this is saved for error handing
                                    z.Label = String.Format(msg3, CStr(i))
                                    _changedFlags(i) = True
                                    _pendingFlags(i) = False
                                    _cellColors(i) = Color.Red
                                    _confirmWrite = True
                                End If 'if write of zero was successful
                            End If
                        Else 'value read was nonzero
                            ' Also reached for a zero read when _isDecoderReset is off.
                            z.Value = CByte(intValue)
                            _changedFlags(i) = False
                            _pendingFlags(i) = False
                            _cellColors(i) = Color.Green

                            If (_isAllWriting = True) And (GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), i) < 0) Then
                                _editedFlags(i) = True
                                _hasUnlisted = True
                            End If
                        End If
                    Else
                        z.Label = String.Format(msg3, CStr(i))
                        _changedFlags(i) = True
                        _pendingFlags(i) = False
                        _cellColors(i) = Color.Red
                        _confirmWrite = True
                        ' intProgress of 1 is the first address of the range, so only a failure
                        ' there aborts the scan; later failures are recorded and the loop
                        ' continues.
                        If intProgress = 1 Then
                            _errorIndex = i
                            _hasError = True
                            Return False
                        End If
                    End If
                    worker.ReportProgress(intProgress * 100 \ max, z)
                Else
                    z = New ParamRecord
                    z.Address = 0
                    z._isLocked = False
                    z._isReadOnly = False
                    z.Label = StringResources.LookupString(1433181880)
                    worker.ReportProgress(intProgress * 95 \ max, z)
                    Return False
                End If
                intProgress += 1
            Next
        Else
            ' Same steps as the branch above, using _coils for the read and for the zero probe.
            For i = _minParamAddress To _maxParamAddress
                If worker.CancellationPending = False Then
                    z = New ParamRecord
                    z.Label = String.Format(msg, CStr(i))
                    z.Address = i
                    z._isLocked = True
                    worker.ReportProgress(intProgress * 95 \ max, z)
                    blnReadSuccessful = _coils.TryReadValue(i, intValue, 0, False, 0)
                    z = New ParamRecord
                    z.Address = i
                    z._isLocked = False
                    z._isReadOnly = blnReadSuccessful 'Saved for error handling
                    If blnReadSuccessful = True Then
                        z.Label = String.Format(msg2, CStr(i))
                        If (intValue = 0) And _isDecoderReset Then
                            iFindInList = GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), i)
                            If iFindInList >= 0 AndAlso CBool(GetBindingSource02().Item(iFindInList)(StringResources.LookupString(1433157240))) Then
                                z.Value = CByte(intValue)
                                _changedFlags(i) = False
                                _pendingFlags(i) = False
                                _cellColors(i) = Color.Green
                            Else 'Reg value is zero
                                intValue = 1
                                _coils.TryReadValueWide(i, intValue, 0, False, 0)
                                If intValue <> 0 Then
                                    intValue = 0
                                    _coils.TryReadValueWide(i, intValue, 0, False, 0)
                                    z.Value = CByte(intValue)
                                    _changedFlags(i) = False
                                    _pendingFlags(i) = False
                                    _cellColors(i) = Color.Green
                                    If (_isAllWriting = True) And GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), i) < 0 Then
                                        _editedFlags(i) = True
                                        _hasUnlisted = True
                                    End If
                                Else 'Write zero failed
                                    z._isReadOnly = False 'this is saved for error handing
                                    z.Label = String.Format(msg3, CStr(i))
                                    _changedFlags(i) = True
                                    _pendingFlags(i) = False
                                    _cellColors(i) = Color.Red
                                    _confirmWrite = True
                                End If 'if write of zero was successful
                            End If
                        Else 'value read was nonzero
                            z.Value = CByte(intValue)
                            _changedFlags(i) = False
                            _pendingFlags(i) = False
                            _cellColors(i) = Color.Green
                            If (_isAllWriting = True) And GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), i) < 0 Then
                                _editedFlags(i) = True
                                _hasUnlisted = True
                            End If
                        End If
                    Else
                        z.Label = String.Format(msg3, CStr(i))
                        _changedFlags(i) = True
                        _pendingFlags(i) = False
                        _cellColors(i) = Color.Red
                        _confirmWrite = True
                        If intProgress = 1 Then
                            _errorIndex = i
                            _hasError = True
                            Return False
                        End If
                    End If
                    worker.ReportProgress(intProgress * 100 \ max, z)
                Else
                    z = New ParamRecord
                    z.Address = 0
                    z._isLocked = False
                    z._isReadOnly = False
                    z.Label = StringResources.LookupString(1433181880)
                    worker.ReportProgress(intProgress * 95 \ max, z)
                    Return False
                End If
                intProgress += 1
            Next
        End If

        z = New ParamRecord
        z.Address = 0
        z._isLocked = False
        z._isReadOnly = True
        ' The completion text embeds the scanned bounds.
        z.Label = SelectedFileKey & StringResources.LookupString(1433182048) & _minParamAddress & StringResources.LookupString(1433182067) & _maxParamAddress & StringResources.LookupString(1433181509)
        worker.ReportProgress(100, z)
        Return True
    End Function
    ''' <summary>
    ''' Starts one of two background workers depending on the checked radio button; if neither is
    ''' checked, nothing is locked or started. LockForProgramming runs first, so controls are
    ''' disabled before the worker can report. RunWorkerAsync throws InvalidOperationException if
    ''' that worker is already busy.
    ''' </summary>
    Private Sub OnReadClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetRadioButton02().Checked Then
            LockForProgramming()
            GetBackgroundWorker02().RunWorkerAsync()
        ElseIf GetRadioButton01().Checked Then
            LockForProgramming()
            GetBackgroundWorker04().RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' The two addresses holding the combined value (17 and 18 for one source key, 1 and 2
    ''' otherwise) always go to the long write worker, whatever radio button is checked; other
    ''' addresses use the short worker only when its radio button is checked.
    ''' </summary>
    Private Sub OnWriteClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim blnGroupTwo As Boolean
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            blnGroupTwo = (_selectedAddress = 17 Or _selectedAddress = 18)
        Else
            blnGroupTwo = (_selectedAddress = 1 Or _selectedAddress = 2)
        End If
        If GetRadioButton01().Checked Or blnGroupTwo = True Then
            LockForProgramming()
            GetLongWriteWorker().RunWorkerAsync()
        ElseIf GetRadioButton02().Checked Then
            LockForProgramming()
            GetShortWriteWorker().RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' After a Yes answer, reinitializes data, then copies each list row's value from one column
    ''' into _paramValues at that row's address and refreshes its node with the current color. The
    ''' selection is then restored, the value box set, and OnSendClicked invoked as if the send
    ''' button had been clicked. Any other answer changes nothing.
    ''' </summary>
    Private Sub OnResetClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim msg1 As String
        Dim a As Int32 'This will hold previous selectedindex to reset after batch write
        Dim i As Int32
        Dim reg As Integer

        msg1 = StringResources.LookupString(1433182023)
        Select Case MsgBox(msg1, (vbYesNo + vbQuestion), StringResources.LookupString(1433172829))
            Case MsgBoxResult.Yes
                a = _selectedAddress
                InitializeData()
                With GetBindingSource02()
                    For i = 1 To .Count
                        reg = .Item(i - 1)(StringResources.LookupString(1433156492))
                        ' CByte requires the column value to be within 0 to 255.
                        _paramValues(reg) = CByte(.Item(i - 1)(StringResources.LookupString(1433147220)))
                        UpdateNodeDisplay(reg, _cellColors(reg), _paramValues(reg))
                    Next
                End With
                _selectedAddress = a
                GetValueUpDown().Value = _paramValues(_selectedAddress)
                OnSendClicked(GetSendButton(), New EventArgs)
        End Select
    End Sub
    ''' <summary>
    ''' Splits the combined up-down value into two byte cells. For the first key, 1000 gives cell 17
    ''' = 1000\256+192 = 195 and cell 18 = 1000 Mod 256 = 232. For the second key, 1234 gives cell 2
    ''' = 12 and cell 1 = 34. CByte throws for combined values of 16384 or more in the first case
    ''' and 25600 or more in the second. Any other key leaves the cells untouched.
    ''' </summary>
    Private Sub OnValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim intDataValue As Integer = Convert.ToInt32(GetNumericUpDown03().Value)
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            _paramValues(17) = CByte((intDataValue \ 256) + 192) '1100 0000 bits 6-7 always 1
            _paramValues(18) = CByte((intDataValue Mod 256))
            If _selectedAddress = 17 Or _selectedAddress = 18 Then
                GetValueUpDown().Value = _paramValues(_selectedAddress)
            End If
        ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
            _paramValues(2) = CByte((intDataValue \ 100))
            _paramValues(1) = CByte((intDataValue Mod 100))
            If _selectedAddress = 1 Or _selectedAddress = 2 Then
                GetValueUpDown().Value = _paramValues(_selectedAddress)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds data and tree for the new source, reloads the previously selected address, and
    ''' recombines the pair into the combined up-down as the inverse of OnValueChanged: 195 and 232
    ''' give (195-192)*256+232 = 1000. The progress display is reset afterwards.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim a As Int32 'This will hold previous selectedindex to reset after batch replace
        a = _selectedAddress

        InitializeData()
        RebuildTree()
        LoadAddress(a)

        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            GetNumericUpDown03().Value = ((_paramValues(17) - 192) * 256) + (_paramValues(18))
        ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
            GetNumericUpDown03().Value = (_paramValues(2) * 100) + (_paramValues(1))
        End If
        GetProgressBar01().Value = 0
        GetLabel22().Visible = False
        GetLabel23().Text = StringResources.LookupString(1433145488)
    End Sub
    ''' <summary>
    ''' On OK, copies the dialog's bounds and options into the fields the range scan reads, clears
    ''' the edited and changed flags, resets _hasError and starts the first background worker. The
    ''' dialog is disposed whether or not OK was chosen.
    ''' </summary>
    Private Sub OnRangeClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As DialogResult
        Dim rangeReadDlg As CVRangeReaderDialog = New CVRangeReaderDialog()
        rangeReadDlg.SetSourceName(SelectedFileKey)
        rangeReadDlg.SetExtraOptionsVisible(_allowEdit)
        result = rangeReadDlg.ShowDialog()
        If result = DialogResult.OK Then
            ' New Boolean(1024) creates 1025 elements, indices 0 to 1024, so scanned addresses
            ' must stay within that range; _pendingFlags is not reallocated here.
            _editedFlags = New Boolean(1024) {}
            _changedFlags = New Boolean(1024) {}
            _isAllWriting = False
            _minParamAddress = rangeReadDlg.GetMinValue()
            _maxParamAddress = rangeReadDlg.GetMaxValue()
            _isWriting = rangeReadDlg.IsReadRangeChecked()
            _isCancelled = rangeReadDlg.IsRemoveUnknownChecked()
            _isAllWriting = rangeReadDlg.IsAddNewChecked()
            _isDecoderReset = rangeReadDlg.IsIntensiveAvailable()
            LockForProgramming() 'disable buttons before starting bkgrd worker
            ' Cleared before the run, so OnWorkerCompleted reports only a failure from this scan.
            _hasError = False
            GetBackgroundWorker01().RunWorkerAsync()
        End If
        rangeReadDlg.Dispose()
    End Sub
    ''' <summary>
    ''' CancelAsync only sets CancellationPending; work stops when the running loop next checks it,
    ''' as the scan loops do before each address.
    ''' </summary>
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetBackgroundWorker01().IsBusy Then
            GetBackgroundWorker01().CancelAsync()
        End If
    End Sub
    ''' <summary>
    ''' The return value of SendParametersWork becomes e.Result for the completion handler.
    ''' </summary>
    Private Sub OnDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        e.Result = SendParametersWork(worker)
    End Sub
    ''' <summary>
    ''' BackgroundWorker raises this on the UI thread when started from it, so controls are set
    ''' directly; every percentage the scans report stays within 0 to 100.
    ''' </summary>
    Private Sub OnProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetProgressBar01().Value = e.ProgressPercentage
        GetLabel22().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetLabel23().Text = CStr(e.UserState)
    End Sub
    ''' <summary>
    ''' Reloads the selected address, refreshes its value and the combined up-down, and, if
    ''' _hasError is set, shows a warning naming _errorIndex and resets the progress display.
    ''' UnlockAfterProgramming runs whether or not an error was recorded.
    ''' </summary>
    Private Sub OnWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        LoadAddress(_selectedAddress)
        GetValueUpDown().Value = _paramValues(_selectedAddress)
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            GetNumericUpDown03().Value = ((_paramValues(17) - 192) * 256) + (_paramValues(18))
        ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
            GetNumericUpDown03().Value = (_paramValues(2) * 100) + (_paramValues(1))
        End If
        If _hasError = True Then
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(StringResources.LookupString(1433181957) & SelectedFileKey & _errorIndex & StringResources.LookupString(1433182192),
                                                                    StringResources.LookupString(1433179562),
                                                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GetLabel23().Text = StringResources.LookupString(1433181470)
            GetLabel22().Visible = False
            GetProgressBar01().Value = 0
        End If
        UnlockAfterProgramming()
        Me.Refresh()
    End Sub
End Class
End Namespace
