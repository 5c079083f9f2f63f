''' <summary>
''' Programs up to three bus addresses through SX. Check boxes and option buttons set flags, and
''' three up-downs hold the addresses. ProgramButton checks the addresses for clashes, turns the
''' flags into a queue of address/command pairs and starts the background worker. For each pair the
''' worker writes 0, waits for the user to press Continue, writes the command, then waits for
''' PeekCell to read &amp;HFF and then 0, reporting progress that the UI thread turns into status
''' text. IsUserContinue is the only handshake between the Continue button and the worker, and the
''' queue is filled before the worker starts.
''' </summary>
Public NotInheritable Class ProgramPanel
    ''' <summary>
    ''' Byte copies of the three up-downs, kept current by their ValueChanged handlers; the clash
    ''' check and CreateSaveList read only these copies.
    ''' </summary>
    Dim TempAdr1 As Byte
    Dim TempAdr2 As Byte
    Dim TempAdr3 As Byte
    Private WithEvents SX As New DeviceProtocol.SxDevice
    ''' <summary>
    ''' Set by ContinueButton on the UI thread and polled by the worker; it is cleared again after
    ''' each wait passes, so one click releases one entry.
    ''' </summary>
    Private IsUserContinue As Boolean = False
    Private _NetSX As ByteNotifier = New ByteNotifier()
    ''' <summary>
    ''' Mirrors of the check boxes and the impulse option, written only by their CheckedChanged
    ''' handlers.
    ''' </summary>
    Private IsSaveParameter As Boolean
    Private IsSaveFeedback As Boolean
    Private IsSaveBusMode As Boolean
    Private IsSaveFeedbackSeparate As Boolean
    Private IsSaveR As Boolean
    Private IsImpuls As Boolean
    Private WaitingCounter As Integer

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub InitParam(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResetForm()
    End Sub
    ''' <summary>
    ''' Assigning a different value to a control fires its handler, which updates the flags and
    ''' visibility. The explicit Raise calls then pass the address on again, so the notifier gets
    ''' the current address even when the value didn't change and ValueChanged stayed silent.
    ''' </summary>
    Public Sub ResetForm()
        SeparateCheckBox.Checked = False
        FeedbackCheckBox.Checked = False
        SaveCheckBox.Checked = False

        ADDR1UpDown.Value = 1
        _NetSX.RaiseReceived(TempAdr1)

        ADDR2UpDown.Value = 2
        _NetSX.RaiseSent(TempAdr2)

        ADDR3UpDown.Value = 3
        _NetSX.RaiseChanged(TempAdr3)


        ImpulsRadioButton.Checked = True
        ' Clearing these options, when they were set, also disables ProgramButton through their
        ' handlers.
        BMCheckBox.Checked = False
        FDCheckBox.Checked = False

        StatusLabel.Text = "Meldung:"

        ProgramProgressBar.Value = 0

    End Sub

    ''' <summary>
    ''' One queued write: the command byte for the given address. Because it is a structure, Enqueue
    ''' stores a copy, so CreateSaveList can reuse SaveData for every entry.
    ''' </summary>
    Private Structure Transfer
        Dim _address As Byte            'Adresse
        Dim _command As Byte            'Register
    End Structure

    Private Sub ProgramBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork

        ' Typecast the sender back to a System.ComponentModel.BackgroundWorker 
        Dim bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

        ' Any exception thrown inside SaveItems ends up in e.Error of RunWorkerCompleted rather
        ' than on this thread.
        e.Result = SaveItems(bw)

    End Sub

    Private Sub ProgramBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
        Dim percentage As Integer = e.ProgressPercentage
        Dim message As String = CStr(e.UserState)
        ProgramProgressBar.Value = percentage
        ' Two messages are keys rather than display text. The first entry's key and the later
        ' entries' key each show their own prompt and reveal ContinueButton so the user can
        ' release the worker's wait. Any other message is shown as is.
        Select Case message
            Case My.Resources.STR_OKUserInterface
                StatusLabel.Text = My.Resources.STR_CommunicateUserInterface
                ContinueButton.Visible = True
            Case My.Resources.STR_TimeOutUserInterface
                StatusLabel.Text = My.Resources.STR_TimeOutParameter
                ContinueButton.Visible = True
            Case Else
                StatusLabel.Text = CStr(e.UserState)
        End Select
    End Sub

    Private Sub ProgramBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted

        ' Otherwise the last progress message stays as the outcome the user sees.
        If e.Error IsNot Nothing Then
            StatusLabel.Text = e.Error.Message
        End If

        ' Benutzeroberfläche freigeben
        BMGroupBox.Enabled = True
        FDGroupBox.Enabled = True
        ResetButton.Enabled = True
        ProgramButton.Enabled = True
    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ResetForm()
    End Sub

    Private Sub ADDR1UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
        ' Convert.ToByte rounds the Decimal and throws an OverflowException outside 0 to 255.
        TempAdr1 = Convert.ToByte(Me.ADDR1UpDown.Value)
        _NetSX.RaiseReceived(TempAdr1)
    End Sub
    Private Sub ADDR2UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADDR2UpDown.ValueChanged
        TempAdr2 = Convert.ToByte(Me.ADDR2UpDown.Value)
        _NetSX.RaiseSent(TempAdr2)
    End Sub

    Private Sub ADDR3UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADDR3UpDown.ValueChanged
        TempAdr3 = Convert.ToByte(Me.ADDR3UpDown.Value)
        _NetSX.RaiseChanged(TempAdr3)
    End Sub

    Private Sub ProgramButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramButton.Click
        ' Commits a value still being typed into an up-down, so its ValueChanged updates
        ' TempAdr before the clash check and the list are built.
        Validate()
        Dim isValid As Boolean = True

        ' Temp1 stays 0 unless parameter saving is on, so address 1 joins the clash check only
        ' when bus mode and parameter saving are both selected. Example: both on with addresses 5,
        ' 5, 7 gives Temp1 = 5 = TempAdr2, and the run is refused.
        Dim Temp1 As Byte
        Temp1 = 0


        If IsSaveParameter = True Then
            Temp1 = TempAdr1
        End If
        If IsSaveBusMode = True Then
            If Temp1 = TempAdr2 Then
                isValid = False
            End If

            ' The third address is compared only while it is in use, that is with IsSaveR or
            ' IsSaveFeedback set; all comparisons happen only with bus mode on.
            If IsSaveR = True Or IsSaveFeedback = True Then

                If Temp1 = TempAdr3 Then
                    isValid = False
                End If

                If TempAdr2 = TempAdr3 Then
                    isValid = False
                End If

            End If
        End If
        If isValid Then

            ' Benutzeroberfläche sperren
            BMGroupBox.Enabled = False
            ' Locked so flags and addresses can't change while the worker reads the queue;
            ' RunWorkerCompleted unlocks them.
            FDGroupBox.Enabled = False
            ResetButton.Enabled = False
            ProgramButton.Enabled = False

            ' Built on the UI thread before RunWorkerAsync, so the worker never sees a half-filled
            ' queue.
            CreateSaveList()

            'Programmierung Starten
            Threading.Interlocked.Exchange(IsUserContinue, False)

            ' The flag was cleared just before, so a click left over from an earlier run can't
            ' skip the first prompt.
            ProgramBackgroundWorker.RunWorkerAsync()

        Else
            MsgBox(My.Resources.MSB_18, MsgBoxStyle.Exclamation, My.Resources.MSB_May)
        End If

    End Sub

    Private Sub ContinueButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinueButton.Click
        Threading.Interlocked.Exchange(IsUserContinue, True)
        ContinueButton.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Any timeout reports 100 and returns False, leaving the rest of
    ''' the queue unwritten; a timeout in the PeekCell waits also writes 0 back to that address.
    ''' </summary>
    Private Function SaveItems(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim SeekLength As Integer
        Dim SeekTemp As Integer
        Dim ProgressPercentage As Integer
        Dim EndTime As DateTime

        SeekLength = SaveQueue.Count
        ' Example: three entries give SeekTemp = 100 \ 4 = 25, so progress reads 25, 50 and 75 for
        ' the entries and 100 when done. The +1 keeps the last entry below 100.
        SeekTemp = 100 \ (SeekLength + 1)

        ProgressPercentage = SeekTemp
        ' Dequeue needs at least one entry. CreateSaveList adds one whenever bus mode or parameter
        ' saving is set, and one of them must be set for ProgramButton to be enabled by the check
        ' boxes.
        SaveData = SaveQueue.Dequeue()
        SX.WriteCellReversed(SaveData._address, 0, 1)
        worker.ReportProgress(ProgressPercentage, My.Resources.STR_OKUserInterface)

        EndTime = Now.AddMinutes(5)

        ' Polls every millisecond for up to five minutes; Volatile.Read makes the UI thread's
        ' write visible here.
        While Threading.Volatile.Read(IsUserContinue) <> True
            ' no entry
            If Now > EndTime Then
                worker.ReportProgress(100, My.Resources.STR_TimeOut)
                Threading.Interlocked.Exchange(IsUserContinue, False)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While

        Threading.Interlocked.Exchange(IsUserContinue, False)
        worker.ReportProgress(ProgressPercentage, My.Resources.STR_WriteAddress)

        ' The command is written only after the user has confirmed.
        SX.WriteCellReversed(SaveData._address, SaveData._command, 1)

        ' Two consecutive 10 s windows: PeekCell must first read &HFF and then return to 0 before
        ' the entry counts as done.
        EndTime = Now.AddMilliseconds(10000)

        ' Warten bis die PC-Zeit Abgelaufen ist
        While SX.PeekCell(SaveData._address, 1) <> &HFF
            If Now > EndTime Then
                worker.ReportProgress(100, My.Resources.STR_TimeOutParameter)
                SX.WriteCellReversed(SaveData._address, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While

        EndTime = Now.AddMilliseconds(10000)

        ' Warten bis die PC-Zeit Abgelaufen ist
        While SX.PeekCell(SaveData._address, 1) <> &H0
            If Now > EndTime Then
                worker.ReportProgress(100, My.Resources.STR_TimeOutParameter)
                SX.WriteCellReversed(SaveData._address, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While


        ' 1 entry done!
        ProgressPercentage = ProgressPercentage + SeekTemp

        ' Same handshake as the first entry, but it reports the second prompt key so the UI shows
        ' a different message.
        While SaveQueue.Count > 0

            SaveData = SaveQueue.Dequeue()
            SX.WriteCellReversed(SaveData._address, 0, 1)
            worker.ReportProgress(ProgressPercentage, My.Resources.STR_TimeOutUserInterface)

            EndTime = Now.AddMinutes(5)

            While Threading.Volatile.Read(IsUserContinue) <> True
                ' no entry
                If Now > EndTime Then
                    worker.ReportProgress(100, My.Resources.STR_TimeOut)
                    Threading.Interlocked.Exchange(IsUserContinue, False)
                    Return False
                End If
                Threading.Thread.Sleep(1)
            End While

            Threading.Interlocked.Exchange(IsUserContinue, False)
            worker.ReportProgress(ProgressPercentage, My.Resources.STR_WriteAddress)

            SX.WriteCellReversed(SaveData._address, SaveData._command, 1)

            EndTime = Now.AddMilliseconds(10000)

            ' Warten bis die PC-Zeit Abgelaufen ist
            While SX.PeekCell(SaveData._address, 1) <> &HFF
                If Now > EndTime Then
                    worker.ReportProgress(100, My.Resources.STR_TimeOutParameter)
                    SX.WriteCellReversed(SaveData._address, 0, 1)
                    Return False
                End If
                Threading.Thread.Sleep(1)
            End While

            EndTime = Now.AddMilliseconds(10000)

            ' Warten bis die PC-Zeit Abgelaufen ist
            While SX.PeekCell(SaveData._address, 1) <> &H0
                If Now > EndTime Then
                    worker.ReportProgress(100, My.Resources.STR_TimeOutParameter)
                    SX.WriteCellReversed(SaveData._address, 0, 1)
                    Return False
                End If
                Threading.Thread.Sleep(1)
            End While


            ProgressPercentage = ProgressPercentage + SeekTemp
        End While

        worker.ReportProgress(100, My.Resources.STR_ComleteUserInterface)

        Return True
    End Function

    ''' <summary>
    ''' Cleared and filled by CreateSaveList, then emptied by SaveItems; SaveData is scratch space
    ''' that both of them use.
    ''' </summary>
    Dim SaveQueue As New Queue(Of Transfer)
    Dim SaveData As Transfer

    ''' <summary>
    ''' The order of entries is the programming order. The bus-mode entry for address 1 comes first,
    ''' then the address-2 entry, then the optional address-3 entry. Example: bus mode plus impulse
    ''' parameters with feedback, not separate, queues (TempAdr1, 2), (TempAdr2, &amp;H40),
    ''' (TempAdr3, 1).
    ''' </summary>
    Private Sub CreateSaveList()
        SaveQueue.Clear()
        If IsSaveBusMode = True Then
            'KF
            SaveData._address = TempAdr1
            SaveData._command = 2
            SaveQueue.Enqueue(SaveData)
        End If
        If IsSaveParameter = True Then

            ' Impulse and non-impulse modes use different command values for address 2. They also
            ' add the address-3 entry with command 1 under different flags: IsSaveFeedback in one
            ' case, IsSaveR in the other.
            If IsImpuls = True Then

                SaveData._address = TempAdr2
                If IsSaveFeedbackSeparate = True Then
                    SaveData._command = 128
                Else
                    SaveData._command = &H40
                End If

                SaveQueue.Enqueue(SaveData)

                If IsSaveFeedback = True Then
                    SaveData._address = TempAdr3
                    SaveData._command = 1
                    SaveQueue.Enqueue(SaveData)
                End If

            Else
                SaveData._address = TempAdr2
                If IsSaveFeedbackSeparate = True Then
                    SaveData._command = 32
                Else
                    SaveData._command = 16
                End If
                SaveQueue.Enqueue(SaveData)

                If IsSaveR = True Then
                    SaveData._address = TempAdr3
                    SaveData._command = 1
                    SaveQueue.Enqueue(SaveData)
                End If

            End If

        End If
    End Sub

    Private Sub SeparateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeparateCheckBox.CheckedChanged
        ' In non-impulse mode this box decides whether the third address is used, so it also shows
        ' or hides its input.
        IsSaveR = SeparateCheckBox.Checked
        Me.SecondAddressLabel.Visible = IsSaveR
        Me.ADDR3UpDown.Visible = IsSaveR
    End Sub

    Private Sub SaveCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCheckBox.CheckedChanged
        IsSaveFeedbackSeparate = SaveCheckBox.Checked
    End Sub

    Private Sub FDCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FDCheckBox.CheckedChanged
        IsSaveParameter = FDCheckBox.Checked
        Me.FDGroupBox.Panel.Enabled = IsSaveParameter
        ' ProgramButton is enabled while at least one of the two options is set.
        Me.ProgramButton.Enabled = (IsSaveBusMode Or IsSaveParameter)

    End Sub
    Private Sub BMCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMCheckBox.CheckedChanged
        IsSaveBusMode = BMCheckBox.Checked
        Me.BMGroupBox.Panel.Enabled = IsSaveBusMode
        Me.ProgramButton.Enabled = (IsSaveBusMode Or IsSaveParameter)
    End Sub

    Private Sub ImpulsRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpulsRadioButton.CheckedChanged
        ' Only one of FeedbackCheckBox and SeparateCheckBox is visible at a time. The hidden one
        ' is unchecked, and its handler then clears its flag and hides the third-address input.
        IsImpuls = ImpulsRadioButton.Checked
        Me.FeedbackCheckBox.Visible = IsImpuls
        Me.SeparateCheckBox.Visible = Not IsImpuls
        If IsImpuls Then
            Me.SeparateCheckBox.Checked = False
            Me.SecondAddressLabel.Text = My.Resources.STR_ImpulsRLabel
        Else
            Me.FeedbackCheckBox.Checked = False
            Me.SecondAddressLabel.Text = My.Resources.STR_SImpulsRLabel
        End If
    End Sub

    Private Sub FeedbackCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeedbackCheckBox.CheckedChanged
        ' Impulse-mode counterpart of SeparateCheckBox; both share the third-address label and
        ' up-down.
        IsSaveFeedback = FeedbackCheckBox.Checked
        Me.SecondAddressLabel.Visible = IsSaveFeedback
        Me.ADDR3UpDown.Visible = IsSaveFeedback
    End Sub
End Class
