' Reads and writes decoder configuration values on BackgroundWorker threads, using either
' _cvAccessor or _progressTracker, and reports progress as plain strings or CvRow objects.
' Progress handlers on the UI thread move the progress bar, set the hint label and recolour tree
' nodes. Completion handlers unlock the UI, refresh the editor and save the
' _primaryValue/_secondaryValue pair through DecoderBinding and the table adapter. All paths share
' the per-CV arrays _cvValues, _bitEnabled, _bitChanged, _bitSelected and _bitColors, each indexed
' by CV number. Before BulkWorker starts, OnSelectRangeClick fills _rangeStart, _maxParam and
' _hasChanges; a failure on the first CV sets _aborted and _failedCv, which the completion handler
' then reports.
Imports System.Threading
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class CvProgrammerControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Completion handler for a single-value worker, where e.Result is the Boolean returned by the
    ''' DoWork routine. On success the spinner and tree node show the value in green; otherwise the
    ''' node turns red and shows -1 in place of a value. UnlockUi runs in both cases, so the
    ''' controls come back after a failure too.
    ''' </summary>
    Private Sub HandleSingleWriteCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If CBool(e.Result) = True Then
            DepthUpDown.Value = Me._cvValues(Me._paramIndex)
            Me.UpdateNodeText(Me._paramIndex, Color.Green, Me._cvValues(Me._paramIndex))
        Else
            Me.UpdateNodeText(Me._paramIndex, Color.Red, -1)
        End If

        Me.UnlockUi()

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and fetches one value for _paramIndex through ReadChannel (DCC_CV)
    ''' or TryReadValue (SX2_PARAM). It reports 50% before the device call and 100% after it. If
    ''' _progCap matches neither case, result stays False and the failure branch runs.
    ''' </summary>
    Private Function WriteSelectedCv(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean

        Dim result As Boolean

        Dim message = StringResources.LookupString(1433181563) & Me._decoderFamily & Me._paramIndex & StringResources.LookupString(1433181519)

        worker.ReportProgress(50, message)

        Dim value As Byte

        Select Case Me._progCap

            Case DeviceProtocol.ProgCap.DCC_CV
                result = Me._cvAccessor.ReadChannel(Me._paramIndex, value, 0, False, 0)
            Case DeviceProtocol.ProgCap.SX2_PARAM
                result = Me._progressTracker.TryReadValue(Me._paramIndex, value, 0, False, 0)

        End Select

        ' On success the value is cached in _cvValues, the per-CV flags are set to clean, selected
        ' and green, and StoreCvValue saves it. On failure the CV is left enabled, unselected and
        ' red, so the tree shows it as unread.
        If result = True Then

            Me._cvValues(Me._paramIndex) = value

            Me._bitEnabled(Me._paramIndex) = False
            Me._bitChanged(Me._paramIndex) = False
            Me._bitSelected(Me._paramIndex) = True

            Me._bitColors(Me._paramIndex) = Color.Green

            Me.StoreCvValue(Me._paramIndex, Me._cvValues(Me._paramIndex))

            message = Me._decoderFamily & Me._paramIndex & StringResources.LookupString(1433181509)

        Else

            message = StringResources.LookupString(1433181525)

            Me._bitEnabled(Me._paramIndex) = True
            Me._bitChanged(Me._paramIndex) = False
            Me._bitSelected(Me._paramIndex) = False
            Me._bitColors(Me._paramIndex) = Color.Red

        End If

        worker.ReportProgress(100, message)

        Return result

    End Function

    ''' <summary>
    ''' Sends the cached _cvValues(_paramIndex) to the device through WriteChannel (DCC_CV) or
    ''' TryReadValueWide (SX2_PARAM), then updates the per-CV flags the same way WriteSelectedCv
    ''' does. When _isLocked is True the call is aimed at _address; otherwise target 0 is passed
    ''' with the locked argument False.
    ''' </summary>
    Private Function ReadSelectedCv(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim target As Integer
        Dim attempt As Integer

        Dim attempts As Integer = 1

        If Me._isLocked = True Then
            target = Me._address
        Else
            target = 0
        End If

        Dim stored As Boolean

        Dim result As Boolean

        Dim message = StringResources.LookupString(1433181475) & Me._decoderFamily & Me._paramIndex & StringResources.LookupString(1433181519)

        worker.ReportProgress(50, message)

        ' In locked mode the port lock's stored flag is forced to True for the duration of the
        ' calls. The 300 ms pause happens only when the flag had to be switched on, and the
        ' original value kept in stored is put back after the loop.
        If Me._isLocked = True Then
            stored = Me._portLock.GetStoredFlag()

            If stored = False Then
                Me._portLock.SetStoredFlag(True)
                Thread.Sleep(300)
            End If

        End If

        ' Locked mode makes five attempts, any other mode one. The loop has no early exit, so
        ' every attempt is made and result holds only the last outcome; for example, attempts 1 to
        ' 4 failing and attempt 5 succeeding gives True.
        If Me._isLocked = True Then
            attempts = 5
        End If

        For attempt = 1 To attempts

            Select Case Me._progCap

                Case DeviceProtocol.ProgCap.DCC_CV
                    result = Me._cvAccessor.WriteChannel(Me._paramIndex, Me._cvValues(Me._paramIndex), 0, Me._isLocked, target)
                Case DeviceProtocol.ProgCap.SX2_PARAM
                    result = Me._progressTracker.TryReadValueWide(Me._paramIndex, Me._cvValues(Me._paramIndex), 0, Me._isLocked, target)

            End Select

        Next

        ' The 100 ms pause comes before the flag is restored, so the last device call has that
        ' time before the flag changes back.
        If Me._isLocked = True Then
            System.Threading.Thread.Sleep(100)
            Me._portLock.SetStoredFlag(stored)
        End If

        If result = True Then

            Me._bitEnabled(Me._paramIndex) = False

            Me._bitChanged(Me._paramIndex) = False

            Me._bitSelected(Me._paramIndex) = True

            Me._bitColors(Me._paramIndex) = Color.Green

            Me.StoreCvValue(Me._paramIndex, Me._cvValues(Me._paramIndex))

            message = Me._decoderFamily & Me._paramIndex & StringResources.LookupString(1433181491)

        Else

            message = StringResources.LookupString(1433181470)

            Me._bitEnabled(Me._paramIndex) = True
            Me._bitChanged(Me._paramIndex) = False
            Me._bitSelected(Me._paramIndex) = False
            Me._bitColors(Me._paramIndex) = Color.Red

        End If

        worker.ReportProgress(100, message)

        Return result

    End Function

    ''' <summary>
    ''' DoWork entry for the single-value path; the Boolean goes into e.Result, which the completion
    ''' handlers read with CBool.
    ''' </summary>
    Private Sub ReadSelectedDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)

        e.Result = Me.ReadSelectedCv(worker)

    End Sub

    ''' <summary>
    ''' Progress handler for workers whose UserState is a plain String, such as the 50% and 100%
    ''' reports from the single-value routines above.
    ''' </summary>
    Private Sub OnSimpleProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        ProgressBar.Value = e.ProgressPercentage
        InfoLabel.Text = e.ProgressPercentage & StringResources.LookupString(1433170933)

        HintLabel.Text = CStr(e.UserState)

    End Sub

    ''' <summary>
    ''' On success the CV number box and spinner move to the processed value. UnlockUi and Refresh
    ''' run whatever the result.
    ''' </summary>
    Private Sub OnReadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If CBool(e.Result) = True Then
            CvNumberBox.Text = CStr(Me._paramIndex)
            DepthUpDown.Value = Me._cvValues(Me._paramIndex)
        End If

        Me.UnlockUi()

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' _hasChanges comes from the range dialog's checkbox in OnSelectRangeClick. True reads only
    ''' _rangeStart to _maxParam; False reads every CV row on the page.
    ''' </summary>
    Private Sub RunBulkDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)

        If Me._hasChanges = True Then
            e.Result = Me.ReadCvRange(worker)
        Else
            e.Result = Me.ReadAllCvs(worker)
        End If

    End Sub

    ''' <summary>
    ''' Handles CvRow progress from the bulk reads. Rows with IsSet True are notices sent before a
    ''' read, so they change only the bar and hint. The summary and cancel rows set Index = Nothing,
    ''' which reads as 0, so they too skip the node update. A finished row with IsLocked True stores
    ''' its value and turns the node green; IsLocked False turns it red.
    ''' </summary>
    Private Sub OnBulkProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        Dim row As CvRow = CType(e.UserState, CvRow)

        ProgressBar.Value = e.ProgressPercentage
        InfoLabel.Text = e.ProgressPercentage & StringResources.LookupString(1433170933)

        HintLabel.Text = row.Label

        Dim index As Integer = row.Index

        If index <> 0 Then
            If row.IsSet = False Then
                If row.IsLocked Then
                    Me._cvValues(row.Index) = row.Value
                    Me.UpdateNodeText(row.Index, Color.Green, row.Value)
                    ' The spinner changes only when the finished row is the CV currently open in
                    ' the editor.
                    If row.Index = Me._paramIndex Then
                        RemoveHandler DepthUpDown.ValueChanged, AddressOf Me.OnValueChanged 'Prevent CV change event handler from firing
                        DepthUpDown.Value = row.Value
                        AddHandler DepthUpDown.ValueChanged, AddressOf Me.OnValueChanged
                    End If
                Else
                    Me.UpdateNodeText(row.Index, Color.Red, -1)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after a bulk read. An abort (the first CV failed) shows a warning
    ''' naming _failedCv and reloads the current entry. Then the UI is unlocked and the version
    ''' label is rebuilt from _primaryValue and _secondaryValue; when both are 0, a fixed text is
    ''' shown instead.
    ''' </summary>
    Private Sub OnBulkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Dim failed = False

        Dim cvList() As Integer = {}
        Dim cv As Integer

        If Me._aborted = True Then
            KryptonMessageBox.Show(StringResources.LookupString(1433181669) & Me._decoderFamily & Me._failedCv & StringResources.LookupString(1433181652), StringResources.LookupString(1433179562), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            HintLabel.Text = StringResources.LookupString(1433181525)
            InfoLabel.Visible = False
            ProgressBar.Value = 0
            Me.LoadEntry(Me._paramIndex)
        End If

        ' This also runs after an abort, so the spinner shows whatever is cached for the current
        ' CV.
        DepthUpDown.Value = Me._cvValues(Me._paramIndex)
        Me.UnlockUi()

        If Me._secondaryValue = 0 And Me._primaryValue = 0 Then
            GetVersionLabel.Text = StringResources.LookupString(1433181074)
        Else
            GetVersionLabel.Text = Me._primaryValue & StringResources.LookupString(1433170903) & Me._secondaryValue
        End If

        Dim dr As DialogResult

        ' Both values go into the current decoder row and are committed through the table adapter,
        ' so read results are saved even when no dialog follows.
        Dim bj As Windows.Forms.BindingSource = DecoderBinding
        bj.Current(StringResources.LookupString(1433143303)) = Me._primaryValue
        bj.Current(StringResources.LookupString(1433143316)) = Me._secondaryValue
        bj.EndEdit()
        bj = Nothing

        GetLocoDecoderTableAdapter.Update(GetBelrebexDataSet.LocoDecoder)

        Me.Refresh()

        ' The update dialog is considered only when _dialogActive is set and the read returned
        ' True; every CV in the family's list must then have _bitSelected True. A family matching
        ' neither case leaves cvList empty, so the check passes and the dialog is shown. The
        ' dialog is disposed whenever _dialogActive was set, whatever the result.
        If Me._dialogActive = True Then

            If e.Result = True Then

                Select Case Me._decoderFamily
                    Case StringResources.LookupString(1433159302)
                        cvList = {1, 2, 3}
                    Case StringResources.LookupString(1433157120)
                        cvList = {1, 17, 18, 29}
                End Select

                For Each cv In cvList
                    If Me._bitSelected(cv) = False Then
                        failed = True
                        Exit For
                    End If
                Next

                If failed = True Then
                    KryptonMessageBox.Show(StringResources.LookupString(1433181760), StringResources.LookupString(1433172829), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                    ' Appends a formatted line with _address and its title from _decoderDatabase
                    ' to the dialog caption.
                    Me._updateDialog.Text = Me._updateDialog.Text & String.Format(StringResources.LookupString(1433181746), Me._address, Me._decoderDatabase.GetTitle(Me._address))

                    Me._updateDialog.StartPosition = FormStartPosition.CenterParent

                    ' The parent form is disabled around the modal dialog and enabled again only
                    ' after the values the dialog returns have been saved.
                    Me.ParentForm.Enabled = False
                    dr = Me._updateDialog.ShowDialog()

                    Me._primaryValue = Me._updateDialog.GetUpdater.GetPrimaryValue()
                    Me._secondaryValue = Me._updateDialog.GetUpdater.GetSecondaryValue()

                    GetVersionLabel.Text = Me._primaryValue & StringResources.LookupString(1433170903) & Me._secondaryValue

                    Dim bs As Windows.Forms.BindingSource = DecoderBinding
                    bs.Current(StringResources.LookupString(1433143303)) = Me._primaryValue
                    bs.Current(StringResources.LookupString(1433143316)) = Me._secondaryValue
                    bs.EndEdit()
                    bs = Nothing

                    GetLocoDecoderTableAdapter.Update(GetBelrebexDataSet.LocoDecoder)

                    Me.ParentForm.Enabled = True

                    ' Yes and OK both click ApplyButton, but only OK sets _dialogOkPressed to
                    ' True; any other result just clears it.
                    Select Case dr

                        Case Windows.Forms.DialogResult.Yes
                            Me._dialogOkPressed = False
                            ApplyButton.PerformClick()

                        Case Windows.Forms.DialogResult.OK
                            Me._dialogOkPressed = True
                            ApplyButton.PerformClick()

                        Case Else
                            Me._dialogOkPressed = False

                    End Select

                End If

            End If

            Me._updateDialog.Dispose()

        End If

        ' Cleared here so the next ReadAllCvs reads every row instead of skipping selected ones.
        Me._dialogActive = False

    End Sub

    ''' <summary>
    ''' Walks every row of PageBinding in order and reads the CV named in each. While the update
    ''' dialog is active, rows whose CV is already selected are skipped with no progress report,
    ''' though MoveNext still advances. Returns False on cancellation or when the very first row
    ''' fails; later failures are marked red and the walk continues.
    ''' </summary>
    Private Function ReadAllCvs(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean

        Dim total, i As Integer

        Dim row As CvRow

        Dim cv As Integer

        Dim result As Boolean = False

        Dim value As Integer

        Dim startMessage = StringResources.LookupString(1433181563) & Me._decoderFamily & StringResources.LookupString(1433181727)
        Dim okMessage = Me._decoderFamily & StringResources.LookupString(1433181714)
        Dim failMessage = StringResources.LookupString(1433181951) & Me._decoderFamily & StringResources.LookupString(1433181897)

        Dim source As Windows.Forms.BindingSource = PageBinding

        total = source.Count

        source.MoveFirst()

        ' Progress example with 40 rows: row 10 reports 950 \ 40 = 23% before its read and 1000 \
        ' 40 = 25% after it. The bar never goes backwards and reaches 100 only on the last row.
        For i = 1 To source.Count

            If worker.CancellationPending = False Then

                cv = source.Current(StringResources.LookupString(1433156492))

                row = New CvRow

                row.Label = String.Format(startMessage, CStr(cv))
                row.Index = cv
                row.IsSet = True

                If Me._dialogActive = False Or (Me._dialogActive = True And Me._bitSelected(cv) = False) Then

                    worker.ReportProgress(i * 95 \ total, row)

                    Select Case Me._progCap
                        Case DeviceProtocol.ProgCap.DCC_CV
                            result = Me._cvAccessor.ReadChannel(cv, value, 0, False, 0)
                        Case DeviceProtocol.ProgCap.SX2_PARAM
                            result = Me._progressTracker.TryReadValue(cv, value, 0, False, 0)
                    End Select

                    row = New CvRow

                    row.Index = cv
                    row.IsSet = False
                    row.IsLocked = result

                    If result = True Then

                        row.Label = String.Format(okMessage, CStr(cv))
                        row.Value = CByte(value)

                        Me.StoreCvValue(cv, CByte(value))

                        Me._bitEnabled(cv) = False
                        Me._bitChanged(cv) = False
                        Me._bitSelected(cv) = True
                        Me._bitColors(cv) = Color.Green

                        ' A column of the current row decides whether this CV supplies
                        ' _primaryValue or _secondaryValue, which OnBulkCompleted then shows and
                        ' saves.
                        If source.Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433181918) Then

                            Me._primaryValue = value

                        End If

                        If source.Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433181867) Then

                            Me._secondaryValue = value

                        End If

                    Else

                        row.Label = String.Format(failMessage, CStr(cv))
                        Me._bitEnabled(cv) = True
                        Me._bitChanged(cv) = False
                        Me._bitSelected(cv) = False
                        Me._bitColors(cv) = Color.Red

                        ' Only a failure on the first row aborts. _aborted and _failedCv let
                        ' OnBulkCompleted name the failed CV, and no finished row is reported, so
                        ' the progress handler does not recolour that node.
                        If i = 1 Then
                            Me._failedCv = cv
                            Me._aborted = True
                            Return False
                        End If

                    End If

                    worker.ReportProgress(i * 100 \ total, row)

                End If

                source.MoveNext()

            Else

                row = New CvRow

                row.Index = Nothing
                row.IsSet = False
                row.IsLocked = False
                row.Label = StringResources.LookupString(1433181880)
                worker.ReportProgress(i * 95 \ total, row)

                Return False
            End If

        Next

        source = Nothing

        ' Final summary row; its Index is also 0, so it changes only the bar and hint.
        row = New CvRow

        row.Index = Nothing
        row.IsSet = False
        row.IsLocked = True
        row.Label = StringResources.LookupString(1433181853) & Me._decoderFamily & StringResources.LookupString(1433181841)

        worker.ReportProgress(100, row)

        Return True

    End Function

    ''' <summary>
    ''' Reads each CV number from _rangeStart to _maxParam that has a row in PageBinding, found with
    ''' Find on the CV column, and skips numbers with no row. Unlike ReadAllCvs, it calls neither
    ''' StoreCvValue nor changes _bitSelected. The device call depends on _decoderFamily: one family
    ''' uses _cvAccessor.ReadChannel, and every other uses _progressTracker.TryReadValue.
    ''' </summary>
    Private Function ReadCvRange(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean

        Dim total As Integer
        Dim position As Integer

        Dim row As CvRow

        Dim cv As Integer

        Dim result As Boolean = False

        Dim value As Integer

        Dim startMessage = StringResources.LookupString(1433181563) & Me._decoderFamily & StringResources.LookupString(1433181727)
        Dim okMessage = Me._decoderFamily & StringResources.LookupString(1433181714)
        Dim failMessage = StringResources.LookupString(1433181951) & Me._decoderFamily & StringResources.LookupString(1433181897)

        ' total counts every number in the range, including ones with no row, and position
        ' advances past those too, so the bar jumps over gaps. For example, range 10..29 gives
        ' total 20, and CV 15 sits at position 6 and reports 6 * 100 \ 20 = 30%.
        total = Me._maxParam - Me._rangeStart + 1

        position = 1

        Select Case Me._decoderFamily

            Case StringResources.LookupString(1433157120)

                For cv = Me._rangeStart To Me._maxParam

                    If worker.CancellationPending = False Then

                        If PageBinding.Find(Me._addressProperties(StringResources.LookupString(1433156492)), cv) >= 0 Then

                            row = New CvRow

                            row.Label = String.Format(startMessage, CStr(cv))
                            row.Index = cv
                            row.IsSet = True

                            worker.ReportProgress(position * 95 \ total, row)

                            result = Me._cvAccessor.ReadChannel(cv, value, 0, False, 0)

                            row = New CvRow

                            row.Index = cv
                            row.IsSet = False
                            row.IsLocked = result

                            If result = True Then

                                row.Label = String.Format(okMessage, CStr(cv))
                                row.Value = CByte(value)

                                Me._bitEnabled(cv) = False
                                Me._bitChanged(cv) = False
                                Me._bitColors(cv) = Color.Green

                            Else

                                row.Label = String.Format(failMessage, CStr(cv))
                                Me._bitEnabled(cv) = True
                                Me._bitChanged(cv) = False
                                Me._bitColors(cv) = Color.Red

                                ' position is 1 only for _rangeStart itself, so an abort happens
                                ' only when the range's first number has a row and its read fails.
                                If position = 1 Then
                                    Me._failedCv = cv
                                    Me._aborted = True
                                    Return False
                                End If

                            End If

                            worker.ReportProgress(position * 100 \ total, row)
                        End If

                    Else

                        row = New CvRow

                        row.Index = Nothing
                        row.IsSet = False
                        row.IsLocked = False
                        row.Label = StringResources.LookupString(1433181880)
                        worker.ReportProgress(position * 95 \ total, row)

                        Return False
                    End If

                    position += 1

                Next

            Case Else

                ' Same walk as the branch above; only the device call differs.
                For cv = Me._rangeStart To Me._maxParam

                    If worker.CancellationPending = False Then

                        If PageBinding.Find(Me._addressProperties(StringResources.LookupString(1433156492)), cv) >= 0 Then

                            row = New CvRow

                            row.Label = String.Format(startMessage, CStr(cv))
                            row.Index = cv
                            row.IsSet = True

                            worker.ReportProgress(position * 95 \ total, row)

                            result = Me._progressTracker.TryReadValue(cv, value, 0, False, 0)

                            row = New CvRow

                            row.Index = cv
                            row.IsSet = False
                            row.IsLocked = result

                            If result = True Then

                                row.Label = String.Format(okMessage, CStr(cv))
                                row.Value = CByte(value)

                                Me._bitEnabled(cv) = False
                                Me._bitChanged(cv) = False
                                Me._bitColors(cv) = Color.Green

                            Else

                                row.Label = String.Format(failMessage, CStr(cv))
                                Me._bitEnabled(cv) = True
                                Me._bitChanged(cv) = False
                                Me._bitColors(cv) = Color.Red

                                If position = 1 Then
                                    Me._failedCv = cv
                                    Me._aborted = True
                                    Return False
                                End If

                            End If

                            worker.ReportProgress(position * 100 \ total, row)
                        End If
                    Else

                        row = New CvRow

                        row.Index = Nothing
                        row.IsSet = False
                        row.IsLocked = False
                        row.Label = StringResources.LookupString(1433181880)
                        worker.ReportProgress(position * 95 \ total, row)

                        Return False
                    End If

                    position += 1

                Next

        End Select

        row = New CvRow

        row.Index = Nothing
        row.IsSet = False
        row.IsLocked = True

        ' The summary label is built from the family name and both range bounds.
        row.Label = String.Concat(Me._decoderFamily, StringResources.LookupString(1433182048), CStr(Me._rangeStart), StringResources.LookupString(1433182067), CStr(Me._maxParam), StringResources.LookupString(1433181509))

        worker.ReportProgress(100, row)

        Return True

    End Function

    ''' <summary>
    ''' LockUi runs before the worker starts; the completion handlers in this class call UnlockUi to
    ''' reverse it.
    ''' </summary>
    Private Sub OnReadAllClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.LockUi()
        SaveWorker.RunWorkerAsync()
    End Sub


    Private Sub OnReadRangeClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.LockUi()
        DecodeWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' After a Yes, InitializeData resets the data and every CV value is reloaded from the page's
    ''' value column. Each CV is marked selected and its node is redrawn in its current colour, and
    ''' _paramIndex is kept across the reload. OnStartClick is then called as if ApplyButton had
    ''' been clicked.
    ''' </summary>
    Private Sub OnApplyAllClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim savedIndex, i As Integer
        Dim cv As Integer = 0
        Dim answer = MsgBox(StringResources.LookupString(1433182023), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringResources.LookupString(1433172829))
        Select Case answer

            Case MsgBoxResult.Yes

                savedIndex = Me._paramIndex
                Me.InitializeData()
                Dim source As Windows.Forms.BindingSource = PageBinding
                For i = 1 To source.Count
                    cv = source(i - 1)(StringResources.LookupString(1433156492))
                    Me._cvValues(cv) = source(i - 1)(StringResources.LookupString(1433147220))
                    Me._bitSelected(cv) = True
                    Me.UpdateNodeText(cv, Me._bitColors(cv), Me._cvValues(cv))
                Next
                source = Nothing
                Me._paramIndex = savedIndex
                DepthUpDown.Value = Me._cvValues(Me._paramIndex)
                Me.OnStartClick(ApplyButton, New System.EventArgs)

        End Select

    End Sub

    ''' <summary>
    ''' Discards edits by reinitialising the data, rebuilding the tree and reopening the previously
    ''' selected CV, then resets the progress display.
    ''' </summary>
    Private Sub OnCancelEditClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim savedIndex = Me._paramIndex

        Me.InitializeData()

        Me.RebuildTree()

        Me.LoadEntry(savedIndex)

        ProgressBar.Value = 0
        InfoLabel.Visible = False
        HintLabel.Text = StringResources.LookupString(1433145488)

    End Sub

    ''' <summary>
    ''' Finds the highest CV number on the page to offer as the dialog's upper bound; for example,
    ''' rows for CVs 1, 7 and 29 give 29. On OK, the chosen bounds and checkbox are stored for
    ''' RunBulkDoWork, and _aborted is cleared before BulkWorker starts.
    ''' </summary>
    Private Sub OnSelectRangeClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim dr As DialogResult

        Dim rangeDialog As New SYNOLIA.CVRangeReaderDialog

        Me._maxParam = 0

        Dim cv As Integer

        Dim source As Windows.Forms.BindingSource = PageBinding

        For i = 0 To source.Count - 1

            cv = source(i)(StringResources.LookupString(1433156492))

            If cv > Me._maxParam Then
                Me._maxParam = cv
            End If

        Next

        source = Nothing

        rangeDialog.SetSourceName(Me._decoderFamily)

        rangeDialog.SetMaxValue(Me._maxParam)

        dr = rangeDialog.ShowDialog

        If dr = Windows.Forms.DialogResult.OK Then

            Me._rangeStart = rangeDialog.GetMinValue 'Retrieve first CV in range

            Me._maxParam = rangeDialog.GetMaxValue 'Retrieve last CV in range

            Me._hasChanges = rangeDialog.IsReadRangeChecked

            Me.LockUi()

            Me._aborted = False

            BulkWorker.RunWorkerAsync()

        End If

        ' The dialog is disposed on both OK and cancel.
        rangeDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Only requests cancellation. The bulk reads check CancellationPending before each CV, so a
    ''' device read already under way still finishes.
    ''' </summary>
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If BulkWorker.IsBusy = True Then

            BulkWorker.CancelAsync()

        End If
    End Sub

    ''' <summary>
    ''' DoWork for the programming run; RunProgramming's Boolean becomes e.Result.
    ''' </summary>
    Private Sub OnSearchDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)

        e.Result = Me.RunProgramming(worker)

    End Sub

    ''' <summary>
    ''' UserState must be a String here; a CvRow would make the CType fail.
    ''' </summary>
    Private Sub OnSearchProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        ProgressBar.Value = e.ProgressPercentage
        InfoLabel.Text = e.ProgressPercentage & StringResources.LookupString(1433170933)

        HintLabel.Text = CType(e.UserState, String)

    End Sub
    ''' <summary>
    ''' Clears _dialogOkPressed, reloads the current entry, unlocks the UI and saves the version
    ''' values the same way OnBulkCompleted does. The _aborted warning is shown only after that
    ''' save.
    ''' </summary>
    Private Sub OnSearchCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Me._dialogOkPressed = False
        Me.LoadEntry(Me._paramIndex)

        DepthUpDown.Value = Me._cvValues(Me._paramIndex)
        Me.UnlockUi()

        If Me._secondaryValue = 0 And Me._primaryValue = 0 Then
            GetVersionLabel.Text = StringResources.LookupString(1433181074)
        Else
            GetVersionLabel.Text = Me._primaryValue & StringResources.LookupString(1433170903) & Me._secondaryValue
        End If

        Dim bj As Windows.Forms.BindingSource = DecoderBinding
        bj.Current(StringResources.LookupString(1433143303)) = Me._primaryValue
        bj.Current(StringResources.LookupString(1433143316)) = Me._secondaryValue
        bj.EndEdit()
        bj = Nothing

        GetLocoDecoderTableAdapter.Update(GetBelrebexDataSet.LocoDecoder)

        If Me._aborted = True Then
            KryptonMessageBox.Show(StringResources.LookupString(1433181957) & Me._decoderFamily & Me._failedCv & StringResources.LookupString(1433182192), StringResources.LookupString(1433179562), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            HintLabel.Text = StringResources.LookupString(1433181470)
            InfoLabel.Visible = False
            ProgressBar.Value = 0
        End If

        Me.Refresh()

    End Sub

End Class
