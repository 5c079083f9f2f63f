''' <summary>
''' The profiles: lists the stored profiles and creates, renames, moves or deletes one through
''' ProfileStorage.
''' </summary>
Friend Class ProfileManagerDialog
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents ProfileListBox As New System.Windows.Forms.ListBox
    Friend WithEvents NameTextBox As New System.Windows.Forms.TextBox
    Friend WithEvents FolderTextBox As New System.Windows.Forms.TextBox
    Friend WithEvents CreateButton As New System.Windows.Forms.Button
    Friend WithEvents RenameButton As New System.Windows.Forms.Button
    Friend WithEvents MoveButton As New System.Windows.Forms.Button
    Friend WithEvents DeleteButton As New System.Windows.Forms.Button
    Friend WithEvents CloseButton As New System.Windows.Forms.Button

    Public Sub New()
        ProfileListBox.Location = New System.Drawing.Point(12, 12)
        ProfileListBox.Size = New System.Drawing.Size(200, 160)
        NameTextBox.Location = New System.Drawing.Point(12, 180)
        NameTextBox.Width = 200
        FolderTextBox.Location = New System.Drawing.Point(12, 206)
        FolderTextBox.Width = 200
        CreateButton.Text = "Create"
        CreateButton.Location = New System.Drawing.Point(220, 12)
        RenameButton.Text = "Rename"
        RenameButton.Location = New System.Drawing.Point(220, 42)
        MoveButton.Text = "Move"
        MoveButton.Location = New System.Drawing.Point(220, 72)
        DeleteButton.Text = "Delete"
        DeleteButton.Location = New System.Drawing.Point(220, 102)
        CloseButton.Text = "Close"
        CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CloseButton.Location = New System.Drawing.Point(220, 204)
        Controls.AddRange(New System.Windows.Forms.Control() {ProfileListBox, NameTextBox, FolderTextBox, CreateButton, RenameButton, MoveButton, DeleteButton, CloseButton})
        CancelButton = CloseButton
        ClientSize = New System.Drawing.Size(310, 240)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        LoadProfiles()
    End Sub

    Private Sub LoadProfiles()
        ProfileListBox.Items.Clear()
        Try
            For Each entry As Startup.ProfileStorage.ProfileEntry In Startup.ProfileStorage.ListProfiles()
                ProfileListBox.Items.Add(entry.Name)
            Next
        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
        End Try
    End Sub

    Private Function SelectedName() As String
        If ProfileListBox.SelectedItem Is Nothing Then
            Return String.Empty
        End If
        Return CStr(ProfileListBox.SelectedItem)
    End Function

    Private Sub ProfileListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ProfileListBox.SelectedIndexChanged
        NameTextBox.Text = SelectedName()
        FolderTextBox.Text = Startup.ProfileStorage.GetProfileFolder(SelectedName())
    End Sub

    Private Sub CreateButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CreateButton.Click
        If Startup.ProfileStorage.IsProfileNameAllowed(NameTextBox.Text) Then
            Startup.ProfileStorage.CreateProfile(NameTextBox.Text, False, FolderTextBox.Text)
            LoadProfiles()
        End If
    End Sub

    Private Sub RenameButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RenameButton.Click
        If SelectedName() <> String.Empty AndAlso Startup.ProfileStorage.IsProfileNameAllowed(NameTextBox.Text) Then
            Startup.ProfileStorage.RenameProfile(SelectedName(), NameTextBox.Text)
            LoadProfiles()
        End If
    End Sub

    Private Sub MoveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MoveButton.Click
        If SelectedName() <> String.Empty Then
            Startup.ProfileStorage.MoveProfileFolder(SelectedName(), FolderTextBox.Text)
            LoadProfiles()
        End If
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        If SelectedName() <> String.Empty Then
            Startup.ProfileStorage.DeleteProfile(SelectedName())
            LoadProfiles()
        End If
    End Sub

End Class
