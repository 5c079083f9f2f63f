''' <summary>
''' The licence dialog: shows the kind, owner and expiry of the installed key.
''' </summary>
Friend Class OptionsForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents InfoLabel As New System.Windows.Forms.Label
    Friend WithEvents OKButton As New System.Windows.Forms.Button

    Public Sub New()
        InfoLabel.Location = New System.Drawing.Point(12, 12)
        InfoLabel.AutoSize = True
        InfoLabel.Text = Activation.KeyKind.ToString() & vbCrLf & Activation.KeyOwner & vbCrLf & Activation.ExpiryDate.ToShortDateString()
        OKButton.Text = "OK"
        OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        OKButton.Location = New System.Drawing.Point(12, 80)
        Controls.AddRange(New System.Windows.Forms.Control() {InfoLabel, OKButton})
        AcceptButton = OKButton
        ClientSize = New System.Drawing.Size(280, 115)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
    End Sub

End Class
