''' <summary>
''' The network server dialog, opened at the mouse: the port that the network interface listens
''' on ("Porta" in the settings store). OK stores it.
''' </summary>
Friend Class PositionedDialog
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents PortUpDown As New System.Windows.Forms.NumericUpDown
    Friend WithEvents OKButton As New System.Windows.Forms.Button
    Friend WithEvents CancelButton1 As New System.Windows.Forms.Button
    Private _store As New DecoderDataSetModule.SettingsStore

    Public Sub New()
        PortUpDown.Maximum = 65535
        PortUpDown.Location = New System.Drawing.Point(12, 12)
        PortUpDown.Width = 120
        Dim stored As String = _store.GetSettingValue("Porta", String.Empty)
        If IsNumeric(stored) Then
            PortUpDown.Value = Math.Max(0, Math.Min(65535, CInt(stored)))
        End If
        OKButton.Text = "OK"
        OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        OKButton.Location = New System.Drawing.Point(12, 42)
        CancelButton1.Text = "Cancel"
        CancelButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CancelButton1.Location = New System.Drawing.Point(93, 42)
        Controls.AddRange(New System.Windows.Forms.Control() {PortUpDown, OKButton, CancelButton1})
        AcceptButton = OKButton
        CancelButton = CancelButton1
        ClientSize = New System.Drawing.Size(180, 74)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        _store.SetSettingValue("Porta", CStr(CInt(PortUpDown.Value)))
    End Sub

End Class
