' Provides a panel that programs a device over the SX protocol: the user picks a mode (constant,
' impulse or variable), an address and an optional save flag, and ProgramButton_Click turns these
' into fields and starts ProgramBackgroundWorker. On the worker thread, Write runs a handshake: it
' writes a value to a cell, waits for the cell to read 255 and then 0, and pauses at operator
' prompts until ContinueButton sets the Stopped flag. Progress values drive the status text and
' prompts in ProgressChanged, and RunWorkerCompleted re-enables the inputs the click disabled. The
' address and data fields are written on the UI thread and read by the worker, so they must not
' change during a run.
Imports System.Threading

Public NotInheritable Class DeviceProgrammerPanel2
    '--------------------------------------------------------------------------------------------
    Dim UnitControlAddress1 As Byte
    Dim UnitControlAddress2 As Byte
    Dim UnitConfigurationData As Byte
    Dim UnitWriteData As Byte
    '--------------------------------------------------------------------------------------------
    Private WithEvents SX As New DeviceProtocol.SxDevice
    ''' <summary>
    ''' Set True by ContinueButton_Click to let Write pass an operator prompt; Write clears it again
    ''' after each wait, so every prompt needs its own click.
    ''' </summary>
    Dim Stopped As Boolean = False

    Dim AddressNotifier As New ByteNotifier
    ''' <summary>
    ''' Combined multicast delegate, Nothing while no handler is registered.
    ''' </summary>
    Dim CompletedHandlers As ProgramCompletedHandler
    '--------------------------------------------------------------------------------------------
    Public Delegate Sub ProgramCompletedHandler(ByVal SerialComPort1 As Byte, ByVal SerialComPort2 As Byte)
    '--------------------------------------------------------------------------------------------

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>
    Public Sub AddCompletedHandler(ByVal handler As ProgramCompletedHandler)
        ' Delegate.Combine treats a Nothing list as empty, so the first handler becomes the whole
        ' list; the Synchronized attribute locks the instance so concurrent add and remove calls
        ' don't lose an update.
        CompletedHandlers = CType([Delegate].Combine(CompletedHandlers, handler), ProgramCompletedHandler)
    End Sub

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>
    Public Sub RemoveCompletedHandler(ByVal handler As ProgramCompletedHandler)
        ' Delegate.Remove returns Nothing once the last handler is removed and leaves the list
        ' unchanged if the handler was never added.
        CompletedHandlers = CType([Delegate].Remove(CompletedHandlers, handler), ProgramCompletedHandler)
    End Sub

    Private Sub UserControl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ResetInputs()
    End Sub

    Public Sub ResetInputs()
        '----------------------------------------------------------------------------------------
        ConstantRadioButton.Checked = True
        SaveCheckBox.Checked = False
        ADDR1UpDown.Value = 0
        ADDR2Label.Visible = False
        ADDR2UpDown.Visible = False
        ADDR2UpDown.Minimum = 0.15D
        ADDR2UpDown.Maximum = 16.65D
        ADDR2UpDown.Value = 0.15D

        StatusLabel.Text = "Status:"

        ProgramProgressBar.Value = 0

    End Sub

    Private Sub VariabelRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VariabelRadioButton.CheckedChanged
        ' Only the variable mode uses a second address, so it is shown and reset to its minimum;
        ' every mode change clears SaveCheckBox.
        If (VariabelRadioButton.Checked = True) Then
            SaveCheckBox.Checked = False
            ADDR2Label.Visible = True
            ADDR2UpDown.Value = 0.15D
            ADDR2UpDown.Visible = True
        End If
    End Sub

    Private Sub ConstantRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConstantRadioButton.CheckedChanged
        If (ConstantRadioButton.Checked = True) Then
            SaveCheckBox.Checked = False
            ADDR2Label.Visible = False
            ADDR2UpDown.Visible = False
        End If
    End Sub

    Private Sub ImpulsRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpulsRadioButton.CheckedChanged
        If (ImpulsRadioButton.Checked = True) Then
            SaveCheckBox.Checked = False
            ADDR2Label.Visible = False
            ADDR2UpDown.Visible = False
        End If
    End Sub

    Private Sub ProgramBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)

        e.Result = Write(worker)
    End Sub

    Private Sub ProgramBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
        ' 2 or 1 is the first prompt (1 when a second address follows, because Write divides by k)
        ' and 51 is the second prompt; every other value carries its status text in UserState.
        Dim ProgressPercentage As Integer = e.ProgressPercentage
        ProgramProgressBar.Value = ProgressPercentage
        Select Case ProgressPercentage
            Case 1, 2
                StatusLabel.Text = "Zorg ervoor dat de automaat uitstaat en activeer dan 'Doorgaan'"
                ContinueButton.Visible = True
            Case 51
                StatusLabel.Text = "Zet de automaat uit en klik op 'Doorgaan' om verder te gaan"
                ContinueButton.Visible = True
            Case Else
                StatusLabel.Text = e.UserState
        End Select
    End Sub

#Region "SX.BackgroundWorkerCompleted"
    Private Sub ProgramBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted
        ' Timeouts and early stops arrive as progress 100 with a message, not as e.Error, so only
        ' exceptions reach this branch; the Boolean result is not examined.
        If e.Error IsNot Nothing Then
            StatusLabel.Text = e.Error.Message
        End If
        ConstantRadioButton.Enabled = True
        ImpulsRadioButton.Enabled = True
        VariabelRadioButton.Enabled = True
        ResetButton.Enabled = True
        SaveCheckBox.Enabled = True
        ADDR1UpDown.Enabled = True
        ADDR2UpDown.Enabled = True
        ProgramButton.Enabled = True
    End Sub
#End Region

    Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        Call ResetInputs()
    End Sub

    Private Sub ADDR1UpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
        ' The Decimal value is narrowed to Byte and passed on through AddressNotifier.
        UnitControlAddress1 = ADDR1UpDown.Value
        AddressNotifier.RaiseReceived(UnitControlAddress1)
    End Sub

    Private Sub ADDR2UpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADDR2UpDown.ValueChanged

        Dim Temp As Decimal
        Temp = ADDR2UpDown.Value

        ' Out-of-range values are clamped, and values off the Increment grid are rounded up to the
        ' next multiple. Each correction sets Value, which raises this handler again, and only a
        ' value on the grid is stored.
        If Temp < ADDR2UpDown.Minimum Then
            ADDR2UpDown.Value = ADDR2UpDown.Minimum
        ElseIf Temp > ADDR2UpDown.Maximum Then
            ADDR2UpDown.Value = ADDR2UpDown.Maximum
        Else
            If Temp Mod ADDR2UpDown.Increment > 0 Then
                ADDR2UpDown.Value = Math.Ceiling(Temp / ADDR2UpDown.Increment) * ADDR2UpDown.Increment
            Else
                ' The stored address is the step count Value / Increment, not the displayed
                ' number.
                UnitControlAddress2 = Temp / ADDR2UpDown.Increment
            End If

        End If

    End Sub

    Private Sub ProgramButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgramButton.Click
        ' Validate commits any text typed into the up-down boxes, so their ValueChanged handlers
        ' update the address fields before they are read.
        Me.Validate()

        ' Inputs stay disabled until RunWorkerCompleted because the worker reads the address and
        ' data fields while it runs.
        ConstantRadioButton.Enabled = False
        ImpulsRadioButton.Enabled = False
        VariabelRadioButton.Enabled = False
        ResetButton.Enabled = False

        SaveCheckBox.Enabled = False
        ADDR1UpDown.Enabled = False
        ADDR2UpDown.Enabled = False
        ProgramButton.Enabled = False

        UnitConfigurationData = 0
        UnitWriteData = 0

        ' Worked values: constant gives &H10, impulse gives &H40, and variable gives &H40 with
        ' write data 1. The save option doubles the configuration byte, so constant becomes &H20
        ' and impulse or variable becomes &H80.
        If (ConstantRadioButton.Checked = True) Then
            UnitConfigurationData = &H10
        End If

        If (ImpulsRadioButton.Checked = True) Then
            UnitConfigurationData = &H40
        End If

        If (VariabelRadioButton.Checked = True) Then
            UnitConfigurationData = &H40
            UnitWriteData = &H1
        End If

        If (SaveCheckBox.Checked = True) Then
            UnitConfigurationData = UnitConfigurationData * 2
        End If

        ' Clears any Continue click left over from an earlier run, so the first prompt in Write
        ' really waits.
        Interlocked.Exchange(Stopped, False)
        ProgramBackgroundWorker.RunWorkerAsync()
    End Sub

    Private Sub ContinueButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContinueButton.Click
        ' Releases whichever wait loop Write is currently in.
        Interlocked.Exchange(Stopped, True)
        ContinueButton.Visible = False
    End Sub

    Private Function Write(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        ' k is 2 when a second write to UnitControlAddress2 follows, which halves the early
        ' progress values (2 becomes 1, 50 becomes 25) so the first stage fills half the bar.
        Dim k As Integer = 1
        If UnitWriteData > 0 Then k = 2
        ' Clears the first cell before the operator prompt.
        SX.WriteCellReversed(UnitControlAddress1, 0, 1)
        worker.ReportProgress(2 \ k)
        Dim ReportTime As Date = Now.AddMinutes(5)
        ' Waits up to five minutes for Continue; on timeout it reports 100 with a message and
        ' returns Nothing, which the Boolean result turns into False.
        While Volatile.Read(Stopped) <> True
            If Now > ReportTime Then
                worker.ReportProgress(100, "Actie vroegtijdig gestopt.")
                Interlocked.Exchange(Stopped, False)
                Return Nothing
            End If
            System.Threading.Thread.Sleep(1)
        End While
        Interlocked.Exchange(Stopped, False)
        worker.ReportProgress(50 \ k, "Overmaken van de parameters...")

        ' Handshake: the configuration byte is written, then the cell must read 255 and afterwards
        ' 0, each within ten seconds; on either timeout the cell is reset to 0 and Write returns
        ' False.
        SX.WriteCellReversed(UnitControlAddress1, UnitConfigurationData, 1)

        ReportTime = Now.AddMilliseconds(10000)
        While SX.PeekCell(UnitControlAddress1, 1) <> 255
            If Now > ReportTime Then
                worker.ReportProgress(100, "Time out overmaken van parameters!")
                SX.WriteCellReversed(UnitControlAddress1, 0, 1)
                Return Nothing
            End If
            System.Threading.Thread.Sleep(1)
        End While


        ReportTime = Now.AddMilliseconds(10000)
        While SX.PeekCell(UnitControlAddress1, 1) <> 0
            If Now > ReportTime Then
                worker.ReportProgress(100, "Time out overmaken van parameters!")
                SX.WriteCellReversed(UnitControlAddress1, 0, 1)
                Return Nothing
            End If
            System.Threading.Thread.Sleep(1)
        End While

        ' Constant and impulse modes end here at 100 percent.
        If k = 1 Then
            worker.ReportProgress(100, "Parameters overgemaakt...")
            Return True
        End If

        ' Second stage for the variable mode: the second cell is cleared, and after a one-second
        ' pause progress 51 asks the operator to switch the machine off and continue.
        SX.WriteCellReversed(UnitControlAddress2, 0, 1)

        System.Threading.Thread.Sleep(1000)

        worker.ReportProgress(51)


#Region "Wait until stopped"
        ReportTime = Now.AddMinutes(5)
        While Volatile.Read(Stopped) <> True
            If Now > ReportTime Then
                worker.ReportProgress(100, "Actie vroegtijdig gestopt.")
                Interlocked.Exchange(Stopped, False)
                Return Nothing
            End If
            System.Threading.Thread.Sleep(1)
        End While
        Interlocked.Exchange(Stopped, False)
        worker.ReportProgress(75, "Overmaken van de parameters...")
#End Region

        ' Same 255-then-0 handshake as for the first cell, now writing UnitWriteData to the second
        ' address.
        SX.WriteCellReversed(UnitControlAddress2, UnitWriteData, 1)

        ReportTime = Now.AddMilliseconds(10000)
        While SX.PeekCell(UnitControlAddress2, 1) <> 255
            If Now > ReportTime Then
                worker.ReportProgress(100, "Time out overmaken van parameters!")
                SX.WriteCellReversed(UnitControlAddress2, 0, 1)
                Return Nothing
            End If
            System.Threading.Thread.Sleep(1)
        End While


        ReportTime = Now.AddMilliseconds(10000)
        While SX.PeekCell(UnitControlAddress2, 1) <> 0
            If Now > ReportTime Then
                worker.ReportProgress(100, "Time out overmaken van parameters!")
                SX.WriteCellReversed(UnitControlAddress2, 0, 1)
                Return Nothing
            End If
            System.Threading.Thread.Sleep(1)
        End While

        worker.ReportProgress(100, "Parameters overgemaakt...")

        Return True
    End Function
End Class
