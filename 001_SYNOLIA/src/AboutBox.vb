''' <summary>
''' Shows the program's name, version and copyright.
''' </summary>
Friend Class AboutBox
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents InfoLabel As New System.Windows.Forms.Label
    Friend WithEvents OKButton As New System.Windows.Forms.Button

    Public Sub New()
        InfoLabel.Location = New System.Drawing.Point(12, 12)
        InfoLabel.AutoSize = True
        InfoLabel.Text = My.Application.Info.ProductName & vbCrLf & My.Application.Info.Version.ToString() & vbCrLf & My.Application.Info.Copyright & vbCrLf & My.Application.Info.Description
        OKButton.Text = "OK"
        OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        OKButton.Location = New System.Drawing.Point(12, 100)
        Controls.AddRange(New System.Windows.Forms.Control() {InfoLabel, OKButton})
        AcceptButton = OKButton
        ClientSize = New System.Drawing.Size(320, 135)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = My.Application.Info.Title
    End Sub

End Class
