' Runs a device programming sequence from a user control. The Program button records the address
' and a baud-rate code, then a BackgroundWorker runs the handshake off the UI thread. The worker
' writes to the device cell and waits for the user to press Continue. It then sends the baud-rate
' code and polls the cell for &HFF followed by 0. Progress reports carry status text back to the
' UI, completion re-enables the controls, and pgmStatus is the flag passed between the Continue
' button and the worker.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Threading


Public NotInheritable Class ProgrammerForm
  Inherits UserControl

  Private ADDR1 As Byte
  Private Product As Byte
  Private BaudRate As Byte
  Private WithEvents SX As New DeviceProtocol.SxDevice
  Private pgmStatus As Boolean = False
  Private RFPWR As New ByteNotifier
  ''' <summary>
  ''' Multicast delegate built by AddStateListener and RemoveStateListener; it is Nothing when no
  ''' listeners remain.
  ''' </summary>
  Private stateListeners As StateChangedHandler

  Public Delegate Sub StateChangedHandler(ByVal ADDR1 As Byte, ByVal Product As Byte)

  ''' <summary>
  ''' Synchronized locks on this instance, so concurrent Combine and Remove calls cannot overwrite
  ''' each other's result.
  ''' </summary>
  <MethodImpl(MethodImplOptions.Synchronized)>
  Public Sub AddStateListener(ByVal handler As StateChangedHandler)
    stateListeners = CType([Delegate].Combine(stateListeners, handler), StateChangedHandler)
  End Sub

  <MethodImpl(MethodImplOptions.Synchronized)>
  Public Sub RemoveStateListener(ByVal handler As StateChangedHandler)
    stateListeners = CType([Delegate].Remove(stateListeners, handler), StateChangedHandler)
  End Sub

  Private Sub ProgrammerForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ResetControls()
  End Sub

  Public Sub ResetControls()
    ReleaseCheckBox.Checked = False
    ADDR1UpDown.Value = 0
    StatusLabel.Text = "Status:"
    ProgramProgressBar.Value = 0
  End Sub

  Private Sub ProgramBackgroundWorker_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork
    Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
    e.Result = programm(worker)
  End Sub

  Private Sub ProgramBackgroundWorker_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
    Dim percent As Integer = e.ProgressPercentage
    ProgramProgressBar.Value = percent
    ' The worker reports 2 right after clearing the device cell, which is when the user must press
    ' Continue; any other percent shows the message passed as UserState.
    Select Case percent
      Case 1, 2
        StatusLabel.Text = "Ready to Program..."
        ContinueButton.Visible = True
      Case 51
        StatusLabel.Text = "Programmer is Ready..."
        ContinueButton.Visible = True
      Case Else
        StatusLabel.Text = CStr(e.UserState)
    End Select
  End Sub

  Private Sub ProgramBackgroundWorker_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted
    ' Timeouts return False rather than throwing, so their message from ProgressChanged stays on
    ' the label; only an exception replaces it here.
    If e.Error IsNot Nothing Then
      StatusLabel.Text = "Programming did not complete: " & e.Error.Message
      ContinueButton.Visible = False
    End If
    ResetButton.Enabled = True
    ReleaseCheckBox.Enabled = True
    ADDR1UpDown.Enabled = True
    ProgramButton.Enabled = True
  End Sub

  Private Sub ResetButton_Click(sender As System.Object, e As System.EventArgs) Handles ResetButton.Click
    ResetControls()
  End Sub

  Private Sub ADDR1UpDown_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
    ' Convert.ToByte throws if the up-down value falls outside 0 to 255.
    ADDR1 = Convert.ToByte(ADDR1UpDown.Value)
    RFPWR.RaiseReceived(ADDR1)
  End Sub

  Private Sub Programming_BEQ(sender As System.Object, e As System.EventArgs) Handles ProgramButton.Click
    Me.Validate()

    'disable the programming controls until programming is complete.
    ResetButton.Enabled = False
    ReleaseCheckBox.Enabled = False
    ADDR1UpDown.Enabled = False
    ProgramButton.Enabled = False

    ' 1 is the normal code and 2 is used when ReleaseCheckBox is checked; the worker writes this
    ' value as the bootload start pulse.
    BaudRate = 1
    If ReleaseCheckBox.Checked Then
      BaudRate = 2
    End If

    ' Cleared before starting so that an earlier Continue press cannot skip the wait in programm.
    Interlocked.Exchange(pgmStatus, False)
    ProgramBackgroundWorker.RunWorkerAsync()

  End Sub

  Private Sub ContinueButton_Click(sender As System.Object, e As System.EventArgs) Handles ContinueButton.Click
    Interlocked.Exchange(pgmStatus, True)
    ContinueButton.Visible = False
  End Sub

  Private Function programm(ByVal worker As BackgroundWorker) As Boolean
    SX.WriteCellReversed(ADDR1, 0, 1)
    worker.ReportProgress(2)

    ' The user has five minutes to press Continue; the loop checks the flag about once per
    ' millisecond.
    Dim waitTime As Date = Now.AddMinutes(5)
    While Volatile.Read(pgmStatus) <> True
      If (Now > waitTime) Then
        'programming timed out... did not receieve GO command from user.
        worker.ReportProgress(100, "ACTION TIMED OUT. Programming did not complete!")
        Interlocked.Exchange(pgmStatus, False)
        Return False
      End If
      Thread.Sleep(1)
    End While

    ' Cleared again so the flag starts false on the next run.
    Interlocked.Exchange(pgmStatus, False)
    worker.ReportProgress(50, "Downloading Programmer...")
    'Now send the bootload start pulse
    SX.WriteCellReversed(ADDR1, BaudRate, 1)
    waitTime = Now.AddMilliseconds(10000)
    ' The device must first show &HFF and then return to 0, each within its own 10-second limit;
    ' on either timeout the cell is written back to 0 before returning False.
    While (SX.PeekCell(ADDR1, 1) <> &HFF)
      If (Now > waitTime) Then
        worker.ReportProgress(100, "!! Programmer Response Period Has Timed Out !!")
        SX.WriteCellReversed(ADDR1, 0, 1)
        Return False
      End If
      Thread.Sleep(1)
    End While
    waitTime = Now.AddMilliseconds(10000)
    While (SX.PeekCell(ADDR1, 1) <> 0)
      If (Now > waitTime) Then
        worker.ReportProgress(100, "!! Programmer Response Period Has Timed Out !!")
        SX.WriteCellReversed(ADDR1, 0, 1)
        Return False
      End If
      Thread.Sleep(1)
    End While

    worker.ReportProgress(100, "Programming Complete.")
    Return True
  End Function

End Class
