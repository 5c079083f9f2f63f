''' <summary>
''' The load test hosted by SetupForm: while it runs it writes a changing value to one bus cell
''' on every timer tick and counts the writes.
''' </summary>
Friend Class LoadTestForm
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents AddressUpDown As New System.Windows.Forms.NumericUpDown
    Friend WithEvents StartStopButton As New System.Windows.Forms.Button
    Friend WithEvents CountLabel As New System.Windows.Forms.Label
    Friend WithEvents TestTimer As New System.Windows.Forms.Timer
    Private SX As New DeviceProtocol.SxDevice
    Private _count As Integer

    Public Sub New()
        AddressUpDown.Maximum = 111
        AddressUpDown.Location = New System.Drawing.Point(6, 6)
        AddressUpDown.Width = 60
        StartStopButton.Text = "Start"
        StartStopButton.Location = New System.Drawing.Point(72, 4)
        CountLabel.Location = New System.Drawing.Point(6, 36)
        CountLabel.AutoSize = True
        CountLabel.Text = "0"
        TestTimer.Interval = 50
        Controls.AddRange(New System.Windows.Forms.Control() {AddressUpDown, StartStopButton, CountLabel})
        Size = New System.Drawing.Size(185, 160)
    End Sub

    Private Sub StartStopButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StartStopButton.Click
        If TestTimer.Enabled Then
            TestTimer.Stop()
            StartStopButton.Text = "Start"
        Else
            _count = 0
            TestTimer.Start()
            StartStopButton.Text = "Stop"
        End If
    End Sub

    Private Sub TestTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TestTimer.Tick
        _count += 1
        SX.WriteCell(CByte(AddressUpDown.Value), 0, CByte(_count Mod 256))
        CountLabel.Text = CStr(_count)
    End Sub

End Class
