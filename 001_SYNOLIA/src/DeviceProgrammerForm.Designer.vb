<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceProgrammerForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeviceProgrammerForm))
    Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
    Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.ContinueButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Me.ReleaseCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.ADDR2UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Me.ADDR2Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.ProductLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.ProgramButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.ADDR1UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Me.ADDR1Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.ProgramBackgroundWorker = New System.ComponentModel.BackgroundWorker
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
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
    Me.KryptonGroup1.GroupBorderStyle = CType(19, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
    Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
    Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(0)
    Me.KryptonGroup1.Name = "KryptonGroup1"
    Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    '
    'KryptonGroup1.Panel
    '
    Me.KryptonGroup1.Panel.Controls.Add(Me.ResetButton)
    Me.KryptonGroup1.Panel.Controls.Add(Me.StatusLabel)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ContinueButton)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramProgressBar)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ReleaseCheckBox)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR2UpDown)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR2Label)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ProductLabel)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramButton)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1UpDown)
    Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1Label)
    Me.KryptonGroup1.Panel.Controls.Add(Me.DescriptionLabel)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
    Me.KryptonGroup1.Size = New System.Drawing.Size(452, 342)
    Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
    Me.KryptonGroup1.StateCommon.Border.Rounding = 1
    Me.KryptonGroup1.TabIndex = 16
    '
    'ResetButton
    '
    Me.ResetButton.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
    Me.ResetButton.Location = New System.Drawing.Point(258, 168)
    Me.ResetButton.Name = "ResetButton"
    Me.ResetButton.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ResetButton.Size = New System.Drawing.Size(183, 35)
    Me.ResetButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
    Me.ResetButton.StateCommon.Border.Rounding = 1
    Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ResetButton.TabIndex = 18
    Me.ResetButton.Text = "Reset"
    Me.ResetButton.Values.ExtraText = ""
    Me.ResetButton.Values.Image = Nothing
    Me.ResetButton.Values.ImageStates.ImageCheckedNormal = Nothing
    Me.ResetButton.Values.ImageStates.ImageCheckedPressed = Nothing
    Me.ResetButton.Values.ImageStates.ImageCheckedTracking = Nothing
    Me.ResetButton.Values.Text = "Reset"
    '
    'StatusLabel
    '
    Me.StatusLabel.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
    Me.StatusLabel.Name = "StatusLabel"
    Me.StatusLabel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
    Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.StatusLabel.TabIndex = 17
    Me.StatusLabel.Text = "Status:"
    Me.StatusLabel.Values.ExtraText = ""
    Me.StatusLabel.Values.Image = Nothing
    Me.StatusLabel.Values.Text = "Status:"
    '
    'ContinueButton
    '
    Me.ContinueButton.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
    Me.ContinueButton.Location = New System.Drawing.Point(258, 250)
    Me.ContinueButton.Name = "ContinueButton"
    Me.ContinueButton.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ContinueButton.Size = New System.Drawing.Size(183, 35)
    Me.ContinueButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
    Me.ContinueButton.StateCommon.Border.Rounding = 1
    Me.ContinueButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ContinueButton.TabIndex = 16
    Me.ContinueButton.Text = "Continue"
    Me.ContinueButton.Values.ExtraText = ""
    Me.ContinueButton.Values.Image = Nothing
    Me.ContinueButton.Values.ImageStates.ImageCheckedNormal = Nothing
    Me.ContinueButton.Values.ImageStates.ImageCheckedPressed = Nothing
    Me.ContinueButton.Values.ImageStates.ImageCheckedTracking = Nothing
    Me.ContinueButton.Values.Text = "Continue"
    Me.ContinueButton.Visible = False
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
    'ReleaseCheckBox
    '
    Me.ReleaseCheckBox.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.ReleaseCheckBox.Location = New System.Drawing.Point(15, 138)
    Me.ReleaseCheckBox.Name = "ReleaseCheckBox"
    Me.ReleaseCheckBox.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ReleaseCheckBox.Size = New System.Drawing.Size(196, 20)
    Me.ReleaseCheckBox.TabIndex = 13
    Me.ReleaseCheckBox.Text = "Release Protected Blocks"
    Me.ReleaseCheckBox.Values.ExtraText = ""
    Me.ReleaseCheckBox.Values.Image = Nothing
    Me.ReleaseCheckBox.Values.Text = "Release Protected Blocks"
    '
    'ADDR2UpDown
    '
    Me.ADDR2UpDown.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
    Me.ADDR2UpDown.Location = New System.Drawing.Point(152, 221)
    Me.ADDR2UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
    Me.ADDR2UpDown.Name = "ADDR2UpDown"
    Me.ADDR2UpDown.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ADDR2UpDown.Size = New System.Drawing.Size(49, 25)
    Me.ADDR2UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
    Me.ADDR2UpDown.StateCommon.Border.Rounding = 1
    Me.ADDR2UpDown.StateCommon.Content.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ADDR2UpDown.TabIndex = 8
    Me.ADDR2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.ADDR2UpDown.UpDownButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
    Me.ADDR2UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'ADDR2Label
    '
    Me.ADDR2Label.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.ADDR2Label.Location = New System.Drawing.Point(3, 221)
    Me.ADDR2Label.Name = "ADDR2Label"
    Me.ADDR2Label.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ADDR2Label.Size = New System.Drawing.Size(81, 19)
    Me.ADDR2Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ADDR2Label.TabIndex = 7
    Me.ADDR2Label.Text = "Start Block:"
    Me.ADDR2Label.Values.ExtraText = ""
    Me.ADDR2Label.Values.Image = Nothing
    Me.ADDR2Label.Values.Text = "Start Block:"
    '
    'ProductLabel
    '
    Me.ProductLabel.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.ProductLabel.Location = New System.Drawing.Point(3, 3)
    Me.ProductLabel.Name = "ProductLabel"
    Me.ProductLabel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ProductLabel.Size = New System.Drawing.Size(72, 23)
    Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ProductLabel.TabIndex = 6
    Me.ProductLabel.Text = "Scanner"
    Me.ProductLabel.Values.ExtraText = ""
    Me.ProductLabel.Values.Image = Nothing
    Me.ProductLabel.Values.Text = "Scanner"
    '
    'ProgramButton
    '
    Me.ProgramButton.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
    Me.ProgramButton.Location = New System.Drawing.Point(258, 209)
    Me.ProgramButton.Name = "ProgramButton"
    Me.ProgramButton.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
    Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
    Me.ProgramButton.StateCommon.Border.Rounding = 1
    Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ProgramButton.TabIndex = 5
    Me.ProgramButton.Text = "Program"
    Me.ProgramButton.Values.ExtraText = ""
    Me.ProgramButton.Values.Image = Nothing
    Me.ProgramButton.Values.ImageStates.ImageCheckedNormal = Nothing
    Me.ProgramButton.Values.ImageStates.ImageCheckedPressed = Nothing
    Me.ProgramButton.Values.ImageStates.ImageCheckedTracking = Nothing
    Me.ProgramButton.Values.Text = "Program"
    '
    'ADDR1UpDown
    '
    Me.ADDR1UpDown.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
    Me.ADDR1UpDown.Location = New System.Drawing.Point(152, 190)
    Me.ADDR1UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
    Me.ADDR1UpDown.Name = "ADDR1UpDown"
    Me.ADDR1UpDown.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ADDR1UpDown.Size = New System.Drawing.Size(49, 25)
    Me.ADDR1UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
    Me.ADDR1UpDown.StateCommon.Border.Rounding = 1
    Me.ADDR1UpDown.StateCommon.Content.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ADDR1UpDown.TabIndex = 4
    Me.ADDR1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.ADDR1UpDown.UpDownButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
    '
    'ADDR1Label
    '
    Me.ADDR1Label.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.ADDR1Label.Location = New System.Drawing.Point(3, 190)
    Me.ADDR1Label.Name = "ADDR1Label"
    Me.ADDR1Label.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.ADDR1Label.Size = New System.Drawing.Size(81, 19)
    Me.ADDR1Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ADDR1Label.TabIndex = 3
    Me.ADDR1Label.Text = "End Block:"
    Me.ADDR1Label.Values.ExtraText = ""
    Me.ADDR1Label.Values.Image = Nothing
    Me.ADDR1Label.Values.Text = "End Block:"
    '
    'DescriptionLabel
    '
    Me.DescriptionLabel.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.DescriptionLabel.Location = New System.Drawing.Point(3, 32)
    Me.DescriptionLabel.Name = "DescriptionLabel"
    Me.DescriptionLabel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
    Me.DescriptionLabel.Size = New System.Drawing.Size(145, 19)
    Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DescriptionLabel.TabIndex = 2
    Me.DescriptionLabel.Text = "Erase scanner's memory"
    Me.DescriptionLabel.Values.ExtraText = ""
    Me.DescriptionLabel.Values.Image = Nothing
    Me.DescriptionLabel.Values.Text = "Erase scanner's memory"
    '
    'ProgramBackgroundWorker
    '
    Me.ProgramBackgroundWorker.WorkerReportsProgress = True
    Me.ProgramBackgroundWorker.WorkerSupportsCancellation = True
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
    'DeviceProgrammerForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BackColor = System.Drawing.Color.Transparent
    Me.Controls.Add(Me.KryptonGroup1)
    Me.Margin = New System.Windows.Forms.Padding(0)
    Me.Name = "Scanner"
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
  Friend WithEvents ProgramButton As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents ADDR1UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
  Friend WithEvents ADDR1Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents ProductLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents ADDR2UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
  Friend WithEvents ADDR2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents ReleaseCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents ContinueButton As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
  Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
  Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
