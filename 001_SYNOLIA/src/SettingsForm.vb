''' <summary>
''' The settings dialog: every program setting in a property grid. OK saves them, Cancel reloads
''' the stored values.
''' </summary>
Friend Class SettingsForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents SettingsGrid As New System.Windows.Forms.PropertyGrid
    Friend WithEvents OKButton As New System.Windows.Forms.Button
    Friend WithEvents CancelButton1 As New System.Windows.Forms.Button

    Public Sub New()
        SettingsGrid.Location = New System.Drawing.Point(6, 6)
        SettingsGrid.Size = New System.Drawing.Size(388, 330)
        SettingsGrid.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        SettingsGrid.SelectedObject = ProjectSettings.GetSettings()
        OKButton.Text = "OK"
        OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        OKButton.Location = New System.Drawing.Point(238, 342)
        OKButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        CancelButton1.Text = "Cancel"
        CancelButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CancelButton1.Location = New System.Drawing.Point(319, 342)
        CancelButton1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Controls.AddRange(New System.Windows.Forms.Control() {SettingsGrid, OKButton, CancelButton1})
        AcceptButton = OKButton
        CancelButton = CancelButton1
        ClientSize = New System.Drawing.Size(400, 372)
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        ProjectSettings.GetSettings().Save()
    End Sub

    Private Sub CancelButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton1.Click
        ProjectSettings.GetSettings().Reload()
    End Sub

End Class
