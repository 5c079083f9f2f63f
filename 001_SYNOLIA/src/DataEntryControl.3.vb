' Lets the user pick a decoder type with a secondary and a primary combo box, an extended checkbox
' and a region combo box, turns that choice into a numeric family code with a value, address and
' message, and writes it to a device on a background worker. The family code links the two
' directions: ApplyDecoderDefaults turns a code that ReadDecoderInfo read back into combo
' selections and a value limit, and BuildProgrammingRequest turns the current selections into a
' code in _currentBelrebexEntry. RebuildOptionLists refills the primary and region lists for the
' secondary choice, using flags in the current decoder record. A program click builds the request,
' refuses an address whose group is above zero, and starts the save worker, whose DoWork handler
' runs ProgramDecoderStep and SyncParameters and whose completion handler leaves the busy state.
' The two mapping methods must stay in step, so a code added to one needs a matching case in the
' other.
Partial Public NotInheritable Class DataEntryControl
    Inherits System.Windows.Forms.UserControl

#Region "Private Methods"

    ''' <summary>
    ''' Works as the inverse of BuildProgrammingRequest: for the family code in _decoderFamily it
    ''' selects the secondary, primary and region entries that BuildProgrammingRequest would turn
    ''' back into the same code, then sets the value limit. Codes with no case here, such as 0, 1, 4
    ''' or 8, leave the combo boxes unchanged, but the value and extended flag after the Select are
    ''' still applied.
    ''' </summary>
    Private Sub ApplyDecoderDefaults()
        ' Codes come in pairs: 2 and 5, and 3 and 6, have identical bodies because the extended
        ' checkbox that tells them apart is set after the Select; 7 and 17 differ in the primary
        ' entry; 9, 12 and 15 (limit 127) and 10, 13 and 16 (limit 10239) differ only in the
        ' primary entry.
        Select Case _decoderFamily
            Case 2
                ' The secondary entry is set before the primary and region ones, because
                ' RebuildOptionLists clears and refills both of those lists if it runs on this
                ' change.
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173920)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)
                ' The region choice follows the capability read from the device: SX2_PARAM selects
                ' the entry that BuildProgrammingRequest maps back to SX2_PARAM, and any other
                ' capability selects the one it maps to SX1_STANDARD.
                If _capability = DeviceProtocol.ProgCap.SX2_PARAM Then
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433168786)
                Else
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433156043)
                End If
                ' 111 and 127 are the only limits below 9999, the cut-off RebuildOptionLists uses
                ' to enable the count box.
                Me.GetValueNumeric().Maximum = 111
            Case 3
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433165896)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)
                Me.GetValueNumeric().Maximum = 9999
            Case 5
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173920)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)
                If _capability = DeviceProtocol.ProgCap.SX2_PARAM Then
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433168786)
                Else
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433156043)
                End If
                Me.GetValueNumeric().Maximum = 111
            Case 6
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433165896)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)
                Me.GetValueNumeric().Maximum = 9999
            Case 7
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173902)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168997)
                ' Unlike codes 2 and 5, a capability other than SX2_PARAM or DCC_CV leaves the
                ' region selection as it was.
                If _capability = DeviceProtocol.ProgCap.SX2_PARAM Then
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433169019)
                ElseIf _capability = DeviceProtocol.ProgCap.DCC_CV Then
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433168974)
                End If
                Me.GetValueNumeric().Maximum = 9999
            Case 9
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433165922)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168961)
                Me.GetValueNumeric().Maximum = 127
            Case 10
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173916)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168961)
                Me.GetValueNumeric().Maximum = 10239
            Case 12
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433165922)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168984)
                Me.GetValueNumeric().Maximum = 127
            Case 13
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173916)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168984)
                Me.GetValueNumeric().Maximum = 10239
            Case 15
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433165922)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168943)
                Me.GetValueNumeric().Maximum = 127
            Case 16
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173916)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168943)
                Me.GetValueNumeric().Maximum = 10239
            Case 17
                Me.GetSecondaryComboBox().SelectedItem = StringResources.LookupString(1433173902)
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)
                Me.GetValueNumeric().Maximum = 9999
        End Select
        ' Value is assigned after Maximum. A NumericUpDown throws ArgumentOutOfRangeException when
        ' Value lies outside Minimum to Maximum, so _cvValue must fit the limit chosen above, for
        ' example at most 111 for code 2.
        Me.GetValueNumeric().Value = _cvValue
        Me.GetExtendedCheckBox().Checked = _extendedAddressing
    End Sub

    ''' <summary>
    ''' Reads the decoder's settings into the control's fields, then its name text into _lastReport,
    ''' reporting progress through the given worker. Returns True only when the settings read
    ''' succeeds and both _cvValue and _decoderFamily are above zero; a family code of zero would
    ''' match no case in ApplyDecoderDefaults.
    ''' </summary>
    Private Function ReadDecoderInfo(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        ' ReportProgress needs WorkerReportsProgress set on the worker, otherwise it throws
        ' InvalidOperationException.
        worker.ReportProgress(33, StringResources.LookupString(1433168933))

        Dim result As Boolean = DeviceProtocol.Logger.ReadDecoderSettings(_cvValue, _decoderFamily, _capability, _extendedAddressing, _cvHighByte, _baseValue, _extraValue, _cvLowByte, _itemKeys, _itemValues, _
                                                          _defaultCap, _deviceSession, False, False)

        ' Example: a read that returns True with _cvValue 3 but _decoderFamily 0 still gives
        ' False, and the name text is then not read.
        If result And _cvValue > 0 And _decoderFamily > 0 Then
            worker.ReportProgress(66, StringResources.LookupString(1433168908))

            ' Uses SX2_PARAM with the same 120 and 139 that ProgramDecoderStep writes the message
            ' with. Its outcome does not change the result returned.
            DeviceProtocol.Logger.ReadNameText(DeviceProtocol.ProgCap.SX2_PARAM, 120, 139, _lastReport)
        Else
            result = False
        End If
        Return result
    End Function

    ''' <summary>
    ''' Flips the command unit's active state; the button caption is changed only by
    ''' UpdateStatusText.
    ''' </summary>
    Private Sub OnToggleExtendedClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.GetCommandUnit().SetActive(Not Me.GetCommandUnit().IsActive())
    End Sub

    Private Sub RefreshStatusText()
        ' UpdateStatusText touches controls, so a call from another thread is marshalled to the UI
        ' thread with Invoke, which waits until the update has run.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf UpdateStatusText))
        Else
            UpdateStatusText()
        End If
    End Sub

    Private Sub UpdateStatusText()
        ' Skipped in the designer, so the command unit is queried only at run time.
        If Not Me.DesignMode Then
            If Me.GetCommandUnit().IsActive() Then
                Me.GetClickButtonOne().Text = StringResources.LookupString(1433171775)
            Else
                Me.GetClickButtonOne().Text = StringResources.LookupString(1433171035)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list index is used directly in the parallel arrays _cvChanged, _itemKeys and
    ''' _itemValues, so each must have at least as many entries as the list has items.
    ''' </summary>
    Private Sub OnItemSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Me.GetItemListBox().SelectedIndex

        ' SelectedIndex is -1 when nothing is selected, and then nothing changes.
        If index >= 0 Then
            If _cvChanged(index) Then
                ' Find searches for the row whose property, named by the looked-up string, equals
                ' the item's key. It returns -1 when no row matches, and the binding position then
                ' stays where it was.
                Dim position As Integer = Me.GetItemBindingSource().Find(StringResources.LookupString(1433156550), _itemKeys(index))

                If position >= 0 Then
                    Me.GetItemBindingSource().Position = position
                End If
                ' A changed item checks the box and shows its stored value. An unchanged item only
                ' clears the checkbox and leaves the old text in the text box.
                Me.GetRegionCheckBox().Checked = True
                Me.GetItemValueTextBox().Text = _itemValues(index)
            Else
                Me.GetRegionCheckBox().Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refills the primary and region lists for the current secondary choice and sets the value
    ''' limit, the extended checkbox's visibility, and whether the count and region boxes can be
    ''' used. Region options depend on flags in the current row of the decoder binding source.
    ''' </summary>
    Private Sub RebuildOptionLists(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.GetPrimaryComboBox().Items.Clear()
        Me.GetRegionComboBox().Items.Clear()

        Dim source As BindingSource = Me.GetDecoderBindingSource()

        ' The cases match the same looked-up strings that BuildProgrammingRequest compares against
        ' the secondary box's text.
        Select Case Me.GetSecondaryComboBox().SelectedItem.ToString
            Case StringResources.LookupString(1433173920)
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168795))
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)

                Me.GetExtendedCheckBox().Visible = True
                Me.GetValueNumeric().Maximum = 111

                ' The first region entry is offered when either of two flags is set; each of the
                ' next two entries depends on a single flag.
                If CBool(source.Current(StringResources.LookupString(1433156019))) Or CBool(source.Current(StringResources.LookupString(1433155970))) Then
                    Me.GetRegionComboBox().Items.Add(StringResources.LookupString(1433156043))
                End If

                If source.Current(StringResources.LookupString(1433155985)) Then
                    Me.GetRegionComboBox().Items.Add(StringResources.LookupString(1433168786))
                End If

                If source.Current(StringResources.LookupString(1433156193)) Then
                    Me.GetRegionComboBox().Items.Add(StringResources.LookupString(1433168974))
                End If
                Me.GetRegionComboBox().SelectedIndex = 0

                ' The entry mapped to SX2_PARAM is preferred, then the DCC_CV one, and otherwise
                ' index 0 stays selected. Example: with all flags set the list holds the
                ' SX1_STANDARD, SX2_PARAM and DCC_CV entries, and the SX2_PARAM entry ends up
                ' selected; with only the DCC_CV flag set, the DCC_CV entry is selected.
                If source.Current(StringResources.LookupString(1433155985)) Then
                    Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433168786)
                Else
                    If source.Current(StringResources.LookupString(1433156193)) Then
                        Me.GetRegionComboBox().SelectedItem = StringResources.LookupString(1433168974)
                    End If
                End If
            Case StringResources.LookupString(1433165896)
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168795))
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168795)

                Me.GetExtendedCheckBox().Visible = True
                Me.GetValueNumeric().Maximum = 9999
            ' The primary entry selected by default becomes code 7 in BuildProgrammingRequest, and
            ' the region entries added here map to SX2_PARAM and DCC_CV there.
            Case StringResources.LookupString(1433173902)
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168997))
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168795))
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168997)

                Me.GetExtendedCheckBox().Visible = False
                Me.GetValueNumeric().Maximum = 9999

                If source.Current(StringResources.LookupString(1433156191)) Then
                    Me.GetRegionComboBox().Items.Add(StringResources.LookupString(1433169019))
                End If

                If source.Current(StringResources.LookupString(1433156208)) Then
                    Me.GetRegionComboBox().Items.Add(StringResources.LookupString(1433168974))
                End If
                Me.GetRegionComboBox().SelectedIndex = 0
            ' The middle primary entry is selected by default, which BuildProgrammingRequest turns
            ' into code 12 here and into 13 in the next case.
            Case StringResources.LookupString(1433165922)
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168961))
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168984))
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168943))
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168984)

                Me.GetExtendedCheckBox().Visible = False
                Me.GetValueNumeric().Maximum = 127
            Case StringResources.LookupString(1433173916)
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168961))
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168984))
                Me.GetPrimaryComboBox().Items.Add(StringResources.LookupString(1433168943))
                Me.GetPrimaryComboBox().SelectedItem = StringResources.LookupString(1433168984)

                Me.GetExtendedCheckBox().Visible = False
                Me.GetValueNumeric().Maximum = 10239
        End Select

        ' The count box is enabled only for the limits 111 and 127; for 9999 and 10239 it is
        ' disabled.
        If Me.GetValueNumeric().Maximum < 9999 Then
            Me.GetCountNumeric().Enabled = True
        Else
            Me.GetCountNumeric().Enabled = False
        End If

        ' With one region entry or none there is nothing to choose, so the box and its label are
        ' hidden. This includes the secondary choices that add no region entries.
        If Me.GetRegionComboBox().Items.Count > 1 Then
            Me.GetAmLabel().Visible = True
            Me.GetRegionComboBox().Visible = True
        Else
            Me.GetAmLabel().Visible = False
            Me.GetRegionComboBox().Visible = False
        End If
        source = Nothing
    End Sub

    ''' <summary>
    ''' EnterBusyState and ExitBusyState wrap ResetDisplay in the same way that OnProgramClicked and
    ''' OnProgrammingCompleted wrap the save worker.
    ''' </summary>
    Private Sub OnPanelLoaded(ByVal sender As Object, ByVal e As System.EventArgs)
        EnterBusyState()
        ResetDisplay()
        ExitBusyState()
    End Sub

    Private Sub OnProgramClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The message text is required; while it is empty nothing is built or written.
        If Me.GetInputTextOne().Text = String.Empty Then
            MsgBox(StringResources.LookupString(1433168918), MsgBoxStyle.Exclamation, ProjectInstances.GetKf().Info.ProductName)
        Else
            BuildProgrammingRequest()
            ' BuildProgrammingRequest has to run first, because the group check reads
            ' _currentBelrebexEntry.Address, which it fills. A group above zero means the address is
            ' taken, and nothing is written.
            If Me.GetBelrebexDevice().GetGroup(_currentBelrebexEntry.Address) > 0 Then
                MsgBox(StringResources.LookupString(1433169090), MsgBoxStyle.Exclamation, ProjectInstances.GetKf().Info.ProductName)
            Else
                ' OnProgrammingCompleted leaves the busy state entered here, whether the work
                ' succeeded or failed. RunWorkerAsync throws InvalidOperationException if the
                ' worker is still running.
                EnterBusyState()
                Me.GetProgressIndicator().Value = 0
                Me.GetStatusLabel().Text = String.Empty
                Me.GetActionLabel().Text = StringResources.LookupString(1433166596)
                Me.GetSaveWorker().RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works as the inverse of ApplyDecoderDefaults: it turns the secondary, primary, extended and
    ''' region selections into a family code in _currentBelrebexEntry.Value and a capability in
    ''' _selectedCap, then copies the message, address and value into the entry. A selection that
    ''' matches none of the tested strings leaves the earlier code or capability unchanged.
    ''' </summary>
    Private Sub BuildProgrammingRequest()
        Select Case Me.GetSecondaryComboBox().Text
            Case StringResources.LookupString(1433173920)
                ' Example: with extended checked and the SX2_PARAM region entry selected, the
                ' result is code 5 with SX2_PARAM; unchecked with the SX1 entry selected, it is
                ' code 2 with SX1_STANDARD.
                If Me.GetExtendedCheckBox().Checked Then
                    _currentBelrebexEntry.Value = 5
                Else
                    _currentBelrebexEntry.Value = 2
                End If
                If Me.GetRegionComboBox().Text = StringResources.LookupString(1433168786) Then
                    _selectedCap = DeviceProtocol.ProgCap.SX2_PARAM
                End If
                If Me.GetRegionComboBox().Text = StringResources.LookupString(1433156043) Then
                    _selectedCap = DeviceProtocol.ProgCap.SX1_STANDARD
                End If
                If Me.GetRegionComboBox().Text = StringResources.LookupString(1433168974) Then
                    _selectedCap = DeviceProtocol.ProgCap.DCC_CV
                End If
            Case StringResources.LookupString(1433173902)
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168997) Then
                    _currentBelrebexEntry.Value = 7
                End If
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168795) Then
                    _currentBelrebexEntry.Value = 17
                End If
                If Me.GetRegionComboBox().Text = StringResources.LookupString(1433169019) Then
                    _selectedCap = DeviceProtocol.ProgCap.SX2_PARAM
                End If
                If Me.GetRegionComboBox().Text = StringResources.LookupString(1433168974) Then
                    _selectedCap = DeviceProtocol.ProgCap.DCC_CV
                End If
            ' This secondary choice always uses SX2_PARAM, whatever region is shown; the next two
            ' always use DCC_CV.
            Case StringResources.LookupString(1433165896)
                If Me.GetExtendedCheckBox().Checked Then
                    _currentBelrebexEntry.Value = 6
                Else
                    _currentBelrebexEntry.Value = 3
                End If
                _selectedCap = DeviceProtocol.ProgCap.SX2_PARAM
            Case StringResources.LookupString(1433165922)
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168943) Then
                    _currentBelrebexEntry.Value = 15
                End If
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168984) Then
                    _currentBelrebexEntry.Value = 12
                End If
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168961) Then
                    _currentBelrebexEntry.Value = 9
                End If
                _selectedCap = DeviceProtocol.ProgCap.DCC_CV
            Case StringResources.LookupString(1433173916)
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168943) Then
                    _currentBelrebexEntry.Value = 16
                End If
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168984) Then
                    _currentBelrebexEntry.Value = 13
                End If
                If Me.GetPrimaryComboBox().Text = StringResources.LookupString(1433168961) Then
                    _currentBelrebexEntry.Value = 10
                End If
                _selectedCap = DeviceProtocol.ProgCap.DCC_CV
        End Select

        _currentBelrebexEntry.Message = Me.GetInputTextOne().Text
        ' OnProgramClicked reads this address right after this method returns, for the group
        ' check.
        _currentBelrebexEntry.Address = Me.GetCountNumeric().Value

        ' Codes 2, 5, 9, 12 and 15, the ones limited to 111 or 127, carry the value box in Status,
        ' and ProgramDecoderStep writes Status for them instead of Address. All other codes write
        ' Address and have Status cleared.
        Select Case _currentBelrebexEntry.Value
            Case 2, 5, 9, 12, 15
                _currentBelrebexEntry.Status = Me.GetValueNumeric().Value
            Case Else
                _currentBelrebexEntry.Status = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Its Boolean result reaches OnProgrammingCompleted through
    ''' e.Result.
    ''' </summary>
    Private Sub OnProgrammingDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        e.Result = RunProgramming(worker)
    End Sub

    Private Sub OnProgrammingCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' Leaves the busy state before checking the result, so a failed run also restores the
        ' control; on failure the progress and status are not reset here.
        ExitBusyState()
        If e.Result = False Then
            Exit Sub
        Else
            Me.GetProgressIndicator().Value = 100
            Me.GetStatusLabel().Text = StringResources.LookupString(1433169033)
        End If
    End Sub

    ''' <summary>
    ''' Programs the decoder, waits, then syncs parameters. A failure in either step reports its own
    ''' message, at 50 or 99 percent, before False is returned.
    ''' </summary>
    Private Function RunProgramming(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        ' Divisor 2 scales ProgramDecoderStep's reports to 16, 33 and 50 by integer division, and
        ' SyncParameters is then given 50.
        Dim result As Boolean = ProgramDecoderStep(worker, 2)

        If result Then
            ' A fixed 3000 ms pause between the write and the sync. It blocks only the worker
            ' thread, not the UI.
            System.Threading.Thread.Sleep(3000)
            result = SyncParameters(worker, 50)
            If Not result Then
                worker.ReportProgress(99, StringResources.LookupString(1433169274))
            End If
        Else
            worker.ReportProgress(50, StringResources.LookupString(1433169240))
        End If

        Return result
    End Function

    ''' <summary>
    ''' Writes the message as name text, then the value or address together with the family code and
    ''' capability, reporting progress three times scaled by divisor. Only WriteDecoderValue's
    ''' result is returned. Divisor must not be zero, because integer division by zero throws
    ''' DivideByZeroException.
    ''' </summary>
    Private Function ProgramDecoderStep(ByRef worker As System.ComponentModel.BackgroundWorker, ByVal divisor As Integer) As Boolean
        worker.ReportProgress(33 \ divisor, StringResources.LookupString(1433169203))

        ' The name text always uses SX2_PARAM with 120 and 139, whatever _selectedCap is, the same
        ' arguments ReadDecoderInfo reads it back with.
        DeviceProtocol.Logger.WriteNameText(DeviceProtocol.ProgCap.SX2_PARAM, 120, 139, _currentBelrebexEntry.Message)
        worker.ReportProgress(66 \ divisor, StringResources.LookupString(1433169169))

        Dim result As Boolean

        ' Splits the codes the same way as the end of BuildProgrammingRequest, so Status is used
        ' only where it was filled.
        Select Case _currentBelrebexEntry.Value
            Case 2, 5, 9, 12, 15
                result = DeviceProtocol.Logger.WriteDecoderValue(_currentBelrebexEntry.Status, _currentBelrebexEntry.Value, _selectedCap, _defaultCap)
            Case Else
                result = DeviceProtocol.Logger.WriteDecoderValue(_currentBelrebexEntry.Address, _currentBelrebexEntry.Value, _selectedCap, _defaultCap)
        End Select

        worker.ReportProgress(100 \ divisor, StringResources.LookupString(1433169345))

        Return result
    End Function

#End Region

End Class
