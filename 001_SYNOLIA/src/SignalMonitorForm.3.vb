' Runs a device read-out and a verify pass from a form, each on a BackgroundWorker, so the UI
' thread only handles progress and completion events. A start handler locks the inputs, zeroes the
' shared counters and step history, and starts the worker. The read loop then polls up to eight
' steps, turns each device answer into a module ID, checks it against the previous step and
' against running totals, and sets one error bit for each failed step. Progress values carry
' meaning: N*10-2 announces step N, N*10-1 marks it as failed, N*10 reports its module ID, and 83
' to 99 cover three trailing readings. Completion handlers unlock the controls, take the zone
' value from the readings and sound the buzzer on failure.
Partial Friend NotInheritable Class SignalMonitorForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Running total of the _flags values of accepted modules, kept at or below 16 by RunReadLoop;
    ''' a total above 8 sets IsBusy. It is zeroed when a read starts or fails.
    ''' </summary>
    Private SumPrimary As Integer

    Private Sub ShowStepProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' Static, so it keeps its value between progress events: a failure report (N*10-1) sets
        ' it, and the next step report (N*10) uses it up to highlight that step's new list entry.
        Static SelectNext As Boolean = False
        Dim v As Integer = e.ProgressPercentage
        prbStatus.Value = v
        ' Every report after the initial 1 hides the browse button for the rest of the run.
        If v > 1 Then GetBrowseButton.Visible = False
        Select Case v
            Case 1
                lblOSDTxt.Text = StringResources.LookupString(1433262168)
            ' Step-complete reports: UserState is the module ID from RunReadLoop and indexes
            ' Steps, while v \ 10 gives the step number, so 30 becomes step 3.
            Case 10, 20, 30, 40, 50, 60, 70, 80
                lblOSDTxt.Text = String.Format(StringResources.LookupString(1433262080), CStr(v \ 10), Steps(CType(e.UserState, Integer))._label)
                GetChannelList.Items.Add(CStr(v \ 10) & StringResources.LookupString(1433185224) & Steps((CType(e.UserState, Integer)))._title & StringResources.LookupString(1433185224) & Steps((CType(e.UserState, Integer)))._label)
                If SelectNext Then
                    ' StartReading clears the list, and each completed step adds one entry, so
                    ' step N sits at index N-1; a report of 29 followed by 30 selects index 2.
                    GetChannelList.SetSelected((v \ 10) - 1, True)
                End If
                ' Cleared on every step report, so a highlight never carries over to a later step
                ' that had no failure.
                SelectNext = False
            ' Failure reports, sent by RunReadLoop as step*10-1 with the message as UserState.
            Case 9, 19, 29, 39, 49, 59, 69, 79
                SelectNext = True
                lblOSDTxt.Text = CStr(e.UserState)
            ' Covers the step*10-2 notices, the 5 after the start wait, 83 to 99 for the trailing
            ' readings, and 100 for the final or abort message.
            Case Else
                lblOSDTxt.Text = CStr(e.UserState)
        End Select
    End Sub

    Private Sub OnReadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        GetOpenButton.Visible = False
        cbxHardwareGroup.Enabled = True
        numZone.Enabled = True
        GetSaveButton.Enabled = True
        GetResetButton.Enabled = True
        btnZoneLink.Enabled = True
        ' e.Result is the Boolean the DoWork handler returned.
        If e.Result = True Then
            cbxHardwareGroup.Value = CDec(FirstReading)
            ' The zone comes from SecondReading only when the summed _flags went above 8 and the
            ' device gave a positive value; otherwise it falls back to 1.
            If Threading.Interlocked.Read(IsBusy) = True And SecondReading > 0 Then
                numZone.Value = Threading.Interlocked.Read(SecondReading)
            Else
                numZone.Value = 1D
            End If
            UpdateChannelView()
        Else
            ' A failed run drops all partial results, and clearing IsBusy here also hides the zone
            ' controls below.
            GetChannelList.Items.Clear()
            Threading.Interlocked.Exchange(StepCount, 0)
            Threading.Interlocked.Exchange(SumSecondary, 0)
            Threading.Interlocked.Exchange(SumPrimary, 0)
            Threading.Interlocked.Exchange(ThirdReading, 0)
            Threading.Interlocked.Exchange(IsBusy, False)
            ' A 200 ms buzzer pulse marks the failure, and the UI thread blocks for that time.
            DeviceProtocol.Logger.SetBuzzer(True)
            System.Threading.Thread.Sleep(200)
            DeviceProtocol.Logger.SetBuzzer(False)
        End If
        ' The zone input, content panel and label follow IsBusy, so after a failure or a low
        ' _flags total they stay hidden.
        numZone.Visible = CBool(Threading.Interlocked.Read(IsBusy))
        GetContentPanel.Visible = CBool(Threading.Interlocked.Read(IsBusy))
        If numZone.Visible Then
            ' The zone is published only while visible; CByte throws if the value lies outside 0
            ' to 255.
            ResultSink.RaiseSent(CByte(numZone.Value))
        End If
        lblNoZones.Visible = CBool(Threading.Interlocked.Read(IsBusy))

        ' Configuration stays disabled if any step set an error bit or no step was recorded, for
        ' example when the first step already answered 0.
        btnConfPB.Enabled = Not (ErrorFlags > 0 Or StepCount = 0)

        ' StartReading disabled Close so the form cannot be closed mid-run; it is re-enabled last.
        btnClose.Enabled = True
    End Sub

    Private Sub RunReadWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        ' The Boolean from ProgramDevice becomes e.Result, which BackgroundWorker passes to the
        ' RunWorkerCompleted handler on the UI thread.
        e.Result = ProgramDevice(worker)
    End Sub

    Private Sub UpdateProgressLabel(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Dim v As Integer = e.ProgressPercentage
        prbStatus.Value = v
        ' Works like ShowStepProgress but hides the start button and only updates the label,
        ' leaving the channel list alone.
        If v > 1 Then GetStartButton.Visible = False
        Select Case v
            Case 1
                lblOSDTxt.Text = StringResources.LookupString(1433262168)
            Case 10, 20, 30, 40, 50, 60, 70, 80
                ' The step number v \ 10 indexes Steps here, not the module ID carried in
                ' UserState.
                lblOSDTxt.Text = String.Format(StringResources.LookupString(1433262306), CStr(v \ 10), Steps(v \ 10)._label)
            Case Else
                lblOSDTxt.Text = CStr(e.UserState)
        End Select
    End Sub

    Private Sub OnVerifyCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        GetStopButton.Visible = False
        cbxHardwareGroup.Enabled = True
        numZone.Enabled = True
        GetSaveButton.Enabled = True
        GetResetButton.Enabled = True
        btnZoneLink.Enabled = True
        ' Unlike the read completion, this re-enables configuration without checking ErrorFlags or
        ' StepCount.
        btnConfPB.Enabled = True
        If e.Result = False Then
            DeviceProtocol.Logger.SetBuzzer(True)
            System.Threading.Thread.Sleep(200)
            DeviceProtocol.Logger.SetBuzzer(False)
        End If
        btnClose.Enabled = True
    End Sub

    Private Sub StartReading(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Closing stays blocked until a completion handler re-enables it.
        btnClose.Enabled = False

        DeviceProtocol.Logger.SetBuzzer(False)

        ' Validate commits pending edits in the focused control before the inputs are locked.
        Me.Validate()

        cbxHardwareGroup.Enabled = False
        numZone.Enabled = False

        numZone.Visible = False
        GetContentPanel.Visible = False

        GetSaveButton.Enabled = False
        GetResetButton.Enabled = False
        btnZoneLink.Enabled = False
        btnConfPB.Enabled = False

        GetOpenButton.Visible = True
        GetBrowseButton.Visible = True

        GetChannelList.Items.Clear()

        Dim i As Integer


        ' There are eight history slots, one per polled step: RunReadLoop writes slot N-1 for step
        ' N and reads StepHistory(StepCount - 1) as the previous module.
        For i = 0 To &H7
            Threading.Interlocked.Exchange(StepHistory(i), 0)
        Next

        Threading.Interlocked.Exchange(StepCount, 0)
        Threading.Interlocked.Exchange(SumSecondary, 0)
        Threading.Interlocked.Exchange(SumPrimary, 0)
        Threading.Interlocked.Exchange(ThirdReading, 0)
        Threading.Interlocked.Exchange(IsBusy, False)
        ' _isRunning must start False, because the read loop waits for it to read True before
        ' polling any step.
        Threading.Interlocked.Exchange(_isRunning, False)
        Threading.Interlocked.Exchange(ErrorFlags, 0)

        ' The device address for this run is copied from FirstReading before the worker starts,
        ' since the worker overwrites FirstReading later.
        Threading.Interlocked.Exchange(DeviceId, FirstReading)

        UpdateChannelView()

        ' RunWorkerAsync throws InvalidOperationException if this worker is still running.
        GetLoadWorker.RunWorkerAsync()
    End Sub

    Private Function RunReadLoop(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim r As SYNOLIA.SignalDataSet.HardwareSignalTypesRow

        Dim nextStep As Integer = 1

        Dim gotCCC As Boolean = False
        Dim gotTT As Boolean = False
        Dim thisJunctionModuleID As Integer
        ' Command &H0 is sent first, again on every timeout and once more at the end of a full
        ' run.
        Dim command As Byte = &H0

        EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)

        worker.ReportProgress(nextStep)

        Dim pana As DateTime = Now()
        Dim timeoutA As DateTime = pana.AddMinutes(5)  '5 minutes time out


        ' Polls every millisecond until _isRunning reads True; cancellation or the five-minute
        ' deadline ends the read with False and a 100 report.
        While Threading.Interlocked.Read(_isRunning) <> True
            If worker.CancellationPending = False Then
                If Now() > timeoutA Then
                    worker.ReportProgress(100, StringResources.LookupString(1433146029))
                    Threading.Interlocked.Exchange(_isRunning, False)
                    Return False
                Else
                    System.Threading.Thread.Sleep(1)
                End If
            Else

                worker.ReportProgress(100, StringResources.LookupString(1433181880))

                Threading.Interlocked.Exchange(_isRunning, False)
                Return False
            End If
        End While

        ' Cleared again, so the flag is False while the steps run.
        Threading.Interlocked.Exchange(_isRunning, False)

        worker.ReportProgress(5, StringResources.LookupString(1433262303))

        ' &HDF goes out for the first step only; after each step the command becomes &HFF.
        command = &HDF

        For nextStep = 1 To 8
            If worker.CancellationPending = False Then

                System.Threading.Thread.Sleep(250)
                ' Each step writes the command and then waits for the device value to differ from
                ' it; 250 ms pauses separate the write from the last exchange and from the first
                ' poll.
                EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)


                System.Threading.Thread.Sleep(250)

                ' Progress step*10-2, such as 18 for step 2, shows the reading-step text.
                worker.ReportProgress((nextStep * 10) - 2, String.Format(StringResources.LookupString(1433262251), nextStep))

                Dim paniikki As DateTime = Now()
                Dim timeoutC As DateTime = paniikki.AddSeconds(3)  '3 second time out
                ' Polls every millisecond while the device still returns the command; after 3
                ' seconds &H0 is sent and the read fails.
                While EncoderBoard.getJunctionCurrentHW(DeviceId, Channel) = command
                    If Now() > timeoutC Then
                        worker.ReportProgress(100, String.Format(StringResources.LookupString(1433262258), nextStep))
                        EncoderBoard.sendJunctionCurrentHW(DeviceId, &H0, Channel)
                        Return False
                    Else
                        System.Threading.Thread.Sleep(1)
                    End If
                End While

                Dim modul As Integer = EncoderBoard.getJunctionCurrentHW(DeviceId, Channel)

                ' An answer of 0 ends step processing: gotTT is never cleared, so every later step
                ' skips recording, counting and its N*10 report, and StepCount stays at the number
                ' of steps before the first 0.
                If modul = &H0 Then
                    Threading.Interlocked.Exchange(gotTT, True)
                End If

                If Not Threading.Interlocked.Read(gotTT) Then
                    ' A missing hardware row gives module ID 0; otherwise the soft pin rows that
                    ' match the answer decide. CByte throws for answers outside 0 to 255.
                    r = GetSignalData.GetHardwareEffectPinsTable.gethstByID(CByte(modul))
                    If r Is Nothing Then
                        thisJunctionModuleID = 0
                    Else
                        Select Case GetSignalData.GetSoftSignalPinsTable.Select(String.Format(StringResources.LookupString(1433262438), modul.ToString()) _
                                                    ).Length()
                            Case Is = 0
                                thisJunctionModuleID = 0
                            Case Is = 1
                                thisJunctionModuleID = CInt(GetSignalData.GetSoftSignalPinsTable.Select(String.Format(StringResources.LookupString(1433262438), modul.ToString()))(0)(StringResources.LookupString(1433156550)).ToString)
                            Case Else
                                ' Several rows share this answer, so a second filter that adds
                                ' ItemFilter is tried; if it matches nothing, the first broad
                                ' match is used.
                                Dim m As Integer = GetSignalData.GetSoftSignalPinsTable.Select(String.Format(StringResources.LookupString(1433262415), modul.ToString(), ItemFilter)).Length

                                If m = 0 Then
                                    thisJunctionModuleID = CInt(GetSignalData.GetSoftSignalPinsTable.Select(String.Format(StringResources.LookupString(1433262438), modul.ToString()))(0)(StringResources.LookupString(1433156550)).ToString)
                                Else
                                    thisJunctionModuleID = CInt(GetSignalData.GetSoftSignalPinsTable.Select(String.Format(StringResources.LookupString(1433262415), modul.ToString(), ItemFilter))(0)(StringResources.LookupString(1433156550)).ToString)
                                End If
                        End Select
                    End If

                    ' ID 0 falls to the final Else, which flags the step with its own message but
                    ' still records it.
                    If (thisJunctionModuleID > 0) Then
                        If (Steps(thisJunctionModuleID)._isVisible) Then

                            gotCCC = False
                            ' A visible module is flagged when it comes first, or when the
                            ' previous step's module is not enabled.
                            If Threading.Interlocked.Read(StepCount) = 0 Then
                                ' gotCCC is cleared for each visible module, so only modules
                                ' that fail the check are flagged.
                                Threading.Interlocked.Exchange(gotCCC, True)
                            Else

                                If Not (Steps(StepHistory(StepCount - 1))._isEnabled) Then
                                    Threading.Interlocked.Exchange(gotCCC, True)
                                End If
                            End If

                            If Threading.Interlocked.Read(gotCCC) = True Then
                                ' Each failed step sets bit nextStep-1, so step 3 ORs in 4; the
                                ' 2000 ms sleep holds the worker while the message stays on the
                                ' label.
                                Threading.Interlocked.Exchange(ErrorFlags, ErrorFlags Or CLng(2 ^ (nextStep - 1)))
                                ' Progress step*10-1 sets ShowStepProgress to highlight this
                                ' step's entry when the step*10 report follows.
                                worker.ReportProgress(nextStep * 10 - 1, String.Format(StringResources.LookupString(1433262369), nextStep))

                                System.Threading.Thread.Sleep(2000)
                            End If
                        End If

                        ' These checks are independent, so one step can post several failure
                        ' messages, each with a 2 s pause. An unlocked module fails after a
                        ' default one; the first step is exempt because StepCount is 0.
                        If (Not (Steps(thisJunctionModuleID)._isLocked)) AndAlso (StepCount > 0) Then
                            If (Steps(StepHistory(StepCount - 1))._isDefault) Then
                                Threading.Interlocked.Exchange(ErrorFlags, ErrorFlags Or CLng(2 ^ (nextStep - 1)))
                                worker.ReportProgress(nextStep * 10 - 1, String.Format(StringResources.LookupString(1433262567), nextStep))

                                System.Threading.Thread.Sleep(2000)
                            End If
                        End If

                        ' Both totals are capped at 16. If either is already 16 or more, or adding
                        ' this module's _address and _flags would push either past 16, the step is
                        ' flagged and neither total changes. For example, SumSecondary 12 plus an
                        ' _address of 5 gives 17, so the step fails and SumSecondary stays 12.
                        If Threading.Interlocked.Read(SumSecondary) < 16 Then

                            If Threading.Interlocked.Read(SumPrimary) < 16 Then


                                If (Threading.Interlocked.Read(SumSecondary + Steps(thisJunctionModuleID)._address) <= 16) And (Threading.Interlocked.Read(SumPrimary + Steps(thisJunctionModuleID)._flags) <= 16) Then
                                    System.Threading.Interlocked.Exchange(SumSecondary, SumSecondary + Steps(thisJunctionModuleID)._address)
                                    System.Threading.Interlocked.Exchange(SumPrimary, SumPrimary + Steps(thisJunctionModuleID)._flags)

                                Else

                                    Threading.Interlocked.Exchange(ErrorFlags, ErrorFlags Or CLng(2 ^ (nextStep - 1)))
                                    worker.ReportProgress(nextStep * 10 - 1, String.Format(StringResources.LookupString(1433262500), nextStep))

                                    System.Threading.Thread.Sleep(2000)

                                End If
                            Else

                                Threading.Interlocked.Exchange(ErrorFlags, ErrorFlags Or CLng(2 ^ (nextStep - 1)))
                                worker.ReportProgress(nextStep * 10 - 1, String.Format(StringResources.LookupString(1433262688), nextStep))

                                System.Threading.Thread.Sleep(2000)
                            End If
                        Else
                            Threading.Interlocked.Exchange(ErrorFlags, ErrorFlags Or CLng(2 ^ (nextStep - 1)))
                            worker.ReportProgress(nextStep * 10 - 1, String.Format(StringResources.LookupString(1433262627), nextStep))

                            System.Threading.Thread.Sleep(2000)
                        End If
                    Else
                        Threading.Interlocked.Exchange(ErrorFlags, ErrorFlags Or CLng(2 ^ (nextStep - 1)))
                        worker.ReportProgress(nextStep * 10 - 1, String.Format(StringResources.LookupString(1433262822), nextStep))

                        System.Threading.Thread.Sleep(2000)
                    End If

                    ' Recorded even when flagged or when the ID is 0, so StepHistory and StepCount
                    ' stay aligned with the list entries.
                    Threading.Interlocked.Exchange(StepHistory(nextStep - 1), thisJunctionModuleID)

                    System.Threading.Interlocked.Increment(StepCount)

                    ' Recomputed after each step from the _flags total; above 8, the completion
                    ' handler takes the zone from SecondReading and shows the zone controls.
                    If Threading.Interlocked.Read(SumPrimary) > 8 Then
                        Threading.Interlocked.Exchange(IsBusy, True)
                    Else
                        Threading.Interlocked.Exchange(IsBusy, False)
                    End If

                    ' UserState carries the module ID that ShowStepProgress uses to index Steps.
                    worker.ReportProgress(nextStep * 10, CInt(thisJunctionModuleID))
                End If

                ' Set even after a 0 answer, so later steps keep sending &HFF.
                command = &HFF
            Else
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Threading.Interlocked.Exchange(_isRunning, False)
                Return False
            End If
        Next

        ' After the loop finishes, nextStep holds 9, which the 83 and 98 messages format.
        System.Threading.Thread.Sleep(250)
        EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)


        System.Threading.Thread.Sleep(250)

        worker.ReportProgress(83, String.Format(StringResources.LookupString(1433262805), nextStep))

        pana = Now()
        timeoutA = pana.AddMilliseconds(3000)  '3 second timeout


        ' The same wait as in the steps, and cancellation is also honoured; a timeout sends &H0
        ' and fails with a shared message.
        While EncoderBoard.getJunctionCurrentHW(DeviceId, Channel) = command
            If worker.CancellationPending = False Then
                If Now() > timeoutA Then
                    worker.ReportProgress(100, StringResources.LookupString(1433251001))
                    EncoderBoard.sendJunctionCurrentHW(DeviceId, &H0, Channel)
                    Return False
                Else
                    System.Threading.Thread.Sleep(1)
                End If
            Else
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Threading.Interlocked.Exchange(_isRunning, False)
                Return False
            End If
        End While

        ' The answer to the first trailing &HFF becomes FirstReading, which the read completion
        ' loads into cbxHardwareGroup and the next StartReading uses as DeviceId.
        Threading.Interlocked.Exchange(FirstReading, EncoderBoard.getJunctionCurrentHW(DeviceId, Channel))

        worker.ReportProgress(85, String.Format(StringResources.LookupString(1433262780), Threading.Interlocked.Read(FirstReading)))

        command = &HFF

        System.Threading.Thread.Sleep(250)
        EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)

        System.Threading.Thread.Sleep(250)

        worker.ReportProgress(88, StringResources.LookupString(1433262751))

        pana = Now()
        timeoutA = pana.AddMilliseconds(3000)  '3 second timeout


        While EncoderBoard.getJunctionCurrentHW(DeviceId, Channel) = command
            If worker.CancellationPending = False Then
                If Now() > timeoutA Then
                    worker.ReportProgress(100, StringResources.LookupString(1433251001))
                    EncoderBoard.sendJunctionCurrentHW(DeviceId, &H0, Channel)
                    Return False
                Else
                    System.Threading.Thread.Sleep(1)
                End If
            Else
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Threading.Interlocked.Exchange(_isRunning, False)
                Return False
            End If
        End While

        ' The second reading is the zone value used when IsBusy is set.
        Threading.Interlocked.Exchange(SecondReading, EncoderBoard.getJunctionCurrentHW(DeviceId, Channel))


        worker.ReportProgress(90, String.Format(StringResources.LookupString(1433262950), Threading.Interlocked.Read(SecondReading)))


        command = &HFF

        System.Threading.Thread.Sleep(250)
        EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)

        System.Threading.Thread.Sleep(250)

        worker.ReportProgress(98, String.Format(StringResources.LookupString(1433262921), nextStep))

        pana = Now()
        timeoutA = pana.AddMilliseconds(3000)  '3 second timeout


        While EncoderBoard.getJunctionCurrentHW(DeviceId, Channel) = command
            If worker.CancellationPending = False Then
                If Now() > timeoutA Then
                    worker.ReportProgress(100, StringResources.LookupString(1433251001))
                    EncoderBoard.sendJunctionCurrentHW(DeviceId, &H0, Channel)
                    Return False
                Else
                    System.Threading.Thread.Sleep(1)
                End If
            Else
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Threading.Interlocked.Exchange(_isRunning, False)
                Return False
            End If
        End While

        ' The third reading is stored and shown with progress 99.
        Threading.Interlocked.Exchange(ThirdReading, EncoderBoard.getJunctionCurrentHW(DeviceId, Channel))


        worker.ReportProgress(99, String.Format(StringResources.LookupString(1433262892), Threading.Interlocked.Read(ThirdReading)))


        command = &HFF

        System.Threading.Thread.Sleep(250)
        ' A closing &HFF followed by &H0 leaves the device with the command the loop began with.
        EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)

        System.Threading.Thread.Sleep(250)

        command = &H0
        EncoderBoard.sendJunctionCurrentHW(DeviceId, command, Channel)

        System.Threading.Thread.Sleep(250)


        ' Picks the final message from three outcomes: any error bit set, IsBusy clear with a
        ' positive second reading, or everything else.
        If Threading.Interlocked.Read(ErrorFlags) > 0 Then
            worker.ReportProgress(100, StringResources.LookupString(1433262858))
        Else
            If (Threading.Interlocked.Read(IsBusy) = False) And (Threading.Interlocked.Read(SecondReading) > 0) Then
                worker.ReportProgress(100, StringResources.LookupString(1433263045))
            Else
                worker.ReportProgress(100, StringResources.LookupString(1433262978))
            End If
        End If


        ' True means the exchange finished, not that every step passed; ErrorFlags carries the
        ' per-step failures to the completion handler.
        Return True

    End Function

    Private Sub StartVerify(ByVal sender As System.Object, ByVal e As System.EventArgs)

        btnClose.Enabled = False

        DeviceProtocol.Logger.SetBuzzer(False)

        Me.Validate()

        ' A verify is refused when IsBusy is set and the first two readings are equal; the handler
        ' returns before any input is locked.
        If Threading.Interlocked.Read(IsBusy) = True And FirstReading = SecondReading Then
            MsgBox(StringResources.LookupString(1433260842), MsgBoxStyle.Exclamation, StringResources.LookupString(1433260830))
            Exit Sub
        End If

        cbxHardwareGroup.Enabled = False
        numZone.Enabled = False

        GetSaveButton.Enabled = False
        GetResetButton.Enabled = False
        btnZoneLink.Enabled = False
        btnConfPB.Enabled = False

        ' Shows the buttons that UpdateProgressLabel and OnVerifyCompleted hide as the verify
        ' advances and ends.
        GetStopButton.Visible = True
        GetStartButton.Visible = True

        ' Only _isRunning and ErrorFlags are reset; StepHistory, StepCount and the totals from the
        ' last read are kept.
        Threading.Interlocked.Exchange(_isRunning, False)
        Threading.Interlocked.Exchange(ErrorFlags, 0)

        bwVerify.RunWorkerAsync()
    End Sub

End Class
