' Reads a configuration from a device through the SX cells on a background worker, shows it for
' editing, and writes it back once the user confirms. ReadButton starts the worker, and
' ProgramThread reads the cells and reports progress 50 so the UI thread can display the values.
' The worker then waits on Salvataggio, which ProgramButton, CancelButton or the BELREBEX Count
' event sets, before it writes the cells or abandons the run. The Version fields, ModEnabled,
' haveAborted, Salvataggio and Value are shared between the UI thread and the worker through
' Interlocked calls.
Imports System.Threading

Public NotInheritable Class ProgramForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' VersionMinor holds the release as a count of 0.08 steps, so ReleaseUpDown shows VersionMinor
    ''' * 0.08. For example, 5 is shown as 0.40.
    ''' </summary>
    Private VersionMinor As Byte
    Private VersionMajor As Byte
    ''' <summary>
    ''' VersionBuild is shown as tens.units, so 34 is shown as "3.4". STOPCheckBox is enabled only
    ''' when this value is 30 or more.
    ''' </summary>
    Private VersionBuild As Byte

    Private ModEnabled As Boolean
    Private WithEvents SX As DeviceProtocol.SxDevice
    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice

    ''' <summary>
    ''' haveAborted makes the worker take its failure path. Salvataggio releases the worker from its
    ''' wait for confirmation.
    ''' </summary>
    Private haveAborted As Boolean
    Private Salvataggio As Boolean
    Private XSender As ByteNotifier

    ''' <summary>
    ''' Value holds the last reported progress percentage, which lets CancelButton_Click tell which
    ''' phase the worker is in.
    ''' </summary>
    Private Value As Integer

    Sub New()
        SX = New DeviceProtocol.SxDevice()
        BELREBEX = Startup.GetSession()
        Salvataggio = False
        haveAborted = False
        XSender = New ByteNotifier

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub SXControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResetState()
    End Sub

    ''' <summary>
    ''' When the session raises Count and is no longer running, both flags are set so the worker
    ''' leaves whichever wait loop it is in and ends the run.
    ''' </summary>
    Private Sub ProgramControl() Handles BELREBEX.Count
        If BELREBEX.GetIsRunning() = False Then
            Interlocked.Exchange(haveAborted, True)
            Interlocked.Exchange(Salvataggio, True)
        End If
    End Sub

#Region "Public Functions"
    ''' <summary>
    ''' VersionMinor 1 matches the 0.08 placed in ReleaseUpDown below, so the field and the control
    ''' agree after a reset.
    ''' </summary>
    Public Sub ResetState()

        Interlocked.Exchange(VersionMajor, 0)
        Interlocked.Exchange(VersionMinor, 1)
        Interlocked.Exchange(VersionBuild, 0)
        Interlocked.Exchange(ModEnabled, False)
        Interlocked.Exchange(haveAborted, False)
        Interlocked.Exchange(Salvataggio, False)

        ADDR1UpDown.Enabled = False
        ReleaseUpDown.Enabled = False
        STOPCheckBox.Enabled = False

        VersionTextBox.Text = String.Empty
        STOPCheckBox.Checked = False
        ADDR1UpDown.Value = 0
        ReleaseUpDown.Value = 0.08
        StatusLabel.Text = "Stato:"
        ProgramProgressBar.Value = 0
        ProgramButton.Enabled = False
        ReadButton.Enabled = True
    End Sub
#End Region

#Region "Program Background Worker"

    Private Sub ProgramBackgroundWorker_DoWork(ByVal sender As System.Object, _
                                       ByVal e As System.ComponentModel.DoWorkEventArgs) _
                                       Handles ProgramBackgroundWorker.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = _
                  CType(sender, System.ComponentModel.BackgroundWorker)
        ' The Boolean from ProgramThread becomes e.Result, which RunWorkerCompleted uses to decide
        ' whether to reset the form.
        e.Result = ProgramThread(worker)

    End Sub

    Private Sub ProgramBackgroundWorker_ProgressChanged(ByVal sender As System.Object, _
                                                ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
                                                Handles ProgramBackgroundWorker.ProgressChanged
        Interlocked.Exchange(Value, e.ProgressPercentage)
        ProgramProgressBar.Value = Interlocked.Read(Value)
        ' Progress 50 means the device values are in the shared fields. Any other value except 1
        ' shows the status text passed as UserState.
        Select Case Interlocked.Read(Value)
            Case 1
                StatusLabel.Text = "Accensione trasmettitore..."
            Case 50
                ADDR1UpDown.Value = Interlocked.Read(VersionMajor)
                VersionTextBox.Text = String.Format("{0}.{1}", CStr(Interlocked.Read(VersionBuild) \ 10), CStr(Interlocked.Read(VersionBuild) Mod 10))
                ReleaseUpDown.Value = Interlocked.Read(VersionMinor) * 0.08
                STOPCheckBox.Checked = Interlocked.Read(ModEnabled)
                If Interlocked.Read(VersionBuild) >= 30 Then
                    STOPCheckBox.Enabled = True
                End If
                StatusLabel.Text = "Configurazione trasmettitore..."

                ADDR1UpDown.Enabled = True
                ReleaseUpDown.Enabled = True
                ProgramButton.Enabled = True
            Case Else
                StatusLabel.Text = CStr(e.UserState)
        End Select
    End Sub

    Private Sub ProgramBackgroundWorker_RunWorkerCompleted(ByVal sender As System.Object, _
                                                        ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                                                        Handles ProgramBackgroundWorker.RunWorkerCompleted

        CancelButton.Visible = False
        STOPCheckBox.Enabled = False
        ADDR1UpDown.Enabled = False
        ReleaseUpDown.Enabled = False

        ReadButton.Enabled = True

        ' On a False result or an exception the form is reset. On a True result the last values
        ' stay on screen.
        If e.Error IsNot Nothing OrElse e.Result = False Then
            ResetState()
        End If
    End Sub


#End Region


    Private Sub CancelButton_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles CancelButton.Click

        CancelButton.Visible = False
        Interlocked.Exchange(haveAborted, True)

        ' At progress 50 the edited values are restored from the fields, and Salvataggio is set
        ' with haveAborted already true, so the worker leaves its wait and takes the failure path.
        ' At progress 1, haveAborted alone ends the connection wait.
        Select Case Interlocked.Read(Value)
            Case 1

            Case 50
                ADDR1UpDown.Value = Interlocked.Read(VersionMajor)
                VersionTextBox.Text = String.Format("{0}.{1}", CStr(Interlocked.Read(VersionBuild) \ 10), CStr(Interlocked.Read(VersionBuild) Mod 10))
                ReleaseUpDown.Value = Interlocked.Read(VersionMinor) * 0.08
                STOPCheckBox.Checked = Interlocked.Read(ModEnabled)
                ProgramButton.Enabled = False

                Interlocked.Exchange(Salvataggio, True)
            Case Else
                ResetState()
        End Select
    End Sub


    Private Sub ADDR1UpDown_ValueChanged(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
        ' Each change of the address is forwarded as a byte to XSender listeners.
        XSender.RaiseReceived(Convert.ToByte(ADDR1UpDown.Value))
    End Sub

    Private Sub ReadButton_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ReadButton.Click

        Me.Validate()
        CancelButton.Visible = True
        ReadButton.Enabled = False
        ' Both flags are cleared so that a confirmation or abort left over from an earlier run
        ' cannot skip this run's waits.
        Interlocked.Exchange(Salvataggio, False)
        Interlocked.Exchange(haveAborted, False)
        ProgramBackgroundWorker.RunWorkerAsync()
    End Sub


    Private Sub VerifyButton_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ProgramButton.Click

        Me.Validate()
        CancelButton.Visible = False
        STOPCheckBox.Enabled = False
        ADDR1UpDown.Enabled = False
        ReleaseUpDown.Enabled = False
        ProgramButton.Enabled = False

        ' The edited values are stored before Salvataggio is set, so they are already in place
        ' when the worker leaves its wait loop and reads them. For example, a release of 0.40
        ' divided by 0.08 gives 5.
        Interlocked.Exchange(VersionMajor, Convert.ToByte(ADDR1UpDown.Value))
        Interlocked.Exchange(VersionMinor, CByte(ReleaseUpDown.Value / 0.08))
        Interlocked.Exchange(ModEnabled, STOPCheckBox.Checked)
        Interlocked.Exchange(haveAborted, False)
        Interlocked.Exchange(Salvataggio, True)

    End Sub


    Private Function ProgramThread(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean

        Dim timeout As Date
        Dim SOFTversion As Byte
        Dim SOFTbuild As Byte
        Dim SOFTrelease As Byte
        Dim SOFTenable As Boolean

        ' The reset line is released, and cells 0 to 2 are zeroed so that a nonzero cell 2 can be
        ' taken as the device's answer.
        DeviceProtocol.Logger.SetReset(False)

        SX.WriteCellReversed(0, 0, 1)
        SX.WriteCellReversed(1, 0, 1)
        SX.WriteCellReversed(2, 0, 1)

        'Notifica tentativo di connessione in corso
        worker.ReportProgress(1)

        timeout = Now.AddMinutes(5)
        ' The loop polls every millisecond until cell 2 becomes nonzero or an abort arrives. It
        ' gives up after five minutes.
        While Not (SX.PeekCell(2, 1) <> 0 Or Volatile.Read(haveAborted) = True)
            If (Now > timeout) Then
                worker.ReportProgress(100, "Timeout su connessione in corso")
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While

        If Volatile.Read(haveAborted) = False Then
            Threading.Thread.Sleep(300)
            SOFTversion = SX.PeekCell(0, 1)
            SOFTbuild = SX.PeekCell(2, 1)
            ' The low five bits of cell 1 hold the release (0 to 31), and bit 7 holds the enable
            ' flag. For example, 0x85 gives release 5 with the flag enabled.
            SOFTrelease = CByte(SX.PeekCell(1, 1) And &H1F)
            SOFTenable = (SX.PeekCell(1, 1) And 128) <> 0
            Interlocked.Exchange(VersionMajor, SOFTversion)
            Interlocked.Exchange(VersionBuild, SOFTbuild)
            Interlocked.Exchange(VersionMinor, SOFTrelease)
            Interlocked.Exchange(ModEnabled, SOFTenable)

            worker.ReportProgress(50)

            timeout = Now.AddMinutes(5)
            ' The worker waits up to five minutes for the user to confirm or cancel. On timeout it
            ' pulses the reset line, clears the cells and fails.
            While (Volatile.Read(Salvataggio) <> True)
                If (Now > timeout) Then
                    DeviceProtocol.Logger.SetReset(True)
                    Threading.Thread.Sleep(100)
                    DeviceProtocol.Logger.SetReset(False)
                    SX.WriteCellReversed(0, 0, 1)
                    SX.WriteCellReversed(1, 0, 1)
                    SX.WriteCellReversed(2, 0, 1)
                    worker.ReportProgress(100, "Timeout su connessione in corso")
                    Return False
                End If
                System.Threading.Thread.Sleep(1)
            End While
            ' The flag is cleared once it has been consumed.
            Interlocked.Exchange(Salvataggio, False)

            If Volatile.Read(haveAborted) = False Then
                worker.ReportProgress(51, "Scrittura memoria")
                SX.WriteCellReversed(0, Interlocked.Read(VersionMajor), 1)

                ' Bit 7 is written only for build 30 or more with the flag checked, which matches
                ' when the UI lets STOPCheckBox be used. For example, minor 5 with the flag
                ' enabled is written as 133.
                If Interlocked.Read(VersionBuild) >= 30 And Interlocked.Read(ModEnabled) Then
                    SX.WriteCellReversed(1, Interlocked.Read(VersionMinor) Or &H80, 1)
                Else
                    SX.WriteCellReversed(1, Interlocked.Read(VersionMinor), 1)
                End If

                ' After the write the worker pauses 500 ms, pulses the reset line for 300 ms, and
                ' clears cells 0 to 2 before reporting success.
                System.Threading.Thread.Sleep(500)

                DeviceProtocol.Logger.SetReset(True)
                System.Threading.Thread.Sleep(300)
                DeviceProtocol.Logger.SetReset(False)
                SX.WriteCellReversed(0, 0, 1)
                SX.WriteCellReversed(1, 0, 1)
                SX.WriteCellReversed(2, 0, 1)
                worker.ReportProgress(100, "Configurazione avvenuta con succcesso")
                Return True
            End If

            ' This is the path taken on an abort after the read. It returns True, so
            ' RunWorkerCompleted does not reset the form and the restored values remain visible.
            DeviceProtocol.Logger.SetReset(True)
            System.Threading.Thread.Sleep(100)
            DeviceProtocol.Logger.SetReset(False)
            SX.WriteCellReversed(0, 0, 1)
            SX.WriteCellReversed(1, 0, 1)
            SX.WriteCellReversed(2, 0, 1)
            worker.ReportProgress(100, "Configurazione fallita")
            Return True
        End If

        ' This is reached only when the connection wait ended through an abort, and the False
        ' result makes RunWorkerCompleted reset the form.
        Return False
    End Function


#Region "Delegate"

    Public Delegate Sub ProgramStepHandler(ByVal p0 As Byte, ByVal p1 As Byte)

    Public Event Progress As ProgramStepHandler

#End Region

End Class
