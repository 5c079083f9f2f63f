' Drives the programming of one microcontroller, and optionally a second release microcontroller,
' over an SxDevice link. ProgramButton_Click locks the inputs, picks the data values and starts a
' background worker. The worker's SignalData runs a timed handshake for each processor: write 0 to
' its cell, wait for the user to press Continue, write the data value, then poll until the cell
' reads 255 and then 0. Progress codes from the worker drive the status label, progress bar and
' Continue button on the UI thread, and RunWorkerCompleted unlocks the inputs. The Continue flag
' is shared between the UI and worker threads and is accessed through Volatile and Interlocked
' calls.
Imports System.Runtime.CompilerServices
Imports System.Threading

Partial Public NotInheritable Class ProgramControl
    Inherits UserControl


#Region "Properties and Declarations"
    ''' <summary>
    ''' Set on the UI thread and read by SignalData on the worker thread; the inputs are disabled
    ''' while the worker runs, so these do not change during a run.
    ''' </summary>
    Private mb_Addr1 As Byte
    Private mb_Addr2 As Byte
    Private mb_Data1 As Byte
    Private mb_Data2 As Byte
    Private WithEvents SX As DeviceProtocol.SxDevice = New DeviceProtocol.SxDevice
    ''' <summary>
    ''' Set True by Continue and cleared by the worker each time it consumes the press, so every
    ''' wait needs its own press.
    ''' </summary>
    Private mb_BackgroundWorkerCancel As Boolean = False
    Private mc_Notifier As ByteNotifier = New ByteNotifier
    ''' <summary>
    ''' Holds all registered listeners as one multicast delegate.
    ''' </summary>
    Private m_StatusChanged As StatusChangedHandler
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Synchronized locks on this instance, so concurrent add and remove calls cannot lose a
    ''' handler while Combine or Remove rebuild the delegate.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddStatusListener(ByVal handler As StatusChangedHandler)
        m_StatusChanged = CType([Delegate].Combine(m_StatusChanged, handler), StatusChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveStatusListener(ByVal handler As StatusChangedHandler)
        m_StatusChanged = CType([Delegate].Remove(m_StatusChanged, handler), StatusChangedHandler)
    End Sub

    Private Sub ConfigurationControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ResetControls()
    End Sub

    ''' <summary>
    ''' Setting ADDR1UpDown to 0 raises its ValueChanged handler only if the value changed, so
    ''' ADDR2UpDown is also set to 1 explicitly for the case where ADDR1 was already 0.
    ''' </summary>
    Public Sub ResetControls()
        ReleaseCheckBox.Checked = False
        ADDR1UpDown.Value = 0
        ADDR2UpDown.Value = 1
        StatusLabel.Text = "Ready..."
        ProgramProgressBar.Value = 0
    End Sub

    ''' <summary>
    ''' Runs on a worker thread; the Boolean from SignalData becomes e.Result.
    ''' </summary>
    Private Sub ProgramBackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork
        Dim lb_Result As Boolean
        Dim l_BackgroundWorker As System.ComponentModel.BackgroundWorker
        l_BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        lb_Result = SignalData(l_BackgroundWorker)
        e.Result = lb_Result
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Percent 1 or 2 marks the first wait for Continue: 1 when a release
    ''' processor follows, 2 when it does not. 51 marks the second processor's wait; both show
    ''' Continue, and other values carry their status text in UserState.
    ''' </summary>
    Private Sub ProgramBackgroundWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
        Dim i_Value As Integer = e.ProgressPercentage
        ProgramProgressBar.Value = i_Value

        Select Case i_Value
            Case 1, 2
                StatusLabel.Text = "No Release, Programming Microcontroller..."
                ContinueButton.Visible = True
            Case 51
                StatusLabel.Text = "Programming Release Microcontroller..."
                ContinueButton.Visible = True
            Case Else
                StatusLabel.Text = CStr(e.UserState)
        End Select
    End Sub

    ''' <summary>
    ''' e.Error is set only when SignalData threw; timeouts return False after putting their message
    ''' in the status label through progress 100.
    ''' </summary>
    Private Sub ProgramBackgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            StatusLabel.Text = e.Error.Message
        End If
        ResetButton.Enabled = True
        ReleaseCheckBox.Enabled = True
        ADDR1UpDown.Enabled = True
        ADDR2UpDown.Enabled = True
        ProgramButton.Enabled = True
    End Sub

    Private Sub ResetButton_Click(sender As System.Object, e As EventArgs) Handles ResetButton.Click
        ResetControls()
    End Sub

    ''' <summary>
    ''' For example, ADDR1 = 10 gives ADDR2 = 11, capped at ADDR2's Maximum. Changing ADDR2 raises
    ''' its own handler, which updates mb_Addr2.
    ''' </summary>
    Private Sub ADDR1UpDown_ValueChanged(sender As Object, e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
        mb_Addr1 = ADDR1UpDown.Value
        ADDR2UpDown.Value = Math.Min(mb_Addr1 + 1, ADDR2UpDown.Maximum)
        mc_Notifier.RaiseReceived(mb_Addr1)
    End Sub

    Private Sub ADDR2UpDown_ValueChanged(sender As Object, e As System.EventArgs) Handles ADDR2UpDown.ValueChanged
        mb_Addr2 = ADDR2UpDown.Value
        mc_Notifier.RaiseSent(mb_Addr2)
    End Sub

    Private Sub ProgramButton_Click(sender As System.Object, e As EventArgs) Handles ProgramButton.Click
        ' Commits values typed into the up-down controls, so their ValueChanged handlers update
        ' the address fields before the worker reads them.
        Me.Validate()
        ResetButton.Enabled = False
        ReleaseCheckBox.Enabled = False
        ADDR1UpDown.Enabled = False
        ADDR2UpDown.Enabled = False
        ProgramButton.Enabled = False
        ' Data values written to each processor after Continue: 2 for the main one, or 4 when
        ' ReleaseCheckBox is checked; the release processor gets 1, and only when it is checked.
        mb_Data1 = 2
        mb_Data2 = 0
        If ReleaseCheckBox.Checked = True Then
            mb_Data1 = 4
            mb_Data2 = 1
        End If
        ' Clears any stale Continue press before the worker starts waiting.
        Interlocked.Exchange(mb_BackgroundWorkerCancel, False)
        ProgramBackgroundWorker.RunWorkerAsync()
    End Sub

    Private Sub ContinueButton_Click(sender As Object, e As EventArgs) Handles ContinueButton.Click
        ' Releases the worker's wait; the button stays hidden until the next wait shows it again.
        Interlocked.Exchange(mb_BackgroundWorkerCancel, True)
        ContinueButton.Visible = False
    End Sub

    Public Delegate Sub StatusChangedHandler(ByVal d_Addr As Byte, ByVal d_Data As Byte)


    Private Function SignalData(ByVal BackgroundWorker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim li_PlacesSaved As Integer
        Dim Delay As Date
        ' Halves the progress values when two processors are programmed: 2\2 = 1 and 50\2 = 25,
        ' against 2 and 50 for one.
        li_PlacesSaved = 1

        If mb_Data2 > 0 Then              ' need to count sending twice if there is a release processor to be programmed
            li_PlacesSaved = 2
        End If

        SX.WriteCellReversed(mb_Addr1, 0, 1)
        BackgroundWorker.ReportProgress(2 \ li_PlacesSaved)
        Delay = Now.AddMinutes(5)
        ' Polls every millisecond for Continue for up to five minutes; on timeout the flag is
        ' cleared so a late press does not carry into a later run.
        While Volatile.Read(mb_BackgroundWorkerCancel) <> True
            If Now() > Delay Then
                BackgroundWorker.ReportProgress(100, "5 minutes elapsed")
                Interlocked.Exchange(mb_BackgroundWorkerCancel, False)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        ' Consumes the press so the second processor's wait needs a fresh one.
        Interlocked.Exchange(mb_BackgroundWorkerCancel, False)
        BackgroundWorker.ReportProgress(50 \ li_PlacesSaved, "Ready to Send HEX...")

        SX.WriteCellReversed(mb_Addr1, mb_Data1, 1)
        Delay = Now.AddMilliseconds(10000)

        ' After the data value is written, the cell must read 255 and then 0, each within ten
        ' seconds. On timeout the cell is written back to 0 and False is returned.
        While SX.PeekCell(mb_Addr1, 1) <> 255
            If Now() > Delay Then
                BackgroundWorker.ReportProgress(100, "Processor did not Respond")
                SX.WriteCellReversed(mb_Addr1, 0, 1)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While

        Delay = Now.AddMilliseconds(10000)
        While SX.PeekCell(mb_Addr1, 1) <> 0
            If Now() > Delay Then
                BackgroundWorker.ReportProgress(100, "Processor did not Respond")
                SX.WriteCellReversed(mb_Addr1, 0, 1)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While

        ' With no release processor the run ends here.
        If li_PlacesSaved = 1 Then
            BackgroundWorker.ReportProgress(100, "Programming Complete !")
            Return True
        End If

        ' programming additional release processor
        SX.WriteCellReversed(mb_Addr2, 0, 1)
        ' Pauses one second after writing 0 to the release processor's cell, before prompting for
        ' Continue.
        System.Threading.Thread.Sleep(1000)
        BackgroundWorker.ReportProgress(51)             ' for the second processor being programmed
        Delay = Now.AddMinutes(5)

        While Volatile.Read(mb_BackgroundWorkerCancel) <> True
            If Now() > Delay Then
                BackgroundWorker.ReportProgress(100, "5 minutes elapsed")
                Interlocked.Exchange(mb_BackgroundWorkerCancel, False)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        Interlocked.Exchange(mb_BackgroundWorkerCancel, False)
        ' 75 marks the second processor's ready point, after the 51 wait.
        BackgroundWorker.ReportProgress(75, "Ready to Send HEX...")

        SX.WriteCellReversed(mb_Addr2, mb_Data2, 1)
        Delay = Now.AddMilliseconds(10000)

        ' The same 255-then-0 handshake as for the first processor, against the release
        ' processor's address.
        While SX.PeekCell(mb_Addr2, 1) <> 255

            If Now() > Delay Then
                BackgroundWorker.ReportProgress(100, "Processor did not Respond")
                SX.WriteCellReversed(mb_Addr2, 0, 1)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        Delay = Now.AddMilliseconds(10000)
        While SX.PeekCell(mb_Addr2, 1) <> 0
            If Now() > Delay Then
                BackgroundWorker.ReportProgress(100, "Processor did not Respond")
                SX.WriteCellReversed(mb_Addr2, 0, 1)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While

        BackgroundWorker.ReportProgress(100, "Programming Complete !")
        Return True


    End Function

End Class
