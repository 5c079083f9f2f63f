''' <summary>
''' The question that SqlCeDataAccess.EditDecoderEntry asks when the central's program for an address
''' differs from the stored one: it shows both records side by side, the central's (Z) and the
''' stored one (S). OK keeps the central's record (it is saved), Cancel keeps the stored one (it is
''' written back to the central).
''' </summary>
Public Class PairCompareDialog
    Inherits System.Windows.Forms.Form

    Private ReadOnly ValueLabel As New System.Windows.Forms.Label()
    Private ReadOnly ZAddressLabel As New System.Windows.Forms.Label()
    Private ReadOnly SAddressLabel As New System.Windows.Forms.Label()
    Private ReadOnly ZNameLabel As New System.Windows.Forms.Label()
    Private ReadOnly SNameLabel As New System.Windows.Forms.Label()
    Private ReadOnly ZSystemLabel As New System.Windows.Forms.Label()
    Private ReadOnly SSystemLabel As New System.Windows.Forms.Label()
    Private ReadOnly OkButton As New System.Windows.Forms.Button()
    Private ReadOnly CancelDialogButton As New System.Windows.Forms.Button()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New System.Drawing.Size(360, 170)
        Dim labels As System.Windows.Forms.Label() = {ValueLabel, ZAddressLabel, SAddressLabel, ZNameLabel, SNameLabel, ZSystemLabel, SSystemLabel}
        Dim places As System.Drawing.Point() = {New System.Drawing.Point(12, 12), New System.Drawing.Point(12, 40), New System.Drawing.Point(186, 40), New System.Drawing.Point(12, 66), New System.Drawing.Point(186, 66), New System.Drawing.Point(12, 92), New System.Drawing.Point(186, 92)}
        For i As Integer = 0 To labels.Length - 1
            labels(i).AutoSize = True
            labels(i).Location = places(i)
            Me.Controls.Add(labels(i))
        Next
        OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        OkButton.Location = New System.Drawing.Point(12, 130)
        OkButton.Size = New System.Drawing.Size(160, 28)
        OkButton.Text = "OK"
        CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CancelDialogButton.Location = New System.Drawing.Point(186, 130)
        CancelDialogButton.Size = New System.Drawing.Size(160, 28)
        CancelDialogButton.Text = "Cancel"
        Me.Controls.Add(OkButton)
        Me.Controls.Add(CancelDialogButton)
        Me.AcceptButton = OkButton
        Me.CancelButton = CancelDialogButton
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub SetValueText(ByVal address As Integer)
        ValueLabel.Text = CStr(address)
    End Sub

    Public Sub SetZAddress(ByVal value As Byte)
        ZAddressLabel.Text = CStr(value)
    End Sub

    Public Sub SetSAddress(ByVal value As Byte)
        SAddressLabel.Text = CStr(value)
    End Sub

    Public Sub SetZName(ByVal value As String)
        ZNameLabel.Text = value
    End Sub

    Public Sub SetSName(ByVal value As String)
        SNameLabel.Text = value
    End Sub

    Public Sub SetZSystem(ByVal value As Byte)
        ZSystemLabel.Text = CStr(value)
    End Sub

    Public Sub SetSSystem(ByVal value As Byte)
        SSystemLabel.Text = CStr(value)
    End Sub
End Class
