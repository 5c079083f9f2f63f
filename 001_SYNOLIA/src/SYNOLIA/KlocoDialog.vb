' Keeps this dialog's caption and window icon in step with KLoco1. Both are refreshed when the
' dialog is shown and each time KLoco1 raises LokState. The icon is built from a native handle,
' copied into an Icon the form owns, and the old copy is disposed after the swap. The last copy is
' released when the form is disposed.
Namespace SYNOLIA
Public Class KlocoDialog

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
    ''' <summary>
    ''' The icon this form created and must dispose. It is replaced on each UpdateUI call and
    ''' released in the Disposed handler.
    ''' </summary>
    Private ownedIcon As Icon

    Private Sub UpdateUI()
        Me.Text = "MAINTENACE CHECK SHEET " & KLoco1.KForm.Text
        Dim myBitMap As Bitmap = KLoco1.KForm_Icon.Image
        ' GetHicon creates a new native icon handle on every call.
        Dim hIcon As IntPtr = myBitMap.GetHicon
        Dim oldIcon As Icon = ownedIcon
        Using tmpIcon As Icon = Icon.FromHandle(hIcon)
            ' The clone is kept instead of tmpIcon, because tmpIcon is disposed at End Using and
            ' hIcon is destroyed below.
            ownedIcon = CType(tmpIcon.Clone(), Icon)
        End Using
        ' The icon handle is a Windows object; under Mono it is not one, and user32 is not there.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        Me.Icon = ownedIcon
        ' The old icon is disposed only after the form points at the new one.
        If oldIcon IsNot Nothing Then oldIcon.Dispose()
    End Sub

    Private Sub KlocoDialog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If ownedIcon IsNot Nothing Then
            ownedIcon.Dispose()
            ownedIcon = Nothing
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
    Friend Function GetValueControl() As DashboardPanel
        Return KLoco1
    End Function
    ''' <summary>
    ''' The argument is ignored, so any LokState event refreshes the caption and icon.
    ''' </summary>
    Private Sub PropertyChange(ByVal n_dbname As Integer) Handles KLoco1.LokState
        UpdateUI()
    End Sub
    Private Sub KlocoDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UpdateUI()
    End Sub
End Class
End Namespace
