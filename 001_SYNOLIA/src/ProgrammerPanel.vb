' A panel that writes a chosen address and a mode byte through a device object on a background
' worker, pausing for the user in between and then polling the device for a reply.
' ProgramButton_Click locks the inputs, works out the mode byte and starts the worker. LoadSetting
' runs on the worker thread, while ProgressChanged and RunWorkerCompleted update the label, the
' progress bar and the buttons on the UI thread. The _Abort flag is the only signal from the UI
' into the worker: the Continue button sets it, and LoadSetting clears it again after each wait.
Imports System.ComponentModel

Public NotInheritable Class ProgrammerPanel

#Region " Private "

  ''' <summary>
  ''' Addresse
  ''' </summary>
  ''' <remarks></remarks>
  Private _addressWork As Byte

  ''' <summary>
  ''' Status
  ''' </summary>
  ''' <remarks></remarks>
  Private _statusWork As Byte

  ''' <summary>
  ''' Status
  ''' </summary>
  ''' <remarks></remarks>
  Private _systemWork As Byte

  ''' <summary>
  ''' Kommunikationsmodul
  ''' </summary>
  ''' <remarks></remarks>
  Private WithEvents SX As DeviceProtocol.SxDevice = New DeviceProtocol.SxDevice

  ''' <summary>
  ''' Variable, mit der das Warten beendet wird
  ''' </summary>
  ''' <remarks></remarks>
  Private _Abort As Boolean = False

  Private _GA As New ByteNotifier

#End Region

#Region " Events "

  Public Delegate Sub StatusChangedHandler(ByVal newaction As Byte, ByVal newaddress As Byte)

  ''' <summary>
  ''' Weitere Aktion
  ''' </summary>
  ''' <remarks></remarks>
  Public Event NewAction As StatusChangedHandler

#End Region

#Region " Public Sub "

  Private Sub ProgramControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Me.ResetControls()

  End Sub

  ''' <summary>
  ''' Called on load and by the Reset button. It restores the default mode, address, label and bar,
  ''' but leaves the Continue button's visibility unchanged.
  ''' </summary>
  Public Sub ResetControls()

    Me.ArnoldRadioButton.Checked = True
    Me.ADDR1UpDown.Value = 0
    Me.StatusLabel.Text = "Bereit"
    Me.ProgramProgressBar.Value = 0

  End Sub

#End Region

#Region " Backgroundworker "

  ''' <summary>
  ''' Einstellungen laden
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ProgramBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork

    Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)

    e.Result = Me.LoadSetting(worker)

  End Sub

  ''' <summary>
  ''' Progress codes come from LoadSetting: 2 shows the Continue button, while 50 and 100 take their
  ''' label text from UserState.
  ''' </summary>
  Private Sub ProgramBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged

    Dim State As Integer = e.ProgressPercentage

    Me.ProgramProgressBar.Value = State

    Select Case State

      Case 1, 2
        Me.StatusLabel.Text = "Start..."
        Me.ContinueButton.Visible = True

      Case 51
        Me.StatusLabel.Text = "Bereit"
        Me.ContinueButton.Visible = True

      Case Else
        Me.StatusLabel.Text = CStr(e.UserState)

    End Select

  End Sub

  ''' <summary>
  ''' Runs whether LoadSetting returned or threw. It re-enables every input that ProgramButton_Click
  ''' disabled, and on an error shows the exception text instead of the last progress message.
  ''' </summary>
  Private Sub ProgramBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted

    If e.Error IsNot Nothing Then
      Me.StatusLabel.Text = e.Error.Message
      Me.ContinueButton.Visible = False
    End If

    Me.ArnoldRadioButton.Enabled = True
    Me.MaerklinRadioButton.Enabled = True
    Me.ResetButton.Enabled = True
    Me.ADDR1UpDown.Enabled = True
    Me.ProgramButton.Enabled = True

  End Sub

#End Region

#Region " Loader "

  ''' <summary>
  ''' Zuruecksetzen
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click

    Me.ResetControls()

  End Sub

  ''' <summary>
  ''' Adresse aendern
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ADDR1UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADDR1UpDown.ValueChanged

    ' Convert.ToByte rounds a fractional value and throws OverflowException above 255. The worker
    ' reads this field later, and the field cannot change meanwhile because the control stays
    ' disabled during a run.
    Me._addressWork = Convert.ToByte(Me.ADDR1UpDown.Value)
    Me._GA.RaiseReceived(Me._addressWork)

  End Sub

  ''' <summary>
  ''' Adresse schalten
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ProgramButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramButton.Click

    Me.Validate()
    Me.ArnoldRadioButton.Enabled = False
    Me.MaerklinRadioButton.Enabled = False
    Me.ResetButton.Enabled = False
    Me.ADDR1UpDown.Enabled = False
    Me.ProgramButton.Enabled = False

    ' Example: Arnold checked gives 2 and Maerklin checked gives 4. If neither is checked the byte
    ' stays 0; if both were somehow checked, the later line would win with 4.
    Me._statusWork = 0
    If Me.ArnoldRadioButton.Checked Then Me._statusWork = 2
    If Me.MaerklinRadioButton.Checked Then Me._statusWork = 4

    ' Clears a press left over from an earlier run, which would otherwise end the first wait at
    ' once.
    Threading.Interlocked.Exchange(Me._Abort, False)
    Me.ProgramBackgroundWorker.RunWorkerAsync()

  End Sub

  Private Sub ContinueButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinueButton.Click

    ' Ends the first wait in LoadSetting, which polls this flag.
    Threading.Interlocked.Exchange(Me._Abort, True)
    Me.ContinueButton.Visible = False

  End Sub

  Private Function LoadSetting(ByVal worker As BackgroundWorker) As Boolean

    ' Writes 0 to the cell first. Reporting 2 then shows the Continue button so the user can
    ' confirm.
    Me.SX.WriteCellReversed(Me._addressWork, 0, 1)
    worker.ReportProgress(2)

    'Timer starten'
    Dim TimeOut As DateTime = Now.AddMinutes(5)

    'Bestaetigung abwarten'
    Do Until Threading.Volatile.Read(Me._Abort) = True

      ' The user has five minutes to confirm. On timeout the flag is reset so the next run starts
      ' clean, and the cell still holds the 0 written above.
      If Now > TimeOut Then

        'Timeout'
        worker.ReportProgress(100, "Timeout")

        Threading.Interlocked.Exchange(Me._Abort, False)

        Return False

      End If

      ' Sleeping one millisecond per pass keeps the polling loops from spinning at full load.
      Threading.Thread.Sleep(1)

    Loop
    Threading.Interlocked.Exchange(Me._Abort, False)
    worker.ReportProgress(50, "Schalten...")

    'Jetzt die Adresse schalten'
    Me.SX.WriteCellReversed(Me._addressWork, Me._statusWork, 1)

    'Jetzt warten'
    TimeOut = Now.AddMilliseconds(10000)

    ' Waits up to 10 seconds for the cell to read &HFF, then up to 10 more for it to read &H0.
    ' Each timeout writes 0 back, so the cell is not left holding the mode byte.
    Do Until Me.SX.PeekCell(Me._addressWork, 1) = &HFF
      If Now > TimeOut Then

        'Timeout'
        worker.ReportProgress(100, "Timeout")

        'Weiter clear'
        Me.SX.WriteCellReversed(Me._addressWork, 0, 1)

        Return False

      End If
      Threading.Thread.Sleep(1)
    Loop

    'AUF NULL WARTEN'
    TimeOut = Now.AddMilliseconds(10000)

    Do Until Me.SX.PeekCell(Me._addressWork, 1) = &H0
      If Now > TimeOut Then

        'Timeout'
        worker.ReportProgress(100, "Timeout")

        'Weiter clear'
        Me.SX.WriteCellReversed(Me._addressWork, 0, 1)

        Return False

      End If
      Threading.Thread.Sleep(1)
    Loop

    'Gelungen'
    worker.ReportProgress(100, "Weiter ...")

    ' Becomes e.Result for RunWorkerCompleted.
    Return True

  End Function


#End Region

End Class
