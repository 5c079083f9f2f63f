' Writes the selected decoder CVs on a BackgroundWorker, reads back the rows marked for reading,
' and handles the buttons and dialogs around that work. OnStartClick locks the UI, clears _aborted
' and starts ProgrammingWorker. RunProgramming takes a BackgroundWorker, reports progress through
' it and records each outcome in the _bit* arrays; StoreCvValue saves each value to the LocoValue
' table. The mode radio buttons set _isLocked, which makes RunProgramming send addressed, repeated
' writes while the _portLock stored flag is forced on. OpenUpdateDialog may show the update
' dialog, saves the version bytes it returns and sets _dialogOkPressed, which RunProgramming uses
' to narrow the rows it writes.
Imports System.ComponentModel
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class CvProgrammerControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds one grid row: a CV index, its byte value, whether it is set or locked, and a display
    ''' label.
    ''' </summary>
    Private Structure CvRow
        Public Index As Integer
        Public Value As Byte
        Public IsSet As Boolean
        Public IsLocked As Boolean
        Public Label As String
    End Structure

    ''' <summary>
    ''' Steps through PageBinding one row per iteration, and each row is either written or read.
    ''' Returns False when the work is cancelled or the first row fails. Otherwise it returns the
    ''' result of the last access made.
    ''' </summary>
    Private Function RunProgramming(ByVal e As System.ComponentModel.BackgroundWorker) As Boolean
        'writes the selected CVs and reads back the ones marked for verification

        Dim i As Integer
        Dim numTimes As Integer = 1
        Dim rowIndex As Integer
        Dim res As Boolean
        Dim sid As Integer

        ' In locked mode accesses are sent to the decoder's own address; otherwise the id is 0.
        If _isLocked Then
            sid = _address
        Else
            sid = 0
        End If

        ' These templates are built from resources and the decoder family, and the CV number is
        ' passed to them later as a String.Format argument.
        Dim LMCVVar As String = StringResources.LookupString(1433181475) & _decoderFamily & StringResources.LookupString(1433181727)
        Dim Post_LMCVVar As String = _decoderFamily & StringResources.LookupString(1433174140)
        Dim RMCVVar As String = StringResources.LookupString(1433181563) & _decoderFamily & StringResources.LookupString(1433181727)
        Dim Post_RMCVVar As String = _decoderFamily & StringResources.LookupString(1433181714)
        Dim CPL As Boolean
        Dim CV_BS As BindingSource = PageBinding
        Dim CV As Integer
        Dim Cv_Val As Integer

        Dim numRows As Integer

        ' numRows is taken once and the cursor is reset to the first row, so each loop pass below
        ' must call MoveNext exactly once, including for rows it skips.
        With CV_BS
            numRows = .Count
            .MoveFirst()
        End With

        ' The previous flag is kept in CPL so every exit path can restore it. The 300 ms pause
        ' happens only when the flag had to be switched on.
        If _isLocked Then
            CPL = _portLock.GetStoredFlag()
            If CPL = False Then
                _portLock.SetStoredFlag(True)
                Thread.Sleep(300)
            End If
        End If

        For rowIndex = 1 To numRows
            If Not e.CancellationPending Then
                CV = CV_BS.Current(StringResources.LookupString(1433156492))

                ' A row is written only when its CV is selected, its read column is false and its
                ' type column differs from one excluded value. When _dialogOkPressed is set, a
                ' further column must also match one of two values.
                If _bitSelected(CV) And Not CBool(CV_BS.Current(StringResources.LookupString(1433157240))) And Not (CV_BS.Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433174085)) And (Not _dialogOkPressed Or (_dialogOkPressed And (CV_BS.Current(StringResources.LookupString(1433157225)) = StringResources.LookupString(1433174098) Or CV_BS.Current(StringResources.LookupString(1433157225)) = StringResources.LookupString(1433174049)))) Then
                    ' Progress before a write is scaled to 95 and after it to 100, using integer
                    ' division. For example, with 4 rows, row 2 reports 190\4 = 47 first and then
                    ' 200\4 = 50.
                    e.ReportProgress((rowIndex * 95) \ numRows, String.Format(LMCVVar, CStr(CV)))
                    Cv_Val = _cvValues(CV)

                    ' Once set, numTimes stays at 5 for the rest of the run, so in locked mode
                    ' every write is sent five times.
                    If _isLocked Then
                        numTimes = 5
                    End If

                    ' Only the last attempt's result remains in res, so earlier failed repeats are
                    ' not seen.
                    For i = 1 To numTimes
                        Select Case _progCap
                            Case DeviceProtocol.ProgCap.DCC_CV
                                res = _cvAccessor.WriteChannel(CV, Cv_Val, 0, _isLocked, sid)
                            Case DeviceProtocol.ProgCap.SX2_PARAM
                                res = _progressTracker.TryReadValueWide(CV, Cv_Val, 0, _isLocked, sid)
                        End Select
                    Next

                    ' On success the value is cached, the CV is marked green and no longer
                    ' changed, and StoreCvValue saves it.
                    If res Then
                        _cvValues(CV) = CByte(Cv_Val)
                        _bitEnabled(CV) = False
                        _bitChanged(CV) = False
                        _bitColors(CV) = Color.Green
                        StoreCvValue(CV, CByte(Cv_Val))
                        e.ReportProgress((rowIndex * 100) \ numRows, String.Format(Post_LMCVVar, CStr(CV)))
                    Else
                        _bitEnabled(CV) = True
                        _bitChanged(CV) = False
                        _bitColors(CV) = Color.Red
                        _bitSelected(CV) = False
                        ' Only a failure on the first row aborts the run and sets _failedCv. A
                        ' failure on a later row leaves that CV red and deselected, and the loop
                        ' continues.
                        If rowIndex = 1 Then
                            _failedCv = CV
                            _aborted = True
                            If _isLocked Then Thread.Sleep(100) : _portLock.SetStoredFlag(CPL)
                            Return False
                        End If
                    End If
                End If

                ' The write condition requires this read column to be false, so a row reaches this
                ' branch only when it was not written above.
                If CV_BS.Current(StringResources.LookupString(1433157240)) Then
                    e.ReportProgress((rowIndex * 95) \ numRows, String.Format(RMCVVar, CStr(CV)))

                    Select Case _progCap
                        Case DeviceProtocol.ProgCap.DCC_CV
                            ' Reads always pass False and id 0, whatever the mode.
                            res = _cvAccessor.ReadChannel(CV, Cv_Val, 0, False, 0)
                        Case DeviceProtocol.ProgCap.SX2_PARAM
                            res = _progressTracker.TryReadValue(CV, Cv_Val, 0, False, 0)
                    End Select

                    If res Then
                        ' A successful read marks the CV as selected. OpenUpdateDialog relies on
                        ' this when it checks whether any CV is still unread.
                        StoreCvValue(CV, CByte(Cv_Val))
                        _bitEnabled(CV) = False
                        _bitChanged(CV) = False
                        _bitSelected(CV) = True
                        _bitColors(CV) = Color.Green
                        ' Rows of these two types also refresh _primaryValue and _secondaryValue.
                        ' OpenUpdateDialog fills the same fields from the updater's high and low
                        ' bytes.
                        If CV_BS.Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433181918) Then
                            _primaryValue = Cv_Val
                        End If
                        If CV_BS.Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433181867) Then
                            _secondaryValue = Cv_Val
                        End If
                    Else
                        _bitEnabled(CV) = True
                        _bitChanged(CV) = False
                        _bitSelected(CV) = False
                        _bitColors(CV) = Color.Red
                        If rowIndex = 1 Then
                            _failedCv = CV
                            _aborted = True
                            If _isLocked Then Thread.Sleep(100) : _portLock.SetStoredFlag(CPL)
                            Return False
                        End If
                    End If

                    e.ReportProgress((rowIndex * 100) \ numRows, String.Format(Post_RMCVVar, CStr(CV)))
                End If
                CV_BS.MoveNext()
            Else
                ' On cancellation the flag is restored and False is returned, without a final 100
                ' % report.
                e.ReportProgress((rowIndex * 95) \ numRows, StringResources.LookupString(1433181880))
                If _isLocked Then Thread.Sleep(100) : _portLock.SetStoredFlag(CPL)
                Return False
            End If
        Next

        ' This normal exit restores the original flag after a 100 ms pause, the same sequence the
        ' early exits use.
        If _isLocked Then
            Thread.Sleep(100)
            _portLock.SetStoredFlag(CPL)
        End If
        CV_BS = Nothing

        LMCVVar = StringResources.LookupString(1433181853) & _decoderFamily & StringResources.LookupString(1433174068)

        e.ReportProgress(100, LMCVVar)
        ' If the page has no rows, or no row matched either branch, res keeps its default and the
        ' result is False.
        Return res
    End Function

    Private Sub OnStartClick(ByVal sender As Object, ByVal e As EventArgs)
        LockUi()
        ' _aborted is cleared before the worker starts, so it reflects only this run.
        _aborted = False
        ProgrammingWorker.RunWorkerAsync()
    End Sub

    Private Sub OnOperationsModeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim progTrack As Boolean = GetProgTrackRadioButton.Checked
        ResetButton.Enabled = progTrack
        CancelButton.Enabled = progTrack

        ' Choosing the programming track enables Reset and Cancel and clears _isLocked. Any other
        ' mode sets it, which turns on addressed, repeated writes.
        _isLocked = Not progTrack
    End Sub

    ''' <summary>
    ''' Looks up a CV in the LocoValue binding by its CV column. It returns False and leaves value
    ''' untouched when the CV is not found or any exception occurs; exceptions are logged.
    ''' </summary>
    Private Function TryGetCvValue(ByVal i_CV As Integer, ByRef value As Byte) As Boolean
        Dim rowIndex As Integer

        Dim ret As Boolean = False

        Try
            Dim CV_BS As BindingSource = GetLocoValueBindingSource
            ' Find returns -1 when no row has this CV number.
            rowIndex = CV_BS.Find(_bitDescriptors(StringResources.LookupString(1433156492)), i_CV)
            If rowIndex >= 0 Then
                value = CV_BS(rowIndex)(StringResources.LookupString(1433174047))
                ret = True
            Else
                ret = False
            End If
            CV_BS = Nothing
        Catch ex As Exception
            ret = False
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Updates the stored value for a CV, or adds a row for it, and then saves the LocoValue table.
    ''' Exceptions are logged and give False.
    ''' </summary>
    Private Function StoreCvValue(ByVal i_CV As Integer, ByVal Value As Byte) As Boolean
        Dim rowIndex As Integer
        Dim ret As Boolean = False

        Try
            Dim CV_BS As BindingSource = GetLocoValueBindingSource
            rowIndex = CV_BS.Find(_bitDescriptors(StringResources.LookupString(1433156492)), i_CV)
            If rowIndex >= 0 Then
                ' The binding's position is moved so that Current refers to the row that was
                ' found.
                CV_BS.Position = rowIndex
                CV_BS.Current(StringResources.LookupString(1433174047)) = Value
            Else
                ' AddNew followed by MoveLast makes Current the new row. It is then filled with
                ' the address, CV, value and decoder family.
                CV_BS.AddNew()
                CV_BS.MoveLast()

                CV_BS.Current(StringResources.LookupString(1433146161)) = _address
                CV_BS.Current(StringResources.LookupString(1433156492)) = i_CV
                CV_BS.Current(StringResources.LookupString(1433174047)) = Value
                CV_BS.Current(StringResources.LookupString(1433156510)) = _decoderFamily
            End If

            ' EndEdit commits the pending edit to the table before the adapter's Update sends the
            ' changes to the database.
            CV_BS.EndEdit()
            CV_BS = Nothing
            GetLocoValueTableAdapter.Update(GetBelrebexDataSet.LocoValue)
            ret = True
        Catch ex As Exception
            ret = False
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
        End Try

        Return ret

    End Function


    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        RebuildTree()
        ' Selecting _paramIndex again after the rebuild brings the same parameter back into view.
        SelectTreeNode(_paramIndex)
    End Sub

    Private Sub UpdateBitVisibility(ByVal sender As Object, ByVal e As EventArgs)
        Dim rowNum As Integer
        Dim pval As Integer
        Dim pUseNewDialog As Boolean = False

        Try
            ' Find throws NotSupportedException when the list cannot be searched. That case is
            ' treated as not found, which leaves all controls as they were.
            rowNum = PageBinding.Find(_addressProperties(StringResources.LookupString(1433156492)), _paramIndex)
        Catch ex As NotSupportedException
            rowNum = -1
        End Try

        If rowNum >= 0 And OptionsPanel.Visible Then
            Dim _BS As BindingSource = PageBinding
            pval = _BS(rowNum)(StringResources.LookupString(1433147208))
            ' The flag only accumulates from the top threshold down, so each control row appears
            ' once the value passes its threshold. For example, pval = 20 shows the rows for >15,
            ' >7, >3, >1 and >0 and hides the rows for >31, >63 and >127.
            pUseNewDialog = pval > 127
            ModeCheckBox.Visible = pUseNewDialog
            WarningLabel.Visible = pUseNewDialog
            CountLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 63
            FlagCheckBox.Visible = pUseNewDialog
            ErrorLabel.Visible = pUseNewDialog
            TimeLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 31
            EnableCheckBox.Visible = pUseNewDialog
            StatusLabel.Visible = pUseNewDialog
            RangeLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 15
            InvertCheckBox.Visible = pUseNewDialog
            SuffixLabel.Visible = pUseNewDialog
            ValueLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 7
            SignCheckBox.Visible = pUseNewDialog
            PrefixLabel.Visible = pUseNewDialog
            TypeLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 3
            ChecksumCheckBox.Visible = pUseNewDialog
            ModeLabel.Visible = pUseNewDialog
            LimitLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 1
            ReverseCheckBox.Visible = pUseNewDialog
            FooterLabel.Visible = pUseNewDialog
            OffsetLabel.Visible = pUseNewDialog

            pUseNewDialog = pUseNewDialog Or pval > 0
            HexCheckBox.Visible = pUseNewDialog
            HeaderLabel.Visible = pUseNewDialog
            UnitLabel.Visible = pUseNewDialog
            _BS = Nothing
        End If
    End Sub


    Private Sub OpenUpdateDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' The dialog is recreated when it does not exist or was disposed, since the paths below
        ' dispose it after use.
        If IsNothing(_updateDialog) Then
            _updateDialog = New SYNOLIA.KDecoderUpdateDialog()
        ElseIf _updateDialog.IsDisposed Then
            _updateDialog = New SYNOLIA.KDecoderUpdateDialog()
        End If

        Dim NewVersion As Boolean
        Dim NumUnReadCVs As Integer
        Dim CVNumber As Integer = 0
        Dim SuggestDialogResult As DialogResult
        Dim result As DialogResult

        Dim _BS As BindingSource = LocoDecoderBindingSource

        ' The four columns of the current decoder row are passed to the updater's version check.
        NewVersion = _updateDialog.GetUpdater().IsNewerVersion(_BS.Current(StringResources.LookupString(1433167307)), _
                                          _BS.Current(StringResources.LookupString(1433143339)), _
                                          _BS.Current(StringResources.LookupString(1433143303)), _
                                          _BS.Current(StringResources.LookupString(1433143316)))

        _BS = Nothing

        If NewVersion = True Then

            _isReady = False
            Dim cvbs As BindingSource = PageBinding

            ' _isReady becomes True as soon as any CV on the page is unselected, meaning it has
            ' not been read back successfully.
            For NumUnReadCVs = 1 To cvbs.Count
                CVNumber = cvbs(NumUnReadCVs - 1)(StringResources.LookupString(1433156492))
                If Not _bitSelected(CVNumber) Then
                    _isReady = True
                    Exit For
                End If
            Next

            cvbs = Nothing

            If _isReady Then
                SuggestDialogResult = KryptonMessageBox.Show(StringResources.LookupString(1433174254) + _decoderFamily + StringResources.LookupString(1433174220), StringResources.LookupString(1433172829), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            End If

            ' When no question was asked, SuggestDialogResult keeps its default, so only the
            ' second branch can apply. Yes switches to the programming track and clicks
            ' CancelButton. Cancel does neither.
            If SuggestDialogResult = DialogResult.Yes Then
                GetProgTrackRadioButton.Checked = True
                _dialogActive = True
                CancelButton.PerformClick()
            ElseIf Not _isReady Or (SuggestDialogResult = DialogResult.No And _isReady) Then
                _dialogActive = True
                With _updateDialog
                    ' The dialog is disposed after each use, so the address suffix is added to a
                    ' new title each time.
                    .Text = .Text + String.Format(StringResources.LookupString(1433181746), _address, _decoderDatabase.GetTitle(_address))
                End With

                _updateDialog.StartPosition = FormStartPosition.CenterParent
                ' The parent form is disabled while the modal dialog is open and enabled again
                ' after the results are saved.
                Me.ParentForm.Enabled = False

                result = _updateDialog.ShowDialog()

                ' Whatever the dialog result, the updater's high and low bytes become the version
                ' fields and are written to the LocoDecoder table.
                _primaryValue = _updateDialog.GetUpdater().GetHighByte()
                _secondaryValue = _updateDialog.GetUpdater().GetLowByte()
                GetVersionLabel.Text = CStr(_primaryValue) + StringResources.LookupString(1433170903) + CStr(_secondaryValue)

                Dim tmpbs As BindingSource = LocoDecoderBindingSource

                With tmpbs
                    .Current(StringResources.LookupString(1433143303)) = _primaryValue
                    .Current(StringResources.LookupString(1433143316)) = _secondaryValue
                    .EndEdit()
                End With

                tmpbs = Nothing

                GetLocoDecoderTableAdapter.Update(GetBelrebexDataSet.LocoDecoder)

                Me.ParentForm.Enabled = True

                ' Yes applies with _dialogOkPressed False. No applies with it True, which limits
                ' writes to the two matching row kinds. Any other result does not apply.
                Select Case result
                    Case DialogResult.Yes
                        _dialogOkPressed = False
                        ApplyButton.PerformClick()
                    Case DialogResult.No
                        _dialogOkPressed = True
                        ApplyButton.PerformClick()
                    Case Else
                        _dialogOkPressed = False
                End Select
                _dialogActive = False
                _updateDialog.Dispose()
            End If
        Else
            KryptonMessageBox.Show(StringResources.LookupString(1433174152), StringResources.LookupString(1433172829), MessageBoxButtons.OK, MessageBoxIcon.Information)
            _updateDialog.Dispose()
        End If
    End Sub

    Private Sub OnPowerToggle(ByVal sender As Object, ByVal e As EventArgs)
        ' This inverts the same stored flag that RunProgramming forces on in locked mode.
        _portLock.SetStoredFlag(Not _portLock.GetStoredFlag())
    End Sub

    Private Sub RefreshView()
        ' Invoke runs the label update on the UI thread when RefreshView is called from another
        ' thread.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf UpdatePowerButtonText))
        Else
            UpdatePowerButtonText()
        End If
    End Sub

    Private Sub OnOpenDocumentClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Process.Start opens the file with its associated program. Any failure shows a
            ' message box.
            System.Diagnostics.Process.Start(_documentPath)
        Catch ex As Exception
            MsgBox(StringResources.LookupString(1433174350), MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub UpdateDocumentPath()
        ' When the binding has no current row, both the path and the button's visibility stay
        ' unchanged.
        If Not IsNothing(DecoderBinding.Current) Then

            _documentPath = DecoderBinding.Current(StringResources.LookupString(1433147343)).ToString
            If _documentPath <> String.Empty Then
                ' The relative path from the row is joined to the application directory. The
                ' manual button is shown only if that file exists.
                _documentPath = Startup.AppDirectoryPath + StringResources.LookupString(1433153555) + _documentPath
                GetShowManualButton.Visible = System.IO.File.Exists(_documentPath)
            Else
                GetShowManualButton.Visible = False
            End If
        End If
    End Sub

    Private Sub OnAddressTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim letterBytes(0) As Byte

        ' A single character is converted to one byte using code page 20106. Any other length,
        ' including an empty box, gives 0, and the result goes into DepthUpDown.
        If GetParamLetterTextBox.Text.Length = 1 Then
            System.Text.Encoding.GetEncoding(20106).GetBytes(GetParamLetterTextBox.Text, 0, 1, letterBytes, 0)
        Else
            letterBytes(0) = 0
        End If

        If letterBytes(0) <= 255 Then
            DepthUpDown.Value = letterBytes(0)
        End If
    End Sub

End Class
