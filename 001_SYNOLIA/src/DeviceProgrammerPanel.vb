' Edits and transfers single device parameters from a user control. The numeric fields copy device
' type, ADDR1, parameter index and value, restart and block settings into shared fields as they
' change. Program and Read each disable the inputs, set the transfer direction and start the
' background worker. The worker calls RunTransfer, which sends one parameter through
' DeviceProtocol.Logger.OnPacketReceived, and the completion handler re-enables the inputs.
Imports System.ComponentModel
Imports System.Threading

Partial Public NotInheritable Class DeviceProgrammerPanel
    Inherits UserControl
    Dim addr1Value As Byte
    Dim paramIndex As Byte
    ''' <summary>
    ''' Holds one value for each possible parameter index (0 to 255), so any Byte index read from
    ''' paramIndex is in range.
    ''' </summary>
    Dim paramValues(255) As Byte
    Dim deviceType As Byte
    Dim isProgramming As Boolean = False
    Dim notifier As New ByteNotifier
    ''' <summary>
    ''' The low two bits hold the parameter block, bit 6 (&amp;H40) the restart option and bit 7
    ''' (&amp;H80) the program direction; the whole byte is passed with each transfer.
    ''' </summary>
    Dim controlFlags As Byte
    Private Sub DeviceProgrammerPanel_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call ResetControls()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub ResetControls()
        DeviceTypeNumericUpDown.Value = 0
        ADDR1UpDown.Value = 1
        ParamNumericUpDown.Value = 0
        StatusLabel.Text = StringResources.LookupString(1433145488)
        ProgramProgressBar.Value = 0
    End Sub
    Private Sub EnableControls()
        ResetButton.Enabled = True
        DeviceTypeNumericUpDown.Enabled = True
        ADDR1UpDown.Enabled = True
        ParamNumericUpDown.Enabled = True
        ParamValueNumericUpDown.Enabled = True
        RestartCheckBox.Enabled = True
        ParamBlockNumericUpDown.Enabled = True
        ProgramButton.Enabled = True
        ReadButton.Enabled = True
    End Sub
    Private Sub DisableControls()
        ResetButton.Enabled = False
        DeviceTypeNumericUpDown.Enabled = False
        ADDR1UpDown.Enabled = False
        ParamNumericUpDown.Enabled = False
        ParamValueNumericUpDown.Enabled = False
        RestartCheckBox.Enabled = False
        ParamBlockNumericUpDown.Enabled = False
        ProgramButton.Enabled = False
        ReadButton.Enabled = False
    End Sub
    Private Sub ClearParameters()
        ' ReDim without Preserve replaces the array with 256 zeroed entries, so every index
        ' returns 0 until it is edited again.
        ReDim paramValues(255)
        ParamNumericUpDown.Value = 0
        ParamValueNumericUpDown.Value = 0
        StatusLabel.Text = StringResources.LookupString(1433145488)
        ProgramProgressBar.Value = 0
    End Sub
    Private Sub ProgramBackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ProgramBackgroundWorker.DoWork
        Dim bg As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        ' The Boolean result from RunTransfer reaches RunWorkerCompleted as e.Result.
        e.Result = RunTransfer(bg)
    End Sub
    Private Sub ProgramBackgroundWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles ProgramBackgroundWorker.ProgressChanged
        Dim bh As Integer = e.ProgressPercentage
        ' Progress values are 50 before the call, then 100 on success or 75 on failure, all within
        ' the bar's 0 to 100 range.
        ProgramProgressBar.Value = bh
        StatusLabel.Text = CStr(e.UserState)
    End Sub
    Private Sub ProgramBackgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramBackgroundWorker.RunWorkerCompleted
        ' After a successful read (isProgramming False), the value now stored for the current
        ' index is shown in the value field.
        If e.Result = True Then
            If Interlocked.Read(isProgramming) = 0 Then
                ParamValueNumericUpDown.Value = Interlocked.Read(paramValues(Interlocked.Read(paramIndex)))
            End If
        End If
        ' The read path cleared bit 6, so the restart bit is set again from the checkbox before
        ' the inputs are re-enabled.
        If RestartCheckBox.Checked Then
            Interlocked.Exchange(controlFlags, controlFlags Or &H40)
        Else
            Interlocked.Exchange(controlFlags, controlFlags And &HBF)
        End If
        Call EnableControls()
    End Sub
    Private Sub ResetButton_Click(sender As Object, e As EventArgs) Handles ResetButton.Click
        Call ClearParameters()
    End Sub
    Private Sub ADDR1UpDown_ValueChanged(sender As Object, e As EventArgs) Handles ADDR1UpDown.ValueChanged
        Interlocked.Exchange(addr1Value, Convert.ToByte(ADDR1UpDown.Value))
        ' Only ADDR1 values of 0 to &H6F are passed to notifier.RaiseReceived; higher values only
        ' update the hex label.
        Select Case Interlocked.Read(addr1Value)
            Case Is <= &H6F
                Call notifier.RaiseReceived(Interlocked.Read(addr1Value))
        End Select
        ADDR1HexLabel.Text = StringResources.LookupString(1433226811) & Convert.ToInt32(ADDR1UpDown.Value).ToString(StringResources.LookupString(1433173401))
    End Sub
    Private Sub ProgramButton_Click(sender As Object, e As EventArgs) Handles ProgramButton.Click
        ' Validate commits a pending edit in a numeric field, so its ValueChanged handler updates
        ' the shared fields before the worker reads them.
        Call Me.Validate()
        Call DisableControls()
        ' RunTransfer reads this flag to choose the program or read path.
        Interlocked.Exchange(isProgramming, True)
        Call ProgramBackgroundWorker.RunWorkerAsync()
    End Sub
    Private Sub ReadButton_Click(sender As Object, e As EventArgs) Handles ReadButton.Click
        Call Me.Validate()
        Call DisableControls()
        Interlocked.Exchange(isProgramming, False)
        Call ProgramBackgroundWorker.RunWorkerAsync()
    End Sub
    Private Function RunTransfer(ByVal worker As BackgroundWorker) As Boolean
        ' The value is captured before either path runs, so the same byte is sent whatever the
        ' direction.
        Dim j As Byte = Interlocked.Read(paramValues(Interlocked.Read(paramIndex)))
        Dim bt As Boolean = False
        If Interlocked.Read(isProgramming) = True Then
            ' Programming sets bit 7 and leaves the restart and block bits as they are, e.g. &H41
            ' becomes &HC1.
            Interlocked.Exchange(controlFlags, controlFlags Or &H80)
            worker.ReportProgress(50, String.Format(StringResources.LookupString(1433226802), CStr(Interlocked.Read(paramIndex))))
            bt = DeviceProtocol.Logger.OnPacketReceived(Interlocked.Read(paramIndex), j, Interlocked.Read(addr1Value), Interlocked.Read(controlFlags), Interlocked.Read(deviceType))
            If bt Then
                worker.ReportProgress(100, String.Format(StringResources.LookupString(1433226990), CStr(Interlocked.Read(paramIndex))))
            Else
                worker.ReportProgress(75, String.Format(StringResources.LookupString(1433226944), CStr(Interlocked.Read(paramIndex))))
            End If
        Else
            ' Reading clears bits 6 and 7 but keeps the block bits, e.g. &HC2 becomes &H02.
            Interlocked.Exchange(controlFlags, controlFlags And &H3F)
            worker.ReportProgress(50, String.Format(StringResources.LookupString(1433226889), CStr(Interlocked.Read(paramIndex))))
            bt = DeviceProtocol.Logger.OnPacketReceived(Interlocked.Read(paramIndex), j, Interlocked.Read(addr1Value), Interlocked.Read(controlFlags), Interlocked.Read(deviceType))
            If bt Then
                worker.ReportProgress(100, String.Format(StringResources.LookupString(1433227117), CStr(Interlocked.Read(paramIndex))))
                Interlocked.Exchange(paramValues(Interlocked.Read(paramIndex)), j)
            Else
                worker.ReportProgress(75, String.Format(StringResources.LookupString(1433227076), CStr(Interlocked.Read(paramIndex))))
            End If
        End If
        Return bt
    End Function
    Private Sub DeviceTypeNumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles DeviceTypeNumericUpDown.ValueChanged
        Interlocked.Exchange(deviceType, DeviceTypeNumericUpDown.Value)
        DeviceTypeHexLabel.Text = StringResources.LookupString(1433226811) & Convert.ToInt32(DeviceTypeNumericUpDown.Value).ToString(StringResources.LookupString(1433173401))
    End Sub
    Private Sub ParamNumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles ParamNumericUpDown.ValueChanged
        Interlocked.Exchange(paramIndex, ParamNumericUpDown.Value)
        ' Changing the index loads that slot's stored value into the value field, which raises
        ' that field's ValueChanged handler.
        ParamValueNumericUpDown.Value = Interlocked.Read(paramValues(Interlocked.Read(paramIndex)))
        ParamHexLabel.Text = StringResources.LookupString(1433226811) & Convert.ToInt32(ParamNumericUpDown.Value).ToString(StringResources.LookupString(1433173401))
    End Sub
    Private Sub ParamValueNumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles ParamValueNumericUpDown.ValueChanged
        ' Each edit of the value field is stored straight into the slot for the current index, so
        ' every index keeps its own value until ClearParameters runs.
        Interlocked.Exchange(paramValues(paramIndex), ParamValueNumericUpDown.Value)
        ParamValueHexLabel.Text = StringResources.LookupString(1433226811) & Convert.ToInt32(ParamValueNumericUpDown.Value).ToString(StringResources.LookupString(1433173401))
    End Sub
    Private Sub RestartCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles RestartCheckBox.CheckedChanged
        If RestartCheckBox.Checked Then
            ' Sets bit 6 (64 = &H40), and clearing it with 191 (&HBF) leaves every other bit
            ' unchanged.
            Interlocked.Exchange(controlFlags, controlFlags Or 64)
        Else
            Interlocked.Exchange(controlFlags, controlFlags And 191)
        End If
    End Sub
    Private Sub ParamBlockNumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles ParamBlockNumericUpDown.ValueChanged
        ' Only the low two bits are kept, e.g. a value of 6 gives 6 And 3 = 2.
        Dim ADDR1ParamBlockByte As Byte = Convert.ToByte(ParamBlockNumericUpDown.Value) And &H3
        ' The old block bits are cleared with &HFC before the new ones are added, e.g. flags &H41
        ' with block 2 becomes &H42.
        Interlocked.Exchange(controlFlags, (controlFlags And &HFC) Or ADDR1ParamBlockByte)
        ParamBlockHexLabel.Text = StringResources.LookupString(1433226811) & CInt(ADDR1ParamBlockByte).ToString(StringResources.LookupString(1433173401))
    End Sub
End Class
