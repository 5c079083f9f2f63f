''' <summary>
''' The fifth page: hosts the bus mapper.
''' </summary>
Friend Class SettingsView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Mapper As New BusMapperControl

    Public Sub New()
        Mapper.Dock = System.Windows.Forms.DockStyle.Fill
        Controls.Add(Mapper)
    End Sub

End Class
