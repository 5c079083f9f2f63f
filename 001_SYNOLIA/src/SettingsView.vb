''' <summary>
''' The fifth page: the programmers of the SX modules, one tab each.
''' </summary>
Friend Class SettingsView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents ProgrammerTabs As New System.Windows.Forms.TabControl

    Public Sub New()
        ProgrammerTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Controls.Add(ProgrammerTabs)
        AddProgrammer(New ProgramControl)
        AddProgrammer(New ProgrammerForm)
        AddProgrammer(New ProgramPanel)
        AddProgrammer(New ProgramForm)
        AddProgrammer(New ProgrammerPanel)
        AddProgrammer(New DeviceProgrammerPanel)
        AddProgrammer(New DeviceProgrammerPanel2)
        AddProgrammer(New ProgramControl4)
        AddProgrammer(New ProgrammingPanel)
        AddProgrammer(New ProgramControl2)
    End Sub

    Private Sub AddProgrammer(ByVal programmer As System.Windows.Forms.UserControl)
        Dim page As New System.Windows.Forms.TabPage(programmer.GetType().Name)
        page.AutoScroll = True
        programmer.Location = New System.Drawing.Point(0, 0)
        page.Controls.Add(programmer)
        ProgrammerTabs.TabPages.Add(page)
    End Sub

End Class
