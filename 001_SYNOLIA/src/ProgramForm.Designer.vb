<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgramForm
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramForm))
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.ReleaseUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.VersionTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.VersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ReleaseLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ProgramButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Me.STOPCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ProductLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ReadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ADDR1UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.ADDRLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ProgramBackgroundWorker = New System.ComponentModel.BackgroundWorker
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(57, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.ReleaseUpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.VersionTextBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.VersionLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ReleaseLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.CancelButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.StatusLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramProgressBar)
        Me.KryptonGroup1.Panel.Controls.Add(Me.STOPCheckBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProductLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ReadButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1UpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDRLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DescriptionLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(452, 342)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 1
        Me.KryptonGroup1.TabIndex = 16
        '
        'ReleaseUpDown
        '
        Me.ReleaseUpDown.DecimalPlaces = 2
        Me.ReleaseUpDown.Enabled = False
        Me.ReleaseUpDown.Increment = New Decimal(New Integer() {8, 0, 0, 131072})
        Me.ReleaseUpDown.Location = New System.Drawing.Point(152, 213)
        Me.ReleaseUpDown.Maximum = New Decimal(New Integer() {248, 0, 0, 131072})
        Me.ReleaseUpDown.Name = "ReleaseUpDown"
        Me.ReleaseUpDown.Size = New System.Drawing.Size(61, 25)
        Me.ReleaseUpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ReleaseUpDown.StateCommon.Border.Rounding = 1
        Me.ReleaseUpDown.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReleaseUpDown.TabIndex = 20
        Me.ReleaseUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VersionTextBox
        '
        Me.VersionTextBox.Enabled = False
        Me.VersionTextBox.Location = New System.Drawing.Point(71, 55)
        Me.VersionTextBox.Name = "VersionTextBox"
        Me.VersionTextBox.ReadOnly = True
        Me.VersionTextBox.Size = New System.Drawing.Size(49, 23)
        Me.VersionTextBox.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.VersionTextBox.StateCommon.Border.Rounding = 1
        Me.VersionTextBox.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionTextBox.TabIndex = 23
        Me.VersionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VersionLabel
        '
        Me.VersionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.VersionLabel.Location = New System.Drawing.Point(3, 56)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(62, 19)
        Me.VersionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.TabIndex = 22
        Me.VersionLabel.Values.Text = "Versione"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(209, 216)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(32, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 21
        Me.KryptonLabel1.Values.Text = "kHz"
        '
        'ReleaseLabel
        '
        Me.ReleaseLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ReleaseLabel.Location = New System.Drawing.Point(3, 216)
        Me.ReleaseLabel.Name = "ReleaseLabel"
        Me.ReleaseLabel.Size = New System.Drawing.Size(147, 19)
        Me.ReleaseLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReleaseLabel.TabIndex = 19
        Me.ReleaseLabel.Values.Text = "Frequenza di Release:"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(258, 168)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(183, 35)
        Me.CancelButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CancelButton.StateCommon.Border.Rounding = 1
        Me.CancelButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.TabIndex = 18
        Me.CancelButton.Values.Text = "ANNULLA"
        Me.CancelButton.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 17
        Me.StatusLabel.Values.Text = "Stato:"
        '
        'ProgramButton
        '
        Me.ProgramButton.Enabled = False
        Me.ProgramButton.Location = New System.Drawing.Point(258, 250)
        Me.ProgramButton.Name = "ProgramButton"
        Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
        Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProgramButton.StateCommon.Border.Rounding = 1
        Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramButton.TabIndex = 16
        Me.ProgramButton.Values.Text = "SCRIVI"
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgramProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.ProgramProgressBar.Location = New System.Drawing.Point(3, 312)
        Me.ProgramProgressBar.Name = "ProgramProgressBar"
        Me.ProgramProgressBar.Size = New System.Drawing.Size(438, 19)
        Me.ProgramProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.TabIndex = 15
        '
        'STOPCheckBox
        '
        Me.STOPCheckBox.Enabled = False
        Me.STOPCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.STOPCheckBox.Location = New System.Drawing.Point(9, 247)
        Me.STOPCheckBox.Name = "STOPCheckBox"
        Me.STOPCheckBox.Size = New System.Drawing.Size(214, 20)
        Me.STOPCheckBox.TabIndex = 13
        Me.STOPCheckBox.Values.Text = "Abilita Blocco Temperatura"
        '
        'ProductLabel
        '
        Me.ProductLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ProductLabel.Location = New System.Drawing.Point(3, 3)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(47, 23)
        Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.TabIndex = 6
        Me.ProductLabel.Values.Text = "SX"
        '
        'ReadButton
        '
        Me.ReadButton.Location = New System.Drawing.Point(258, 209)
        Me.ReadButton.Name = "ReadButton"
        Me.ReadButton.Size = New System.Drawing.Size(183, 35)
        Me.ReadButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ReadButton.StateCommon.Border.Rounding = 1
        Me.ReadButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadButton.TabIndex = 5
        Me.ReadButton.Values.Text = "PROGRAMMA"
        '
        'ADDR1UpDown
        '
        Me.ADDR1UpDown.Enabled = False
        Me.ADDR1UpDown.Location = New System.Drawing.Point(152, 182)
        Me.ADDR1UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.ADDR1UpDown.Name = "ADDR1UpDown"
        Me.ADDR1UpDown.Size = New System.Drawing.Size(61, 25)
        Me.ADDR1UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR1UpDown.StateCommon.Border.Rounding = 1
        Me.ADDR1UpDown.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1UpDown.TabIndex = 4
        Me.ADDR1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ADDRLabel
        '
        Me.ADDRLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ADDRLabel.Location = New System.Drawing.Point(3, 182)
        Me.ADDRLabel.Name = "ADDRLabel"
        Me.ADDRLabel.Size = New System.Drawing.Size(66, 19)
        Me.ADDRLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDRLabel.TabIndex = 3
        Me.ADDRLabel.Values.Text = "Indirizzo 1"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(3, 32)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(138, 19)
        Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Values.Text = "Trasmettitore Televisivo"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(258, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(183, 158)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ProgramBackgroundWorker
        '
        Me.ProgramBackgroundWorker.WorkerReportsProgress = True
        Me.ProgramBackgroundWorker.WorkerSupportsCancellation = True
        '
        'ProgramForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SX"
        Me.Size = New System.Drawing.Size(452, 342)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ADDR1UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ADDRLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProductLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents STOPCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ProgramButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReleaseUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ReleaseLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VersionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
