''' <summary>
''' The serial settings: the port and baud rate of the command station. OK stores and saves them.
''' </summary>
Friend Class SerialSettingsForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents PortComboBox As New System.Windows.Forms.ComboBox
    Friend WithEvents BaudComboBox As New System.Windows.Forms.ComboBox
    Friend WithEvents OKButton As New System.Windows.Forms.Button
    Friend WithEvents CancelButton1 As New System.Windows.Forms.Button

    Public Sub New()
        PortComboBox.Location = New System.Drawing.Point(12, 12)
        PortComboBox.Width = 120
        PortComboBox.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        PortComboBox.Text = ProjectSettings.GetSettings().BELREBEXPort
        BaudComboBox.Location = New System.Drawing.Point(12, 40)
        BaudComboBox.Width = 120
        BaudComboBox.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "230400"})
        BaudComboBox.Text = CStr(ProjectSettings.GetSettings().BELREBEXBaudRate)
        OKButton.Text = "OK"
        OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        OKButton.Location = New System.Drawing.Point(12, 72)
        CancelButton1.Text = "Cancel"
        CancelButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CancelButton1.Location = New System.Drawing.Point(93, 72)
        Controls.AddRange(New System.Windows.Forms.Control() {PortComboBox, BaudComboBox, OKButton, CancelButton1})
        AcceptButton = OKButton
        CancelButton = CancelButton1
        ClientSize = New System.Drawing.Size(180, 104)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        ProjectSettings.GetSettings().BELREBEXPort = PortComboBox.Text
        If IsNumeric(BaudComboBox.Text) Then
            ProjectSettings.GetSettings().BELREBEXBaudRate = CInt(BaudComboBox.Text)
        End If
        ProjectSettings.GetSettings().Save()
    End Sub

End Class
