' Shows version details and a profile picker, then passes the chosen profile on to loading and
' shows its progress. On load, confirmation runs at once when the migration flag is not set or
' only one profile exists. Confirming saves the active profile and sets the shared MessageBus
' fields StatusText and then IsActive. Loader progress events are marshalled onto the form's
' thread, and a status of 100 closes the form.
Imports System.Threading

Friend NotInheritable Class SplashForm

    Public Sub New()

        Loader = New MessageBus()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    Private WithEvents Loader As MessageBus

    Private Sub OnProgress(status As Integer, message As String) Handles Loader.ProgressChanged
        ' Events that arrive before the window handle exists are dropped; Invoke blocks the
        ' raising thread until the update has run.
        If Me.Created Then Me.Invoke(New ProgressUpdate(AddressOf UpdateProgressSafely), status, message)
    End Sub
    Private Delegate Sub ProgressUpdate(status As Integer, message As String)

    Private Sub UpdateProgressSafely(ByVal status As Integer, ByVal message As String)
        ' Status values above 100 are ignored.
        If status < 100 Then
            ProgressBar1.Value = status
            Label2.Text = message
        ElseIf status = 100 Then
            Me.TopMost = False
            Me.TopLevel = False
            Me.SendToBack()
            Me.Close()
        End If
    End Sub

    Private Sub SplashForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Dim nextTime As Boolean = Not Startup.ProfileStorage.IsMigrationDone()
        Label1.Text = String.Format(StringResources.LookupString(1433248029), CStr(ProjectInstances.GetKf().Info.Version.Major), CStr(ProjectInstances.GetKf().Info.Version.Minor))
        KryptonLabel2.Text = ProjectInstances.GetKf().Info.Version.ToString
        KryptonLabel1.Text = ProjectInstances.GetKf().Info.Copyright
        For Each pf In Startup.ProfileStorage.ListProfiles()
            ProfileComboBox.Items.Add(pf.Name)
        Next
        ProfileComboBox.Text = Startup.ProfileStorage.GetActiveProfileName()
        ' A single profile skips the picker even when migration is already done.
        If ProfileComboBox.Items.Count = 1 Then nextTime = True
        SelectProfilePanel.Visible = Not nextTime
        ProfileCheckBox.Checked = nextTime
        If nextTime Then
            ProfileButtonClicked()
        Else
            Label2.Text = StringResources.LookupString(1433248255)
            ProfileComboBox.Enabled = True
            ProfileCheckBox.Enabled = True
            ProfileButton.Enabled = True
        End If
    End Sub

    Private Sub ProfileButton_Click(sender As Object, e As System.EventArgs) Handles ProfileButton.Click
        ProfileButtonClicked()
    End Sub

    Private Sub ProfileButtonClicked()
        Label2.Text = StringResources.LookupString(1433248200)
        SelectProfilePanel.Visible = False
        ProfileComboBox.Enabled = False
        ProfileCheckBox.Enabled = False
        ProfileButton.Enabled = False

        ' Checking the box clears the flag, so on the next launch IsMigrationDone is False,
        ' nextTime is True and the picker is skipped again.
        If ProfileCheckBox.Checked Then Startup.ProfileStorage.SetMigrationDone(False)
        Startup.ProfileStorage.SetActiveProfile(ProfileComboBox.Text)
        ' The name is written before IsActive is set, so a reader that sees IsActive already finds
        ' it.
        Threading.Interlocked.Exchange(MessageBus.StatusText, ProfileComboBox.Text)
        Interlocked.Exchange(MessageBus.IsActive, True)
    End Sub

End Class
