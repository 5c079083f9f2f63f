' Programs a sensor through an SxDevice by writing a mode byte into one or two bus cells and
' waiting for the device to answer. The radio buttons and check boxes pick the mode and decide
' whether the second address field is shown and what range it has. The program button locks the
' inputs, derives Save1Value and Save2Value from the choices, and starts a background worker that
' runs SensorProgrammieren. Progress codes from the worker drive the status label and the continue
' button, and completion unlocks the inputs. The UI thread and the worker share the
' Programmiererfolg flag as a handshake: the continue button sets it and the worker polls it.
Imports System.ComponentModel
Imports System.Threading
Imports AC.StdControls.Toolkit.Common
Imports ComponentFactory.Krypton.Toolkit

Public NotInheritable Class ProgramControl4
    ''' <summary>
    ''' Address of the first cell, kept in step with Addr1UpDown and read by the worker thread.
    ''' </summary>
    Dim Save1Adress As Byte
    Dim Save2Adress As Byte
    ''' <summary>
    ''' Mode byte written to the first address, set on each program click.
    ''' </summary>
    Dim Save1Value As Byte
    ''' <summary>
    ''' Value for the second address; zero means programming takes one step only.
    ''' </summary>
    Dim Save2Value As Byte
    Private WithEvents SX As New DeviceProtocol.SxDevice
    ''' <summary>
    ''' The continue button sets this to True, and the worker clears it again after each wait so
    ''' that the next wait needs a new click.
    ''' </summary>
    Dim Programmiererfolg As Boolean = False
    Dim Notifier As New ByteNotifier

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub ParameterPanel_Load(sender As Object, e As EventArgs) Handles Me.Load
        ResetForm()
    End Sub

    ''' <summary>
    ''' Called on load and by the reset button, it returns the form to constant mode with the second
    ''' field hidden. The range 0..103 is set before Value = 1, so the value is valid even after mix
    ''' mode narrowed the range.
    ''' </summary>
    Public Sub ResetForm()
        ConstantRadioButton.Checked = True
        SeparateCheckBox.Checked = False
        SeparateCheckBox.Visible = True
        SaveCheckBox.Checked = False
        FeedbackCheckBox.Visible = False
        FeedbackCheckBox.Checked = False
        Addr1UpDown.Value = 0
        Addr2Label.Visible = False
        Addr2UpDown.Visible = False
        Addr2UpDown.Minimum = 0
        Addr2UpDown.Maximum = 103
        Addr2UpDown.Value = 1
        StatusLabel.Text = "Status:"
        ProgramProgressBar.Value = 0
    End Sub

    Private Sub KonstantRD_Checkedchanged(sender As Object, e As EventArgs) Handles ConstantRadioButton.CheckedChanged
        If ConstantRadioButton.Checked Then
            SeparateCheckBox.Checked = False
            SeparateCheckBox.Visible = True
            SaveCheckBox.Checked = False
            FeedbackCheckBox.Visible = False
            FeedbackCheckBox.Checked = False
            Addr2Label.Visible = False
            Addr2UpDown.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Impulse mode offers the feedback option in place of the separate-channel option.
    ''' </summary>
    Private Sub ImpulsRD_Checkedchanged(sender As Object, e As EventArgs) Handles ImpulsRadioButton.CheckedChanged
        If ImpulsRadioButton.Checked Then
            SeparateCheckBox.Checked = False
            SeparateCheckBox.Visible = False
            SaveCheckBox.Checked = False
            FeedbackCheckBox.Visible = True
            FeedbackCheckBox.Checked = False
            Addr2Label.Visible = False
            Addr2UpDown.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Value is set to 1 before the range narrows to 1..7, so it already fits. The Else branch
    ''' restores 0..103 when another mode is chosen.
    ''' </summary>
    Private Sub MixRD_CheckedChanged(sender As Object, e As EventArgs) Handles MixRadioButton.CheckedChanged
        If MixRadioButton.Checked Then
            SeparateCheckBox.Visible = False
            SaveCheckBox.Checked = False
            FeedbackCheckBox.Visible = False
            FeedbackCheckBox.Checked = False
            Addr2Label.Text = "Mix-Modul:"
            Addr2Label.Visible = True
            Addr2UpDown.Value = 1
            Addr2UpDown.Minimum = 1
            Addr2UpDown.Maximum = 7
            Addr2UpDown.Visible = True
        Else
            Addr2UpDown.Minimum = 0
            Addr2UpDown.Maximum = 103
        End If
    End Sub

    Private Sub ProgramBackgroundWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles ProgramWorker.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        e.Result = SensorProgrammieren(worker)
    End Sub

    ''' <summary>
    ''' The percentage doubles as a step code. 1 or 2 marks the first wait for continue: with two
    ''' steps 2\2 = 1, with one step 2\1 = 2. 51 marks the second wait, and every other value shows
    ''' the text passed as UserState.
    ''' </summary>
    Private Sub ProgramBackgroundWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles ProgramWorker.ProgressChanged
        Dim i As Integer = e.ProgressPercentage
        ProgramProgressBar.Value = i
        Select Case i
            Case 1, 2
                StatusLabel.Text = "Programmiervorgang läuft"
                ContinueButton.Visible = True
                Exit Select
            Case 51
                StatusLabel.Text = "Lesevorgang läuft"
                ContinueButton.Visible = True
                Exit Select
            Case Else
                StatusLabel.Text = CStr(e.UserState)
        End Select
    End Sub
    ''' <summary>
    ''' Unlocks every input the program click locked. If the worker threw an exception, its message
    ''' replaces the status text.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles ProgramWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            StatusLabel.Text = e.Error.Message
        End If
        ConstantRadioButton.Enabled = True
        ImpulsRadioButton.Enabled = True
        MixRadioButton.Enabled = True
        ResetButton.Enabled = True
        SeparateCheckBox.Enabled = True
        SaveCheckBox.Enabled = True
        FeedbackCheckBox.Enabled = True
        Addr1UpDown.Enabled = True
        Addr2UpDown.Enabled = True
        ProgramButton.Enabled = True
    End Sub
    ''' <summary>
    ''' With a separate channel, the second field holds the channel number.
    ''' </summary>
    Private Sub checkbox_Checkedchanged(sender As Object, e As EventArgs) Handles SeparateCheckBox.CheckedChanged
        If SeparateCheckBox.Checked Then
            Addr2Label.Text = "Kanalnummer:"
            Addr2Label.Visible = True
            Addr2UpDown.Visible = True
        Else
            Addr2Label.Visible = False
            Addr2UpDown.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' With feedback, the second field holds the read range.
    ''' </summary>
    Private Sub checkbox2_Checkedchanged(sender As Object, e As EventArgs) Handles FeedbackCheckBox.CheckedChanged
        If FeedbackCheckBox.Checked Then
            Addr2Label.Text = "Lesebereich:"
            Addr2Label.Visible = True
            Addr2UpDown.Visible = True
        Else
            Addr2Label.Visible = False
            Addr2UpDown.Visible = False
        End If
    End Sub
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so the second field follows only when its channel or feedback
    ''' option is active. It is then set to the next address, capped at Maximum: 103 gives Min(104,
    ''' 103) = 103.
    ''' </summary>
    Private Sub Addr1UpDown_ValueChanged(sender As Object, e As EventArgs) Handles Addr1UpDown.ValueChanged
        Save1Adress = CByte(Addr1UpDown.Value)
        Notifier.RaiseReceived(Save1Adress)
        If SeparateCheckBox.Visible And SeparateCheckBox.Checked Or FeedbackCheckBox.Visible And FeedbackCheckBox.Checked Then
            Addr2UpDown.Value = Math.Min(Save1Adress + 1, Addr2UpDown.Maximum)
        End If
    End Sub

    ''' <summary>
    ''' The second address is notified only while that field is in use.
    ''' </summary>
    Private Sub Addr2UpDown_ValueChanged(sender As Object, e As EventArgs) Handles Addr2UpDown.ValueChanged
        Save2Adress = CByte(Addr2UpDown.Value)
        If SeparateCheckBox.Visible And SeparateCheckBox.Checked Or FeedbackCheckBox.Visible And FeedbackCheckBox.Checked Then
            Notifier.RaiseSent(Save2Adress)
        End If
    End Sub

    Private Sub PRogrammBtn_Click(sender As Object, e As EventArgs) Handles ProgramButton.Click
        ' Validate commits any typed value in the up-down controls before it is read. The inputs
        ' are locked so that the values read by the worker cannot change during a run.
        Me.Validate()
        ConstantRadioButton.Enabled = False
        ImpulsRadioButton.Enabled = False
        MixRadioButton.Enabled = False
        ResetButton.Enabled = False
        SeparateCheckBox.Enabled = False
        SaveCheckBox.Enabled = False
        FeedbackCheckBox.Enabled = False
        Addr1UpDown.Enabled = False
        Addr2UpDown.Enabled = False
        ProgramButton.Enabled = False

        ' Constant mode uses 16 and impulse or mix use 64, and saving doubles the value: constant
        ' plus save gives 32, impulse plus save gives 128. Save2Value is 1 for a separate channel
        ' or feedback and 2 for mix.
        Save1Value = 0
        Save2Value = 0
        If ConstantRadioButton.Checked Then
            Save1Value = 16
            If SeparateCheckBox.Checked Then
                Save2Value = 1
            End If
        End If
        If ImpulsRadioButton.Checked Then
            Save1Value = 64
            If FeedbackCheckBox.Checked Then
                Save2Value = 1
            End If
        End If
        If MixRadioButton.Checked Then
            Save1Value = 64
            Save2Value = 2
        End If
        If SaveCheckBox.Checked Then
            Save1Value *= 2
        End If
        ' Clearing the flag first stops an earlier continue click from skipping the first wait.
        Interlocked.Exchange(Programmiererfolg, False)
        ProgramWorker.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Hidden here, the button shows again on the next progress code of 1, 2 or 51.
    ''' </summary>
    Private Sub ContinueBtn_Click(sender As Object, e As EventArgs) Handles ContinueButton.Click
        Interlocked.Exchange(Programmiererfolg, True)
        ContinueButton.Visible = False
    End Sub

    ''' <summary>
    ''' For each address it writes 0, waits up to five minutes for continue, and writes the mode
    ''' value. It then waits up to ten seconds for the cell to read 255 and another ten seconds for
    ''' it to read 0. Each timeout reports 100 with a message and returns False, and a timeout on
    ''' the cell also writes 0 back to that cell.
    ''' </summary>
    Private Function SensorProgrammieren(ByVal e As BackgroundWorker) As Boolean
        ' Sensoren programmieren
        Dim schritte As Integer = 1
        ' With two steps, every progress value is halved, so the first step reports 1 and 25 and
        ' the second reports 51 and 75.
        If Save2Value > 0 Then
            schritte = 2
        End If
        SX.WriteCellReversed(Save1Adress, 0, 1)
        e.ReportProgress(2 \ schritte)

        ' The flag is polled every millisecond until the deadline passes.
        Dim warten As DateTime = Now.AddMinutes(5)
        While Volatile.Read(Programmiererfolg) <> True
            If (Now() > warten) Then
                e.ReportProgress(100, "Programmfehler!")
                Interlocked.Exchange(Programmiererfolg, False)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        ' Programmiervorgang starten
        Interlocked.Exchange(Programmiererfolg, False)
        ' This is 50 for one step and 25 for two.
        e.ReportProgress(50 \ schritte, "Sender positionieren")
        SX.WriteCellReversed(Save1Adress, Save1Value, 1)
        warten = Now.AddMilliseconds(10000)
        ' The device is expected to answer 255 and then return the cell to 0.
        While SX.PeekCell(Save1Adress, 1) <> 255
            If (Now() > warten) Then
                e.ReportProgress(100, "Ausrichtung wurde nicht erkannt")
                SX.WriteCellReversed(Save1Adress, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        warten = Now.AddMilliseconds(10000)
        While SX.PeekCell(Save1Adress, 1) <> 0
            If (Now() > warten) Then
                e.ReportProgress(100, "Ausrichtung wurde nicht erkannt")
                SX.WriteCellReversed(Save1Adress, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        ' With one step there is no second cell, so the run ends here.
        If schritte = 1 Then
            e.ReportProgress(100, "Programmierung erfolgreich")
            Return True
        End If
        ' The second cell is cleared, then a one-second pause comes before the user is asked to
        ' continue.
        SX.WriteCellReversed(Save2Adress, 0, 1)
        Threading.Thread.Sleep(1000)

        ' Code 51 switches the label to reading and shows the continue button.
        e.ReportProgress(51)
        ' Programmiervorgang starten
        warten = Now.AddMinutes(5)
        While Volatile.Read(Programmiererfolg) <> True
            If (Now() > warten) Then
                e.ReportProgress(100, "Programmfehler!")
                Interlocked.Exchange(Programmiererfolg, False)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        Interlocked.Exchange(Programmiererfolg, False)
        ' The second step repeats the first, using Save2Adress and Save2Value.
        e.ReportProgress(75, "Sender positionieren")
        SX.WriteCellReversed(Save2Adress, Save2Value, 1)
        warten = Now.AddMilliseconds(10000)
        While SX.PeekCell(Save2Adress, 1) <> 255
            If (Now() > warten) Then
                e.ReportProgress(100, "Ausrichtung wurde nicht erkannt")
                SX.WriteCellReversed(Save2Adress, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        warten = Now.AddMilliseconds(10000)
        While SX.PeekCell(Save2Adress, 1) <> 0
            If (Now() > warten) Then
                e.ReportProgress(100, "Ausrichtung wurde nicht erkannt")
                SX.WriteCellReversed(Save2Adress, 0, 1)
                Return False
            End If
            Threading.Thread.Sleep(1)
        End While
        e.ReportProgress(100, "Programmierung erfolgreich")
        Return True
    End Function

End Class
