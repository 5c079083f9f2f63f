' Runs a two-stage cell-write handshake with a device through SxDevice, using a BackgroundWorker
' so the form stays responsive. ProgramButton copies the checkbox choice into step and protection
' fields, and DoWork reads these together with the two addresses. ProgressChanged and
' RunWorkerCompleted update the label, progress bar and controls on the UI thread. The mStop flag
' is the only link between the Continue button and the worker: the worker waits until Continue
' sets it, then clears it. The input controls stay disabled from the start of a run until the
' worker completes.
Imports ComponentFactory.Krypton.Toolkit
Imports AC.ExtendedRenderer.Toolkit
Imports System.ComponentModel
Imports System.Threading

Public Class DeviceProgrammerForm

  ''' <summary>
  ''' Mirror the two up-down controls and are read by the worker thread.
  ''' </summary>
  Private mAddress1 As Byte
  Private mAddress2 As Byte

  ''' <summary>
  ''' Set before each run. With the release box checked, mStep1 is 4 and mReleaseProtection is 1;
  ''' otherwise they are 2 and 0.
  ''' </summary>
  Private mReleaseProtection As Byte
  Private mStep1 As Byte

  Private WithEvents SX As DeviceProtocol.SxDevice = New DeviceProtocol.SxDevice

  ''' <summary>
  ''' Set True by Continue and put back to False by the worker after each wait, so one press
  ''' releases exactly one wait.
  ''' </summary>
  Private mStop As Boolean = False


#Region " RAISEEVENT CLASS MESSAGE"

  Private mNotifier As ByteNotifier = New ByteNotifier

  Public Delegate Sub StateChangedHandler(ByVal DownloadOK As Byte, ByVal RUN As Byte)
  Public Event StateChanged As StateChangedHandler


#End Region

#Region " PROGRAM BUTTONS "

  Private Sub ADDR1UpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
    mAddress1 = Convert.ToByte(ADDR1UpDown.Value)

    ' Keeps address 2 one above address 1, capped at the control's maximum; for example, 10 gives
    ' 11. Setting Value also fires ADDR2UpDown_ValueChanged, which updates mAddress2.
    ADDR2UpDown.Value = Math.Min(mAddress1 + 1, ADDR2UpDown.Maximum)
    mNotifier.RaiseReceived(mAddress1)
  End Sub

  Private Sub ADDR2UpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADDR2UpDown.ValueChanged
    mAddress2 = Convert.ToByte(ADDR2UpDown.Value)

    mNotifier.RaiseSent(mAddress2)
  End Sub


  Private Sub ProgramButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramButton.Click
    Me.Validate()

    ResetButton.Enabled = False
    ReleaseCheckBox.Enabled = False
    ADDR1UpDown.Enabled = False
    ADDR2UpDown.Enabled = False
    ProgramButton.Enabled = False

    'STEP1
    mStep1 = 2
    mReleaseProtection = 0
    If ReleaseCheckBox.Checked Then
      mStep1 = 4
      mReleaseProtection = 1
    End If


    ' Clears any earlier Continue press, so the first wait in DoWork does not pass at once.
    Interlocked.Exchange(mStop, False)
    ProgramBackgroundWorker.RunWorkerAsync()

  End Sub

  Private Sub ContinueButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinueButton.Click
    Interlocked.Exchange(mStop, True)
    ContinueButton.Visible = False
  End Sub

#End Region

  Private Sub DeviceProgrammerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ResetInputs()


  End Sub

  Public Sub ResetInputs()
    ReleaseCheckBox.Checked = False
    ADDR1UpDown.Value = 0
    ADDR2UpDown.Value = 1

    StatusLabel.Text = "Status:"
    ProgramProgressBar.Value = 0
  End Sub

#Region " BACKGROUND WORKER "

  Private Sub ProgramBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork
    Dim backgroundUS As BackgroundWorker = CType(sender, BackgroundWorker)
    e.Result = DoWork(backgroundUS)

  End Sub

  Private Sub ProgramBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
    Dim progress As Integer = e.ProgressPercentage
    ProgramProgressBar.Value = progress

    ' Progress values 1, 2 and 51 mark the points where DoWork waits for the user, so Continue is
    ' shown. Any other value carries its status text in UserState.
    Select Case progress

      Case 1, 2
        StatusLabel.Text = "Erase scanner Setting"
        ContinueButton.Visible = True

      Case 51
        StatusLabel.Text = "Setting scanner Block ID "
        ContinueButton.Visible = True

      Case Else
        StatusLabel.Text = e.UserState
    End Select
  End Sub

#Region " THREAD WHEN FINISH "

  Private Sub ProgramBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted
    ResetButton.Enabled = True
    ReleaseCheckBox.Enabled = True
    ADDR1UpDown.Enabled = True
    ADDR2UpDown.Enabled = True
    ProgramButton.Enabled = True

    ' Only exceptions thrown out of DoWork arrive here. Timeouts return False and report their own
    ' text at progress 100.
    If e.Error IsNot Nothing Then
      StatusLabel.Text = "FAIL>[" & e.Error.Message & "]"
    End If

  End Sub

  Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
    ResetInputs()
  End Sub
#End Region

#Region " DO WORK BACKGROUND "

  Private Function DoWork(ByVal backgroundUS As BackgroundWorker) As Boolean
    ' With release on, the first-stage percentages are halved because the run has two stages.
    ' Write-only mode reports 2, 50 and 100; release mode reports 1, 25, 51, 75 and 100.
    Dim myNoti As Integer = 1
    If (mReleaseProtection > 0) Then myNoti = 2

    SX.WriteCellReversed(mAddress1, 0, 1)
    backgroundUS.ReportProgress(2 \ myNoti)

    ' Waits up to five minutes for Continue, checking the flag about every millisecond.
    Dim ListTime As DateTime = Now.AddMinutes(5)

    While mStop <> True
      If Now > ListTime Then


        backgroundUS.ReportProgress(100, "FAIL>[Time out]")
        Interlocked.Exchange(mStop, False)
        Return False
      Else
        Threading.Thread.Sleep(1)
      End If
    End While

    Interlocked.Exchange(mStop, False)

    backgroundUS.ReportProgress(50 \ myNoti, "Transfer")

    'STEP 1
    SX.WriteCellReversed(mAddress1, mStep1, 1)

    ' After the step value is written, the device should acknowledge by setting cell 1 to &HFF and
    ' then clearing it to 0. Each phase has a ten-second limit, and on timeout the cell is written
    ' back to 0.
    ListTime = Now.AddMilliseconds(10000)
    While SX.PeekCell(mAddress1, 1) <> &HFF
      If Now > ListTime Then
        backgroundUS.ReportProgress(100, "WRITED > FAIL | Time Out|")
        SX.WriteCellReversed(mAddress1, 0, 1)
        Return False
      Else
        Threading.Thread.Sleep(1)
      End If
    End While

    ListTime = Now.AddMilliseconds(10000)
    While SX.PeekCell(mAddress1, 1) <> &H0
      If Now > ListTime Then
        backgroundUS.ReportProgress(100, "WRITED > FAIL | Time Out|")
        SX.WriteCellReversed(mAddress1, 0, 1)
        Return False
      Else
        Threading.Thread.Sleep(1)
      End If
    End While

    'STOP HERE IF WRITE STATE ONLY
    If myNoti = 1 Then
      ' Without release protection the run ends after address 1.
      backgroundUS.ReportProgress(100, "WRITED comleted.")
      Return True
    End If

    'SCANNER WILL GOTO SLEEP MODE, AFTER THAT IT DOING IS ERASED BLOCKS SETTING --.
    SX.WriteCellReversed(mAddress2, 0, 1)
    ' Pauses one second after clearing address 2, then reports 51 so that Continue is shown again.
    Threading.Thread.Sleep(1000)
    backgroundUS.ReportProgress(51)

    ListTime = Now.AddMinutes(5)

    'WAITING
    While mStop <> True
      If Now > ListTime Then
        backgroundUS.ReportProgress(100, "FAIL>[Time out]")
        Interlocked.Exchange(mStop, False)
        Return False
      Else
        Threading.Thread.Sleep(1)
      End If
    End While

    Interlocked.Exchange(mStop, False)
    backgroundUS.ReportProgress(75, "Transfer")

    'SET BLOCKS ERASED SETTING
    SX.WriteCellReversed(mAddress2, mReleaseProtection, 1)

    ' Same handshake as for address 1, now on address 2, with mReleaseProtection as the value
    ' written.
    ListTime = Now.AddMilliseconds(10000)
    While SX.PeekCell(mAddress2, 1) <> &HFF
      If Now > ListTime Then
        backgroundUS.ReportProgress(100, "WRITED > FAIL | Time Out|")
        SX.WriteCellReversed(mAddress2, 0, 1)
        Return False
      Else
        Threading.Thread.Sleep(1)
      End If
    End While

    ListTime = Now.AddMilliseconds(10000)
    While SX.PeekCell(mAddress2, 1) <> &H0
      If Now > ListTime Then
        backgroundUS.ReportProgress(100, "WRITED > FAIL | Time Out|")
        SX.WriteCellReversed(mAddress2, 0, 1)
        Return False
      Else
        Threading.Thread.Sleep(1)
      End If
    End While

    backgroundUS.ReportProgress(100, "WRITED comleted.")
    Return True

  End Function
#End Region

#End Region


End Class
