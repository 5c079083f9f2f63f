' Runs a pairing sequence for one or two bus addresses through SX, with the slow steps on a
' BackgroundWorker so the form stays responsive. A Program click locks the inputs, derives
' NEW_CONFIG_BYTE and ADDR2_BYTE from the radio buttons and the Single Input box, then starts the
' worker. The worker's ProgramDeviceFunction reads the address fields set on the UI thread. At
' each address it waits for the user to press Continue, which sets ProgfLag across threads, then
' writes a value and polls the cell until it reads &HFF and then 0. Reported progress numbers pick
' the status text and Continue's visibility, and completion unlocks the inputs.
Imports System.ComponentModel
Imports System.Threading

Public NotInheritable Class ProgrammingPanel
    Private ADDR1 As Byte
    Private ADDR2 As Byte
    ''' <summary>
    ''' ProgramButton_Click sets these two before starting the worker; a non-zero ADDR2_BYTE both
    ''' selects the second address pass and is the value written there.
    ''' </summary>
    Private NEW_CONFIG_BYTE As Byte
    Private ADDR2_BYTE As Byte

    Private WithEvents SX As New DeviceProtocol.SxDevice
    ''' <summary>
    ''' Written by ContinueButton_Click on the UI thread and read by the worker thread, hence the
    ''' Interlocked and Volatile calls.
    ''' </summary>
    Private ProgfLag As Boolean = False
    ''' <summary>
    ''' Receives every ADDR1 change, but ADDR2 changes only while Single Input is checked.
    ''' </summary>
    Private SX_400 As ByteNotifier = New ByteNotifier


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub MasterRemote_ICON_0024_Load(sender As Object, e As EventArgs) Handles Me.Load
        ResetForm()

    End Sub

    Public Sub ResetForm()
        ' Single Input is unchecked before the addresses are set, so the ADDR2 change to 1 does
        ' not reach SX_400.RaiseSent. Setting ADDR1 to 0 raises RaiseReceived(0) only if the value
        ' actually changes.
        PushRadioButton.Checked = True
        SingleInputCheckBox.Checked = False
        ADDR1UpDown.Value = 0
        ADDR2Label.Visible = False
        ADDR2UpDown.Visible = False
        ADDR2UpDown.Minimum = 0
        ADDR2UpDown.Maximum = &H67
        ADDR2UpDown.Value = 1

        StatusLabel.Text = "Status:"
        ProgramProgressBar.Value = 0

    End Sub


    Private Sub PushRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles PushRadioButton.CheckedChanged

    End Sub

    Private Sub SwitchRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles SwitchRadioButton.CheckedChanged

    End Sub

    Private Sub ProgramBackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork
        Dim MyBackGroundWorker As BackgroundWorker
        MyBackGroundWorker = CType(sender, BackgroundWorker)
        ' The Boolean result is stored but never read on completion; success or timeout is shown
        ' through the status text instead.
        e.Result = ProgramDeviceFunction(MyBackGroundWorker)


    End Sub
    Private Sub ProgramBackgroundWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
        Dim PercentageValue As Integer
        PercentageValue = CInt(e.ProgressPercentage)
        ProgramProgressBar.Value = PercentageValue
        ' A single-address run reports 2, 50 and 100, and a two-address run reports 1, 25, 51, 75
        ' and 100. Because 1, 2 and 51 carry no message, they set their own prompt text and show
        ' Continue; every other value displays the worker's message.
        Select Case PercentageValue
            Case 1, 2
                StatusLabel.Text = "Status: Pairing.."
                ContinueButton.Visible = True
            Case 51
                StatusLabel.Text = "Status: Pairing .."
                ContinueButton.Visible = True
            Case Else
                StatusLabel.Text = CStr(e.UserState)
        End Select
    End Sub
    Private Sub ProgramBackgroundWorker_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted
        ' Error is set only if ProgramDeviceFunction throws; a timeout returns False and has
        ' already posted "Timed Out".
        If e.Error IsNot Nothing Then
            StatusLabel.Text = "Status: " & e.Error.Message
        End If
        Me.PushRadioButton.Enabled = True
        Me.SwitchRadioButton.Enabled = True
        Me.ResetButton.Enabled = True
        Me.SingleInputCheckBox.Enabled = True
        Me.ADDR1UpDown.Enabled = True
        Me.ADDR2UpDown.Enabled = True
        Me.ProgramButton.Enabled = True
    End Sub

    Private Sub SingleInputCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles SingleInputCheckBox.CheckedChanged
        If SingleInputCheckBox.Checked Then
            ADDR2Label.Visible = True
            ADDR2UpDown.Visible = True
        Else
            ADDR2Label.Visible = False
            ADDR2UpDown.Visible = False
        End If
    End Sub

    Private Sub ResetButton_Click(sender As Object, e As EventArgs) Handles ResetButton.Click
        ResetForm()
    End Sub

    Private Sub ADDR1UpDown_ValueChanged(sender As Object, e As EventArgs) Handles ADDR1UpDown.ValueChanged
        ADDR1 = Convert.ToByte(ADDR1UpDown.Value)
        SX_400.RaiseReceived(ADDR1)
        If SingleInputCheckBox.Visible And SingleInputCheckBox.Checked Then
            ' While Single Input is checked, the destination follows the source by one. A source
            ' of 5 gives 6; the highest, 103, gives 103.
            ADDR2UpDown.Value = Math.Min(ADDR1 + 1, ADDR2UpDown.Maximum)
        End If
    End Sub

    Private Sub ADDR2UpDown_ValueChanged(sender As Object, e As EventArgs) Handles ADDR2UpDown.ValueChanged
        ADDR2 = Convert.ToByte(ADDR2UpDown.Value)
        If SingleInputCheckBox.Visible And SingleInputCheckBox.Checked Then
            SX_400.RaiseSent(ADDR2)
        End If
    End Sub

    Private Sub ProgramButton_Click(sender As Object, e As EventArgs) Handles ProgramButton.Click

        ' Validate makes a focused up-down box commit any typed text, so ADDR1 and ADDR2 match the
        ' shown values before the worker reads them.
        Me.Validate()
        Me.PushRadioButton.Enabled = False
        Me.SwitchRadioButton.Enabled = False
        Me.ResetButton.Enabled = False
        Me.SingleInputCheckBox.Enabled = False
        Me.ADDR1UpDown.Enabled = False
        Me.ADDR2UpDown.Enabled = False
        Me.ProgramButton.Enabled = False

        ' Push with Single Input gives &H20 and ADDR2_BYTE 1; Switch with Single Input gives &H10
        ' and 1; without Single Input either button gives &H10 and 0.
        NEW_CONFIG_BYTE = &H10  'Initialize

        ADDR2_BYTE = 0
        If Me.PushRadioButton.Checked Then
            If Me.SingleInputCheckBox.Checked Then
                NEW_CONFIG_BYTE = &H20  'SINGLE_INPUT_MODE
                ADDR2_BYTE = 1
            End If
        Else
            If Me.SingleInputCheckBox.Checked Then
                ADDR2_BYTE = 1
            End If
        End If
        'END CHECK PROGRAM TO DEVICE PRECONDITIONS
        Interlocked.Exchange(ProgfLag, False)
        ' The flag is cleared just before this, so a Continue click left over from an earlier run
        ' cannot skip the first wait.
        ProgramBackgroundWorker.RunWorkerAsync()
    End Sub
    Private Sub ContinueButton_Click(sender As Object, e As EventArgs) Handles ContinueButton.Click
        ' The worker's wait loop sees this and moves on. Hiding the button forces a fresh click
        ' for the second prompt.
        Interlocked.Exchange(ProgfLag, True)
        ContinueButton.Visible = False
    End Sub

    Private Function ProgramDeviceFunction(ByVal MyProgBackgroundWorker As BackgroundWorker) As Boolean
        ' With two addresses, the early progress values are halved: 2 \ 2 = 1 and 50 \ 2 = 25.
        ' This keeps the first pass in the lower half of the bar.
        Dim LOOP_COUNTER As Integer = 1
        Dim timemsg As DateTime
        If ADDR2_BYTE > 0 Then
            LOOP_COUNTER = 2
        End If
        'START STATE CHAIN
        'STATE 1
        SX.WriteCellReversed(ADDR1, 0, 1)

        'PROGRESS REPORTING BASED ON PERCENTAGE COMPLETE
        MyProgBackgroundWorker.ReportProgress(2 \ LOOP_COUNTER)
        ' The user has five minutes to press Continue; the loop polls the flag about every
        ' millisecond.
        timemsg = Now.AddMinutes(5)
        While Volatile.Read(ProgfLag) <> True
            If Now > timemsg Then
                'REPORT ERROR
                MyProgBackgroundWorker.ReportProgress(100, "Timed Out")
                ' The flag is cleared on timeout so a late click cannot carry into the next run.
                Interlocked.Exchange(ProgfLag, False)

                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        ' The flag is consumed here, so the second address needs its own Continue click.
        Interlocked.Exchange(ProgfLag, False)

        'PROGRESS REPORTING BASED ON PERCENTAGE COMPLETE
        MyProgBackgroundWorker.ReportProgress(50 \ LOOP_COUNTER, "Programming..")

        'STATE 2

        SX.WriteCellReversed(ADDR1, NEW_CONFIG_BYTE, 1)

        timemsg = Now.AddMilliseconds(10000)
        ' The device must show &HFF and then 0 at ADDR1, each within 10 seconds. On either
        ' timeout, 0 is written back to ADDR1 before returning False.
        While SX.PeekCell(ADDR1, 1) <> &HFF

            If Now > timemsg Then
                'REPORT ERROR
                MyProgBackgroundWorker.ReportProgress(100, "Timed Out")

                SX.WriteCellReversed(ADDR1, 0, 1)
                Return False
            End If

            Threading.Thread.Sleep(1)
        End While
        timemsg = Now.AddMilliseconds(10000)
        While SX.PeekCell(ADDR1, 1) <> 0
            If Now > timemsg Then
                'REPORT ERROR
                MyProgBackgroundWorker.ReportProgress(100, "Timed Out")

                SX.WriteCellReversed(ADDR1, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        'END SINGLE PROGRAMMING
        If LOOP_COUNTER = 1 Then
            'COMPLETED SINGLE PROGRAMMING
            MyProgBackgroundWorker.ReportProgress(100, "Pairing Completed.") 'Completed %
            ' Without Single Input the run ends here at 100%, so ADDR2 is never touched.
            Return True
        End If
        'DOUBLE PROGRAMMING

        'STATE 1

        SX.WriteCellReversed(ADDR2, 0, 1)

        ' A one-second pause follows the zero write to ADDR2, before the second prompt, value 51,
        ' is shown.
        Threading.Thread.Sleep(1000)
        MyProgBackgroundWorker.ReportProgress(51)

        'PROGRESS REPORTING BASED ON PERCENTAGE COMPLETE
        timemsg = Now.AddMinutes(5)
        While Volatile.Read(ProgfLag) <> True
            If Now > timemsg Then
                'REPORT ERROR
                MyProgBackgroundWorker.ReportProgress(100, "Timed Out")
                Interlocked.Exchange(ProgfLag, False)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        Interlocked.Exchange(ProgfLag, False)

        'PROGRESS REPORTING BASED ON PERCENTAGE COMPLETE
        MyProgBackgroundWorker.ReportProgress(75, "Programming..")


        ' ADDR2_BYTE is always 1 at this point, since this pass runs only when it is non-zero.
        SX.WriteCellReversed(ADDR2, ADDR2_BYTE, 1)

        'STATE 2
        timemsg = Now.AddMilliseconds(10000)
        ' This is the same &HFF-then-0 handshake as for ADDR1, with ADDR2 reset to 0 on either
        ' timeout.
        While SX.PeekCell(ADDR2, 1) <> &HFF
            If Now > timemsg Then
                'REPORT ERROR
                MyProgBackgroundWorker.ReportProgress(100, "Timed Out")

                SX.WriteCellReversed(ADDR2, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While


        timemsg = Now.AddMilliseconds(10000)
        While SX.PeekCell(ADDR2, 1) <> 0
            If Now > timemsg Then
                'REPORT ERROR
                MyProgBackgroundWorker.ReportProgress(100, "Timed Out")
                SX.WriteCellReversed(ADDR2, 0, 1)

                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        ' Reaching here means both addresses completed their handshakes.
        MyProgBackgroundWorker.ReportProgress(100, "Pairing Completed.") 'Completed %
        Return True
    End Function
End Class
