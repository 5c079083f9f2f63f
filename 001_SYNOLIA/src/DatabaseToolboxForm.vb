''' <summary>
''' The database toolbox: hosts the database actions panel and closes when the panel says it is
''' done.
''' </summary>
Friend Class DatabaseToolboxForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents ActionsPanel As New DataMigrationPanel

    Public Sub New()
        ActionsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Controls.Add(ActionsPanel)
        ClientSize = New System.Drawing.Size(605, 386)
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "Database"
    End Sub

    Private Sub ActionsPanel_Completed() Handles ActionsPanel.Completed
        Close()
    End Sub

End Class
