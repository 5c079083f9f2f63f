<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VersionUpdateForm
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VersionUpdateForm))
        Me.BackgroundPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.CentralCancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CentralProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Me.CentralStatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CentralCloseButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CentralButtonGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.VersionButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.UpdateButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TrackUpdateLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BusUpdateLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.InterfaceUpdateLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.OnlineUpdateButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CentralTypeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TrackVersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BusVersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.InterfaceVersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SerialLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CentralLoadFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.VersionBackgroundWorker = New System.ComponentModel.BackgroundWorker
        CType(Me.BackgroundPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackgroundPanel.SuspendLayout()
        CType(Me.CentralButtonGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CentralButtonGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CentralButtonGroup.Panel.SuspendLayout()
        Me.CentralButtonGroup.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Controls.Add(Me.CentralCancelButton)
        Me.BackgroundPanel.Controls.Add(Me.CentralProgressBar)
        Me.BackgroundPanel.Controls.Add(Me.CentralStatusLabel)
        Me.BackgroundPanel.Controls.Add(Me.CentralCloseButton)
        Me.BackgroundPanel.Controls.Add(Me.CentralButtonGroup)
        Me.BackgroundPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Name = "BackgroundPanel"
        Me.BackgroundPanel.Size = New System.Drawing.Size(644, 375)
        Me.BackgroundPanel.TabIndex = 0
        '
        'CentralCancelButton
        '
        Me.CentralCancelButton.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.CentralCancelButton.Location = New System.Drawing.Point(423, 339)
        Me.CentralCancelButton.Name = "CentralCancelButton"
        Me.CentralCancelButton.Size = New System.Drawing.Size(106, 27)
        Me.CentralCancelButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CentralCancelButton.StateCommon.Border.Rounding = 1
        Me.CentralCancelButton.TabIndex = 22
        Me.CentralCancelButton.Values.Image = ImageResources2.GetBitmap28()
        Me.CentralCancelButton.Values.Text = StringResources.LookupString(1433145522)
        Me.CentralCancelButton.Visible = False
        '
        'CentralProgressBar
        '
        Me.CentralProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.CentralProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.CentralProgressBar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CentralProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.CentralProgressBar.Location = New System.Drawing.Point(10, 306)
        Me.CentralProgressBar.Name = "CentralProgressBar"
        Me.CentralProgressBar.Size = New System.Drawing.Size(631, 27)
        Me.CentralProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.CentralProgressBar.TabIndex = 21
        '
        'CentralStatusLabel
        '
        Me.CentralStatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.CentralStatusLabel.Location = New System.Drawing.Point(10, 284)
        Me.CentralStatusLabel.Name = "CentralStatusLabel"
        Me.CentralStatusLabel.Size = New System.Drawing.Size(111, 16)
        Me.CentralStatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CentralStatusLabel.TabIndex = 19
        Me.CentralStatusLabel.Values.Text = "CentralStatusLabel"
        Me.CentralStatusLabel.Visible = False
        '
        'CentralCloseButton
        '
        Me.CentralCloseButton.Location = New System.Drawing.Point(535, 339)
        Me.CentralCloseButton.Name = "CentralCloseButton"
        Me.CentralCloseButton.Size = New System.Drawing.Size(106, 27)
        Me.CentralCloseButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CentralCloseButton.StateCommon.Border.Rounding = 1
        Me.CentralCloseButton.TabIndex = 18
        Me.CentralCloseButton.Values.Image = ImageResources2.GetBitmap2()
        Me.CentralCloseButton.Values.Text = "Close"
        '
        'CentralButtonGroup
        '
        Me.CentralButtonGroup.GroupBackStyle = CType(57, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.CentralButtonGroup.Location = New System.Drawing.Point(3, 3)
        Me.CentralButtonGroup.Name = "CentralButtonGroup"
        '
        'CentralButtonGroup.Panel
        '
        Me.CentralButtonGroup.Panel.Controls.Add(Me.VersionButton)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.UpdateButton)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.KryptonLabel9)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.TrackUpdateLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.BusUpdateLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.InterfaceUpdateLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.OnlineUpdateButton)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.CentralTypeLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.TrackVersionLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.BusVersionLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.InterfaceVersionLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.SerialLabel)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.KryptonLabel5)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.KryptonLabel4)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.KryptonLabel3)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.KryptonLabel2)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.KryptonLabel1)
        Me.CentralButtonGroup.Panel.Controls.Add(Me.PictureBox1)
        Me.CentralButtonGroup.Size = New System.Drawing.Size(638, 275)
        Me.CentralButtonGroup.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CentralButtonGroup.StateCommon.Border.Rounding = 1
        Me.CentralButtonGroup.TabIndex = 16
        '
        'VersionButton
        '
        Me.VersionButton.Location = New System.Drawing.Point(379, 201)
        Me.VersionButton.Name = "VersionButton"
        Me.VersionButton.Size = New System.Drawing.Size(254, 27)
        Me.VersionButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.VersionButton.StateCommon.Border.Rounding = 1
        Me.VersionButton.TabIndex = 29
        Me.VersionButton.Values.Image = ImageResources2.GetBitmap27()
        Me.VersionButton.Values.Text = StringResources.LookupString(1433172049)
        '
        'UpdateButton
        '
        Me.UpdateButton.Enabled = False
        Me.UpdateButton.Location = New System.Drawing.Point(379, 234)
        Me.UpdateButton.Name = "UpdateButton"
        Me.UpdateButton.Size = New System.Drawing.Size(254, 27)
        Me.UpdateButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.UpdateButton.StateCommon.Border.Rounding = 1
        Me.UpdateButton.TabIndex = 13
        Me.UpdateButton.Values.Image = ImageResources2.GetBitmap26()
        Me.UpdateButton.Values.Text = "Auto Update"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel9.Location = New System.Drawing.Point(511, 88)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(122, 20)
        Me.KryptonLabel9.TabIndex = 28
        Me.KryptonLabel9.Values.Text = "Bus DB Version"
        '
        'TrackUpdateLabel
        '
        Me.TrackUpdateLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TrackUpdateLabel.Location = New System.Drawing.Point(511, 166)
        Me.TrackUpdateLabel.Name = "TrackUpdateLabel"
        Me.TrackUpdateLabel.Size = New System.Drawing.Size(20, 20)
        Me.TrackUpdateLabel.TabIndex = 27
        Me.TrackUpdateLabel.Values.Text = "..."
        '
        'BusUpdateLabel
        '
        Me.BusUpdateLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BusUpdateLabel.Location = New System.Drawing.Point(511, 140)
        Me.BusUpdateLabel.Name = "BusUpdateLabel"
        Me.BusUpdateLabel.Size = New System.Drawing.Size(20, 20)
        Me.BusUpdateLabel.StateCommon.LongText.Color1 = System.Drawing.Color.Red
        Me.BusUpdateLabel.TabIndex = 26
        Me.BusUpdateLabel.Values.Text = "..."
        '
        'InterfaceUpdateLabel
        '
        Me.InterfaceUpdateLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.InterfaceUpdateLabel.Location = New System.Drawing.Point(511, 114)
        Me.InterfaceUpdateLabel.Name = "InterfaceUpdateLabel"
        Me.InterfaceUpdateLabel.Size = New System.Drawing.Size(20, 20)
        Me.InterfaceUpdateLabel.StateCommon.LongText.Color1 = System.Drawing.Color.Red
        Me.InterfaceUpdateLabel.TabIndex = 25
        Me.InterfaceUpdateLabel.Values.Text = "..."
        '
        'OnlineUpdateButton
        '
        Me.OnlineUpdateButton.Enabled = False
        Me.OnlineUpdateButton.Location = New System.Drawing.Point(380, 234)
        Me.OnlineUpdateButton.Name = "OnlineUpdateButton"
        Me.OnlineUpdateButton.Size = New System.Drawing.Size(253, 27)
        Me.OnlineUpdateButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.OnlineUpdateButton.StateCommon.Border.Rounding = 1
        Me.OnlineUpdateButton.TabIndex = 24
        Me.OnlineUpdateButton.Values.Image = ImageResources2.GetBitmap27()
        Me.OnlineUpdateButton.Values.Text = "Internet Update"
        Me.OnlineUpdateButton.Visible = False
        '
        'CentralTypeLabel
        '
        Me.CentralTypeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.CentralTypeLabel.Location = New System.Drawing.Point(259, 4)
        Me.CentralTypeLabel.Name = "CentralTypeLabel"
        Me.CentralTypeLabel.Size = New System.Drawing.Size(133, 26)
        Me.CentralTypeLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CentralTypeLabel.TabIndex = 23
        Me.CentralTypeLabel.Values.Text = "Versão Atual"
        '
        'TrackVersionLabel
        '
        Me.TrackVersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TrackVersionLabel.Location = New System.Drawing.Point(357, 166)
        Me.TrackVersionLabel.Name = "TrackVersionLabel"
        Me.TrackVersionLabel.Size = New System.Drawing.Size(20, 20)
        Me.TrackVersionLabel.TabIndex = 22
        Me.TrackVersionLabel.Values.Text = "..."
        '
        'BusVersionLabel
        '
        Me.BusVersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BusVersionLabel.Location = New System.Drawing.Point(357, 140)
        Me.BusVersionLabel.Name = "BusVersionLabel"
        Me.BusVersionLabel.Size = New System.Drawing.Size(20, 20)
        Me.BusVersionLabel.TabIndex = 21
        Me.BusVersionLabel.Values.Text = "..."
        '
        'InterfaceVersionLabel
        '
        Me.InterfaceVersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.InterfaceVersionLabel.Location = New System.Drawing.Point(357, 114)
        Me.InterfaceVersionLabel.Name = "InterfaceVersionLabel"
        Me.InterfaceVersionLabel.Size = New System.Drawing.Size(20, 20)
        Me.InterfaceVersionLabel.TabIndex = 20
        Me.InterfaceVersionLabel.Values.Text = "..."
        '
        'SerialLabel
        '
        Me.SerialLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SerialLabel.Location = New System.Drawing.Point(259, 62)
        Me.SerialLabel.Name = "SerialLabel"
        Me.SerialLabel.Size = New System.Drawing.Size(20, 20)
        Me.SerialLabel.TabIndex = 19
        Me.SerialLabel.Values.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(259, 166)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLabel5.TabIndex = 18
        Me.KryptonLabel5.Values.Text = "Models"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel4.Location = New System.Drawing.Point(259, 140)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel4.TabIndex = 17
        Me.KryptonLabel4.Values.Text = "Token DB ver"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel3.Location = New System.Drawing.Point(259, 114)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(61, 20)
        Me.KryptonLabel3.TabIndex = 16
        Me.KryptonLabel3.Values.Text = "Firmware"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(259, 36)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel2.TabIndex = 15
        Me.KryptonLabel2.Values.Text = StringResources.LookupString(1433172605)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(357, 88)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(120, 20)
        Me.KryptonLabel1.TabIndex = 14
        Me.KryptonLabel1.Values.Text = StringResources.LookupString(1433172554)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(248, 257)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'CentralLoadFileDialog
        '
        Me.CentralLoadFileDialog.DefaultExt = "*.zip"
        Me.CentralLoadFileDialog.Filter = "Files update |*.zip"
        Me.CentralLoadFileDialog.Title = "RF300 Firmware update"
        '
        'VersionBackgroundWorker
        '
        Me.VersionBackgroundWorker.WorkerReportsProgress = True
        Me.VersionBackgroundWorker.WorkerSupportsCancellation = True
        '
        'MainFWVersionController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.BackgroundPanel)
        Me.Name = "MainFWVersionController"
        Me.Size = New System.Drawing.Size(644, 375)
        CType(Me.BackgroundPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackgroundPanel.ResumeLayout(False)
        Me.BackgroundPanel.PerformLayout()
        CType(Me.CentralButtonGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CentralButtonGroup.Panel.ResumeLayout(False)
        Me.CentralButtonGroup.Panel.PerformLayout()
        CType(Me.CentralButtonGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CentralButtonGroup.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents UpdateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CentralButtonGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents CentralCloseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CentralStatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CentralLoadFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CentralProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CentralCancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CentralTypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TrackVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BusVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InterfaceVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SerialLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OnlineUpdateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TrackUpdateLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BusUpdateLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InterfaceUpdateLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VersionButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents VersionBackgroundWorker As System.ComponentModel.BackgroundWorker

End Class
