Namespace SYNOLIA
Public Class KlocoDialog

    ''' <summary>
    ''' Runs on Shown and on every DBnameChanged, so title and icon follow the panel.
    ''' </summary>
    Private Sub UpdateUI()
        Me.Text = "MAINTENACE CHECK SHEET " & KLoco1.KForm.Text
        Dim myBitMap As Bitmap = KLoco1.KForm_Icon.Image
        Me.Icon = Icon.FromHandle(myBitMap.GetHicon)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
    Friend Function GetValueControl() As DashboardPanel
        Return KLoco1
    End Function
    Private Sub PropertyChange(ByVal n_dbname As Integer) Handles KLoco1.LokState
        UpdateUI()
    End Sub
    Private Sub KlocoDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UpdateUI()
    End Sub
End Class
End Namespace
