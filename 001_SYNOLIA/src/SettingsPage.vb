''' <summary>
''' A switch tile of the first page: its kind and the address it switches, both kept in the
''' settings by the main window (upper layout = kind, lower layout = address).
''' </summary>
Friend Class SettingsPage
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents TypeUpDown As New System.Windows.Forms.NumericUpDown
    Friend WithEvents ValueUpDown As New System.Windows.Forms.NumericUpDown

    Public Sub New()
        TypeUpDown.Maximum = 255
        TypeUpDown.Location = New System.Drawing.Point(6, 6)
        TypeUpDown.Width = 120
        ValueUpDown.Maximum = 9999
        ValueUpDown.Location = New System.Drawing.Point(6, 34)
        ValueUpDown.Width = 120
        Controls.AddRange(New System.Windows.Forms.Control() {TypeUpDown, ValueUpDown})
        Size = New System.Drawing.Size(132, 107)
    End Sub

    Public Sub SetTileType(ByVal value As Byte)
        TypeUpDown.Value = value
    End Sub

    Public Sub SetTileValue(ByVal value As Integer)
        ValueUpDown.Value = Math.Max(0, Math.Min(9999, value))
    End Sub

    Public Sub SetClassId(ByVal value As Byte)
        SetTileType(value)
    End Sub

    Public Sub SetClientNode(ByVal value As Integer)
        SetTileValue(value)
    End Sub

    Public Function GetUpperLayout() As Byte
        Return CByte(TypeUpDown.Value)
    End Function

    Public Function GetLowerLayout() As Integer
        Return CInt(ValueUpDown.Value)
    End Function

End Class
