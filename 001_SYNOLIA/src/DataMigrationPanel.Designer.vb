<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataMigrationPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataMigrationPanel))
        Me.BackgroundPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.MigrateDataButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DBCancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DBProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Me.DBStatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DBCloseButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DBButtonGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CentralSaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.SyncButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CentralLoadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CentralDeleteButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DBDeleteButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DBSaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CentralSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.CentralLoadFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.DBSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        CType(Me.BackgroundPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackgroundPanel.SuspendLayout()
        CType(Me.DBButtonGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBButtonGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DBButtonGroup.Panel.SuspendLayout()
        Me.DBButtonGroup.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Controls.Add(Me.MigrateDataButton)
        Me.BackgroundPanel.Controls.Add(Me.DBCancelButton)
        Me.BackgroundPanel.Controls.Add(Me.DBProgressBar)
        Me.BackgroundPanel.Controls.Add(Me.DBStatusLabel)
        Me.BackgroundPanel.Controls.Add(Me.DBCloseButton)
        Me.BackgroundPanel.Controls.Add(Me.DBButtonGroup)
        Me.BackgroundPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Name = "BackgroundPanel"
        Me.BackgroundPanel.Size = New System.Drawing.Size(605, 386)
        Me.BackgroundPanel.TabIndex = 0
        '
        'MigrateDataButton
        '
        Me.MigrateDataButton.Location = New System.Drawing.Point(10, 339)
        Me.MigrateDataButton.Name = "MigrateDataButton"
        Me.MigrateDataButton.Size = New System.Drawing.Size(250, 27)
        Me.MigrateDataButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.MigrateDataButton.StateCommon.Border.Rounding = 1
        Me.MigrateDataButton.TabIndex = 14
        Me.MigrateDataButton.Values.Image = ImageResources2.GetBitmap25()
        Me.MigrateDataButton.Values.Text = "Migrate Data"
        Me.MigrateDataButton.Visible = False
        '
        'DBCancelButton
        '
        Me.DBCancelButton.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.DBCancelButton.Location = New System.Drawing.Point(298, 339)
        Me.DBCancelButton.Name = "DBCancelButton"
        Me.DBCancelButton.Size = New System.Drawing.Size(106, 27)
        Me.DBCancelButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DBCancelButton.StateCommon.Border.Rounding = 1
        Me.DBCancelButton.TabIndex = 22
        Me.DBCancelButton.Values.Image = ImageResources2.GetBitmap28()
        Me.DBCancelButton.Values.Text = "Cancel DB Process"
        Me.DBCancelButton.Visible = False
        '
        'DBProgressBar
        '
        Me.DBProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.DBProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.DBProgressBar.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.DBProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.DBProgressBar.Location = New System.Drawing.Point(10, 306)
        Me.DBProgressBar.Name = "DBProgressBar"
        Me.DBProgressBar.Size = New System.Drawing.Size(506, 27)
        Me.DBProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.DBProgressBar.TabIndex = 21
        '
        'DBStatusLabel
        '
        Me.DBStatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.DBStatusLabel.Location = New System.Drawing.Point(10, 284)
        Me.DBStatusLabel.Name = "DBStatusLabel"
        Me.DBStatusLabel.Size = New System.Drawing.Size(45, 16)
        Me.DBStatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBStatusLabel.TabIndex = 19
        Me.DBStatusLabel.Values.Text = "Status"
        '
        'DBCloseButton
        '
        Me.DBCloseButton.Location = New System.Drawing.Point(410, 339)
        Me.DBCloseButton.Name = "DBCloseButton"
        Me.DBCloseButton.Size = New System.Drawing.Size(106, 27)
        Me.DBCloseButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DBCloseButton.StateCommon.Border.Rounding = 1
        Me.DBCloseButton.TabIndex = 18
        Me.DBCloseButton.Values.Image = ImageResources2.GetBitmap2()
        Me.DBCloseButton.Values.Text = "Close Database Connection"
        '
        'DBButtonGroup
        '
        Me.DBButtonGroup.GroupBackStyle = CType(57, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.DBButtonGroup.Location = New System.Drawing.Point(3, 3)
        Me.DBButtonGroup.Name = "DBButtonGroup"
        '
        'DBButtonGroup.Panel
        '
        Me.DBButtonGroup.Panel.AutoScroll = True
        Me.DBButtonGroup.Panel.Controls.Add(Me.PictureBox1)
        Me.DBButtonGroup.Panel.Controls.Add(Me.CentralSaveButton)
        Me.DBButtonGroup.Panel.Controls.Add(Me.SyncButton)
        Me.DBButtonGroup.Panel.Controls.Add(Me.CentralLoadButton)
        Me.DBButtonGroup.Panel.Controls.Add(Me.CentralDeleteButton)
        Me.DBButtonGroup.Panel.Controls.Add(Me.DBDeleteButton)
        Me.DBButtonGroup.Panel.Controls.Add(Me.DBSaveButton)
        Me.DBButtonGroup.Size = New System.Drawing.Size(522, 275)
        Me.DBButtonGroup.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DBButtonGroup.StateCommon.Border.Rounding = 1
        Me.DBButtonGroup.TabIndex = 16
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
        'CentralSaveButton
        '
        Me.CentralSaveButton.Location = New System.Drawing.Point(259, 4)
        Me.CentralSaveButton.Name = "CentralSaveButton"
        Me.CentralSaveButton.Size = New System.Drawing.Size(250, 27)
        Me.CentralSaveButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CentralSaveButton.StateCommon.Border.Rounding = 1
        Me.CentralSaveButton.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CentralSaveButton.TabIndex = 8
        Me.CentralSaveButton.Values.Image = ImageResources2.GetBitmap34()
        Me.CentralSaveButton.Values.Text = "Export Central Database"
        '
        'SyncButton
        '
        Me.SyncButton.Location = New System.Drawing.Point(259, 234)
        Me.SyncButton.Name = "SyncButton"
        Me.SyncButton.Size = New System.Drawing.Size(250, 27)
        Me.SyncButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.SyncButton.StateCommon.Border.Rounding = 1
        Me.SyncButton.TabIndex = 6
        Me.SyncButton.Values.Image = ImageResources2.GetBitmap27()
        Me.SyncButton.Values.Text = "Synchronize"
        '
        'CentralLoadButton
        '
        Me.CentralLoadButton.Location = New System.Drawing.Point(259, 37)
        Me.CentralLoadButton.Name = "CentralLoadButton"
        Me.CentralLoadButton.Size = New System.Drawing.Size(250, 27)
        Me.CentralLoadButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CentralLoadButton.StateCommon.Border.Rounding = 1
        Me.CentralLoadButton.TabIndex = 9
        Me.CentralLoadButton.Values.Image = ImageResources2.GetBitmap25()
        Me.CentralLoadButton.Values.Text = "Load Central Database"
        '
        'CentralDeleteButton
        '
        Me.CentralDeleteButton.Location = New System.Drawing.Point(259, 70)
        Me.CentralDeleteButton.Name = "CentralDeleteButton"
        Me.CentralDeleteButton.Size = New System.Drawing.Size(250, 27)
        Me.CentralDeleteButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CentralDeleteButton.StateCommon.Border.Rounding = 1
        Me.CentralDeleteButton.TabIndex = 10
        Me.CentralDeleteButton.Values.Image = ImageResources2.GetBitmap29()
        Me.CentralDeleteButton.Values.Text = "Delete Central Database"
        '
        'DBDeleteButton
        '
        Me.DBDeleteButton.Location = New System.Drawing.Point(259, 165)
        Me.DBDeleteButton.Name = "DBDeleteButton"
        Me.DBDeleteButton.Size = New System.Drawing.Size(250, 27)
        Me.DBDeleteButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DBDeleteButton.StateCommon.Border.Rounding = 1
        Me.DBDeleteButton.TabIndex = 12
        Me.DBDeleteButton.Values.Image = ImageResources2.GetBitmap29()
        Me.DBDeleteButton.Values.Text = "Delete Database"
        Me.DBDeleteButton.Visible = False
        '
        'DBSaveButton
        '
        Me.DBSaveButton.Location = New System.Drawing.Point(259, 132)
        Me.DBSaveButton.Name = "DBSaveButton"
        Me.DBSaveButton.Size = New System.Drawing.Size(250, 27)
        Me.DBSaveButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DBSaveButton.StateCommon.Border.Rounding = 1
        Me.DBSaveButton.TabIndex = 11
        Me.DBSaveButton.Values.Image = ImageResources2.GetBitmap34()
        Me.DBSaveButton.Values.Text = "Export Data to Access"
        Me.DBSaveButton.Visible = False
        '
        'CentralSaveFileDialog
        '
        Me.CentralSaveFileDialog.DefaultExt = "db"
        Me.CentralSaveFileDialog.Filter = "Access Database(*.db)|*.db"
        Me.CentralSaveFileDialog.Title = "Select Central Database"
        '
        'CentralLoadFileDialog
        '
        Me.CentralLoadFileDialog.DefaultExt = "db"
        Me.CentralLoadFileDialog.Filter = "Access Database(*.db)|*.db"
        Me.CentralLoadFileDialog.Title = "Select Central Database"
        '
        'DBSaveFileDialog
        '
        Me.DBSaveFileDialog.DefaultExt = "db"
        Me.DBSaveFileDialog.Filter = "Access Database(*.db)|*.db"
        Me.DBSaveFileDialog.Title = "Save As"
        '
        'DataMigrationPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.BackgroundPanel)
        Me.Name = "DataMigrationPanel"
        Me.Size = New System.Drawing.Size(605, 386)
        CType(Me.BackgroundPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackgroundPanel.ResumeLayout(False)
        Me.BackgroundPanel.PerformLayout()
        CType(Me.DBButtonGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DBButtonGroup.Panel.ResumeLayout(False)
        CType(Me.DBButtonGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DBButtonGroup.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SyncButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DBDeleteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DBSaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CentralDeleteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CentralLoadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CentralSaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DBButtonGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents DBCloseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DBStatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CentralSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CentralLoadFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DBSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DBProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DBCancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MigrateDataButton As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
