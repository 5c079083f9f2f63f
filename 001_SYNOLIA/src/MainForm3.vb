''' <summary>
''' The control panel window: the device on/off switch and the loop-back start/stop in a window of
''' their own.
''' </summary>
Friend Class MainForm3
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents DevicePanel As New ControlPanel
    Friend WithEvents LoopbackPanel As New StatusPanelControl

    Public Sub New()
        DevicePanel.Dock = System.Windows.Forms.DockStyle.Top
        LoopbackPanel.Dock = System.Windows.Forms.DockStyle.Top
        Controls.Add(LoopbackPanel)
        Controls.Add(DevicePanel)
        ClientSize = New System.Drawing.Size(150, 106)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Text = "Control panel"
    End Sub

End Class
