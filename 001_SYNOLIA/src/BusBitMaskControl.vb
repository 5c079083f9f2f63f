''' <summary>
''' One link of the switchboard: a bus and an address, with a close button that asks the host to
''' remove the link.
''' </summary>
Friend Class BusBitMaskControl
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub CloseRequestedHandler(ByVal sourceID As Integer, ByVal destinationID As Byte)
    Public Event CloseRequested As CloseRequestedHandler

    Friend WithEvents LinkLabel As New System.Windows.Forms.Label
    Friend WithEvents CloseButton As New System.Windows.Forms.Button
    Private _busNumber As Byte
    Private _address As Byte

    Public Sub New()
        LinkLabel.Location = New System.Drawing.Point(3, 6)
        LinkLabel.AutoSize = True
        CloseButton.Text = "X"
        CloseButton.Size = New System.Drawing.Size(22, 22)
        CloseButton.Location = New System.Drawing.Point(72, 2)
        CloseButton.Visible = False
        Controls.AddRange(New System.Windows.Forms.Control() {LinkLabel, CloseButton})
        Size = New System.Drawing.Size(98, 27)
        ShowLink()
    End Sub

    Public Sub SetCloseIconVisible(ByVal value As Boolean)
        CloseButton.Visible = value
    End Sub

    Public Sub SetBusNumber(ByVal value As Byte)
        _busNumber = value
        ShowLink()
    End Sub

    Public Sub SetAddress(ByVal value As Byte)
        _address = value
        ShowLink()
    End Sub

    Private Sub ShowLink()
        LinkLabel.Text = CStr(_busNumber) & ":" & CStr(_address)
    End Sub

    ''' <summary>
    ''' The host removes the stored link; the tile then leaves its panel.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        RaiseEvent CloseRequested(_busNumber, _address)
        If Parent IsNot Nothing Then
            Parent.Controls.Remove(Me)
        End If
        Dispose()
    End Sub

End Class
