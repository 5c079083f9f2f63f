<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ActionMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusblendenWennMinimiertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimiertStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowAppMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StartMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAndShutDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BELREBEXIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.InitBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ActionMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ActionMenuStrip
        '
        Me.ActionMenuStrip.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ActionMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NameMenuItem, Me.ToolStripSeparator4, Me.OptionsMenuItem, Me.ToolStripSeparator3, Me.ShowAppMenuItem, Me.ToolStripSeparator1, Me.StartMenuItem, Me.StopMenuItem, Me.ToolStripSeparator2, Me.ConnectMenuItem, Me.DisconnectMenuItem, Me.ToolStripSeparator5, Me.BeendenToolStripMenuItem, Me.CloseAndShutDownToolStripMenuItem})
        Me.ActionMenuStrip.Name = "ActionMenuStrip"
        Me.ActionMenuStrip.ShowCheckMargin = True
        Me.ActionMenuStrip.Size = New System.Drawing.Size(251, 232)
        '
        'NameMenuItem
        '
        Me.NameMenuItem.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.NameMenuItem.Image = CType(resources.GetObject("NameMenuItem.Image"), System.Drawing.Image)
        Me.NameMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NameMenuItem.Name = "NameMenuItem"
        Me.NameMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.NameMenuItem.Text = "RMXPCZ"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(247, 6)
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AusblendenWennMinimiertToolStripMenuItem, Me.MinimiertStartenToolStripMenuItem, Me.AutoStartToolStripMenuItem})
        Me.OptionsMenuItem.Name = "OptionsMenuItem"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.OptionsMenuItem.Text = "Optionen"
        '
        'AusblendenWennMinimiertToolStripMenuItem
        '
        Me.AusblendenWennMinimiertToolStripMenuItem.CheckOnClick = True
        Me.AusblendenWennMinimiertToolStripMenuItem.Name = "AusblendenWennMinimiertToolStripMenuItem"
        Me.AusblendenWennMinimiertToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AusblendenWennMinimiertToolStripMenuItem.Text = "Ausblenden wenn minimiert"
        '
        'MinimiertStartenToolStripMenuItem
        '
        Me.MinimiertStartenToolStripMenuItem.CheckOnClick = True
        Me.MinimiertStartenToolStripMenuItem.Name = "MinimiertStartenToolStripMenuItem"
        Me.MinimiertStartenToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.MinimiertStartenToolStripMenuItem.Text = "Minimiert starten"
        '
        'AutoStartToolStripMenuItem
        '
        Me.AutoStartToolStripMenuItem.CheckOnClick = True
        Me.AutoStartToolStripMenuItem.Name = "AutoStartToolStripMenuItem"
        Me.AutoStartToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AutoStartToolStripMenuItem.Text = "Starten bei Windows Benutzeranmeldu" & _
            "ng"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(247, 6)
        '
        'ShowAppMenuItem
        '
        Me.ShowAppMenuItem.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ShowAppMenuItem.Name = "ShowAppMenuItem"
        Me.ShowAppMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ShowAppMenuItem.Text = "Konfiguration anzeigen..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(247, 6)
        '
        'StartMenuItem
        '
        Me.StartMenuItem.Name = "StartMenuItem"
        Me.StartMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.StartMenuItem.Text = "Starten"
        '
        'StopMenuItem
        '
        Me.StopMenuItem.Name = "StopMenuItem"
        Me.StopMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.StopMenuItem.Text = "Anhalten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(247, 6)
        '
        'ConnectMenuItem
        '
        Me.ConnectMenuItem.Name = "ConnectMenuItem"
        Me.ConnectMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ConnectMenuItem.Text = "Mobiltelefon Verbinden"
        '
        'DisconnectMenuItem
        '
        Me.DisconnectMenuItem.Name = "DisconnectMenuItem"
        Me.DisconnectMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DisconnectMenuItem.Text = "Mobiltelefon Trennen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(247, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'CloseAndShutDownToolStripMenuItem
        '
        Me.CloseAndShutDownToolStripMenuItem.Name = "CloseAndShutDownToolStripMenuItem"
        Me.CloseAndShutDownToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.CloseAndShutDownToolStripMenuItem.Text = "Close app and shutdown"
        '
        'BELREBEXIcon
        '
        Me.BELREBEXIcon.ContextMenuStrip = Me.ActionMenuStrip
        Me.BELREBEXIcon.Icon = CType(resources.GetObject("BELREBEXIcon.Icon"), System.Drawing.Icon)
        Me.BELREBEXIcon.Text = "RMXPCZ"
        '
        'InitBackgroundWorker
        '
        Me.InitBackgroundWorker.WorkerSupportsCancellation = True
        '
        'KryptonManager1
        '
        Me.KryptonManager1.GlobalAllowFormChrome = My.MySettings.Default.GlobalAllowFormChrome
        Me.KryptonManager1.GlobalPaletteMode = My.MySettings.Default.KGlobalPalette
        Me.KryptonManager1.GlobalStrings.Abort = "Abbrechen"
        Me.KryptonManager1.GlobalStrings.Cancel = "Abbrechen"
        Me.KryptonManager1.GlobalStrings.Close = "Schließen"
        Me.KryptonManager1.GlobalStrings.Ignore = "Ignorieren"
        Me.KryptonManager1.GlobalStrings.No = "Nein"
        Me.KryptonManager1.GlobalStrings.Retry = "Wiederholen"
        Me.KryptonManager1.GlobalStrings.Today = "Heute"
        Me.KryptonManager1.GlobalStrings.Yes = "Ja"
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(0, 0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main_Window"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RMXPCZ"
        Me.ActionMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActionMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusblendenWennMinimiertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowAppMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConnectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisconnectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BELREBEXIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents InitBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimiertStartenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents CloseAndShutDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
