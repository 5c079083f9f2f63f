<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgramPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramPanel))
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.FDCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BMCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BMGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ADDR1UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.FDGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.ADDR3UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.SecondAddressLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FeedbackCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ImpulsRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SaveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SeparateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ADDR2UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.ADDR2Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ContinueButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.ProductLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgramButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProgramBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.BMGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BMGroupBox.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BMGroupBox.Panel.SuspendLayout()
        Me.BMGroupBox.SuspendLayout()
        CType(Me.FDGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FDGroupBox.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FDGroupBox.Panel.SuspendLayout()
        Me.FDGroupBox.SuspendLayout()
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.FDCheckBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.BMCheckBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DescriptionLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.BMGroupBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.FDGroupBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ResetButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.StatusLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ContinueButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramProgressBar)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProductLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(452, 342)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 1
        Me.KryptonGroup1.TabIndex = 16
        '
        'FDCheckBox
        '
        Me.FDCheckBox.Checked = True
        Me.FDCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FDCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.FDCheckBox.Location = New System.Drawing.Point(113, 97)
        Me.FDCheckBox.Name = "FDCheckBox"
        Me.FDCheckBox.Size = New System.Drawing.Size(19, 13)
        Me.FDCheckBox.TabIndex = 27
        Me.FDCheckBox.Values.Text = ""
        '
        'BMCheckBox
        '
        Me.BMCheckBox.Checked = True
        Me.BMCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BMCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.BMCheckBox.Location = New System.Drawing.Point(86, 43)
        Me.BMCheckBox.Name = "BMCheckBox"
        Me.BMCheckBox.Size = New System.Drawing.Size(19, 13)
        Me.BMCheckBox.TabIndex = 26
        Me.BMCheckBox.Values.Text = ""
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(3, 23)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(253, 19)
        Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Values.Text = ""
        '
        'BMGroupBox
        '
        Me.BMGroupBox.Location = New System.Drawing.Point(3, 39)
        Me.BMGroupBox.Name = "BMGroupBox"
        '
        'BMGroupBox.Panel
        '
        Me.BMGroupBox.Panel.Controls.Add(Me.KryptonLabel1)
        Me.BMGroupBox.Panel.Controls.Add(Me.ADDR1UpDown)
        Me.BMGroupBox.Size = New System.Drawing.Size(249, 50)
        Me.BMGroupBox.TabIndex = 23
        Me.BMGroupBox.Text = "Bus-Mode:"
        Me.BMGroupBox.Values.Heading = "Bus-Mode:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(102, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 21
        Me.KryptonLabel1.Values.Text = "Zweite Adresse:"
        '
        'ADDR1UpDown
        '
        Me.ADDR1UpDown.Location = New System.Drawing.Point(146, 3)
        Me.ADDR1UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.ADDR1UpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ADDR1UpDown.Name = "ADDR1UpDown"
        Me.ADDR1UpDown.Size = New System.Drawing.Size(49, 21)
        Me.ADDR1UpDown.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR1UpDown.StateCommon.Border.Rounding = 1
        Me.ADDR1UpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1UpDown.TabIndex = 22
        Me.ADDR1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ADDR1UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FDGroupBox
        '
        Me.FDGroupBox.Location = New System.Drawing.Point(3, 92)
        Me.FDGroupBox.Name = "FDGroupBox"
        '
        'FDGroupBox.Panel
        '
        Me.FDGroupBox.Panel.Controls.Add(Me.ADDR3UpDown)
        Me.FDGroupBox.Panel.Controls.Add(Me.SecondAddressLabel)
        Me.FDGroupBox.Panel.Controls.Add(Me.FeedbackCheckBox)
        Me.FDGroupBox.Panel.Controls.Add(Me.KryptonRadioButton1)
        Me.FDGroupBox.Panel.Controls.Add(Me.ImpulsRadioButton)
        Me.FDGroupBox.Panel.Controls.Add(Me.SaveCheckBox)
        Me.FDGroupBox.Panel.Controls.Add(Me.SeparateCheckBox)
        Me.FDGroupBox.Panel.Controls.Add(Me.ADDR2UpDown)
        Me.FDGroupBox.Panel.Controls.Add(Me.ADDR2Label)
        Me.FDGroupBox.Size = New System.Drawing.Size(249, 193)
        Me.FDGroupBox.TabIndex = 24
        Me.FDGroupBox.Text = ""
        Me.FDGroupBox.Values.Heading = ""
        '
        'ADDR3UpDown
        '
        Me.ADDR3UpDown.Location = New System.Drawing.Point(146, 26)
        Me.ADDR3UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.ADDR3UpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ADDR3UpDown.Name = "ADDR3UpDown"
        Me.ADDR3UpDown.Size = New System.Drawing.Size(49, 21)
        Me.ADDR3UpDown.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR3UpDown.StateCommon.Border.Rounding = 1
        Me.ADDR3UpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR3UpDown.TabIndex = 36
        Me.ADDR3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ADDR3UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ADDR3UpDown.Visible = False
        '
        'SecondAddressLabel
        '
        Me.SecondAddressLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SecondAddressLabel.Location = New System.Drawing.Point(3, 26)
        Me.SecondAddressLabel.Name = "SecondAddressLabel"
        Me.SecondAddressLabel.Size = New System.Drawing.Size(140, 19)
        Me.SecondAddressLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondAddressLabel.TabIndex = 35
        Me.SecondAddressLabel.Values.Text = "Adresse der Software:"
        Me.SecondAddressLabel.Visible = False
        '
        'FeedbackCheckBox
        '
        Me.FeedbackCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FeedbackCheckBox.Location = New System.Drawing.Point(3, 146)
        Me.FeedbackCheckBox.Name = "FeedbackCheckBox"
        Me.FeedbackCheckBox.Size = New System.Drawing.Size(199, 20)
        Me.FeedbackCheckBox.TabIndex = 34
        Me.FeedbackCheckBox.Text = "R-Parameter nicht vergeben"
        Me.FeedbackCheckBox.Values.Text = "R-Parameter nicht vergeben"
        '
        'KryptonRadioButton1
        '
        Me.KryptonRadioButton1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonRadioButton1.Location = New System.Drawing.Point(3, 69)
        Me.KryptonRadioButton1.Name = "KryptonRadioButton1"
        Me.KryptonRadioButton1.Size = New System.Drawing.Size(87, 20)
        Me.KryptonRadioButton1.TabIndex = 33
        Me.KryptonRadioButton1.Values.Text = "N-Befehl"
        '
        'ImpulsRadioButton
        '
        Me.ImpulsRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ImpulsRadioButton.Location = New System.Drawing.Point(3, 51)
        Me.ImpulsRadioButton.Name = "ImpulsRadioButton"
        Me.ImpulsRadioButton.Size = New System.Drawing.Size(59, 20)
        Me.ImpulsRadioButton.TabIndex = 32
        Me.ImpulsRadioButton.Values.Text = "Impuls"
        '
        'SaveCheckBox
        '
        Me.SaveCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SaveCheckBox.Location = New System.Drawing.Point(3, 120)
        Me.SaveCheckBox.Name = "SaveCheckBox"
        Me.SaveCheckBox.Size = New System.Drawing.Size(192, 20)
        Me.SaveCheckBox.TabIndex = 31
        Me.SaveCheckBox.Text = ""
        Me.SaveCheckBox.Values.Text = ""
        '
        'SeparateCheckBox
        '
        Me.SeparateCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SeparateCheckBox.Location = New System.Drawing.Point(3, 94)
        Me.SeparateCheckBox.Name = "SeparateCheckBox"
        Me.SeparateCheckBox.Size = New System.Drawing.Size(173, 20)
        Me.SeparateCheckBox.TabIndex = 30
        Me.SeparateCheckBox.Text = "S-Befehl"
        Me.SeparateCheckBox.Values.Text = "S-Befehl"
        Me.SeparateCheckBox.Visible = False
        '
        'ADDR2UpDown
        '
        Me.ADDR2UpDown.Location = New System.Drawing.Point(146, 3)
        Me.ADDR2UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.ADDR2UpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ADDR2UpDown.Name = "ADDR2UpDown"
        Me.ADDR2UpDown.Size = New System.Drawing.Size(49, 21)
        Me.ADDR2UpDown.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR2UpDown.StateCommon.Border.Rounding = 1
        Me.ADDR2UpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR2UpDown.TabIndex = 24
        Me.ADDR2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ADDR2UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ADDR2Label
        '
        Me.ADDR2Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ADDR2Label.Location = New System.Drawing.Point(3, 3)
        Me.ADDR2Label.Name = "ADDR2Label"
        Me.ADDR2Label.Size = New System.Drawing.Size(125, 19)
        Me.ADDR2Label.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR2Label.TabIndex = 23
        Me.ADDR2Label.Values.Text = "Beginnende Adresse:"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(258, 168)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(183, 35)
        Me.ResetButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ResetButton.StateCommon.Border.Rounding = 1
        Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Values.Text = "Reset"
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 17
        Me.StatusLabel.Values.Text = "Meldung:"
        '
        'ContinueButton
        '
        Me.ContinueButton.Location = New System.Drawing.Point(258, 250)
        Me.ContinueButton.Name = "ContinueButton"
        Me.ContinueButton.Size = New System.Drawing.Size(183, 35)
        Me.ContinueButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ContinueButton.StateCommon.Border.Rounding = 1
        Me.ContinueButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContinueButton.TabIndex = 16
        Me.ContinueButton.Values.Text = "Fortsetzen"
        Me.ContinueButton.Visible = False
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgramProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ProgramProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.ProgramProgressBar.Location = New System.Drawing.Point(3, 312)
        Me.ProgramProgressBar.Name = "ProgramProgressBar"
        Me.ProgramProgressBar.Size = New System.Drawing.Size(438, 19)
        Me.ProgramProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.TabIndex = 15
        '
        'ProductLabel
        '
        Me.ProductLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ProductLabel.Location = New System.Drawing.Point(3, 3)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(85, 23)
        Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.TabIndex = 6
        Me.ProductLabel.Values.Text = "Programmieren"
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(258, 209)
        Me.ProgramButton.Name = "ProgramButton"
        Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
        Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProgramButton.StateCommon.Border.Rounding = 1
        Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramButton.TabIndex = 5
        Me.ProgramButton.Values.Text = "Programmieren"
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
        'ProgramPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Programmieren"
        Me.Size = New System.Drawing.Size(452, 342)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.BMGroupBox.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BMGroupBox.Panel.ResumeLayout(False)
        Me.BMGroupBox.Panel.PerformLayout()
        CType(Me.BMGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BMGroupBox.ResumeLayout(False)
        CType(Me.FDGroupBox.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FDGroupBox.Panel.ResumeLayout(False)
        Me.FDGroupBox.Panel.PerformLayout()
        CType(Me.FDGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FDGroupBox.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ProgramButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProductLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ContinueButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FDGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents SaveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SeparateCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ADDR2UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ADDR2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BMGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents ADDR1UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BMCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FDCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ADDR3UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents SecondAddressLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FeedbackCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ImpulsRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

End Class
