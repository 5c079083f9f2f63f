<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceProgrammerPanel2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeviceProgrammerPanel2))
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ContinueButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.SaveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.VariabelRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ImpulsRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ConstantRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ADDR2UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.ADDR2Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProductLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgramButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ADDR1UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.ADDR1Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProgramBackgroundWorker = New System.ComponentModel.BackgroundWorker()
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
        Me.KryptonGroup1.Name = "_6B6554632C9C564C88D7CF81E1F76BBS"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.ResetButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.StatusLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ContinueButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramProgressBar)
        Me.KryptonGroup1.Panel.Controls.Add(Me.SaveCheckBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.VariabelRadioButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ImpulsRadioButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ConstantRadioButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR2UpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR2Label)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProductLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1UpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1Label)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DescriptionLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(452, 342)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 1
        Me.KryptonGroup1.TabIndex = 16
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(258, 168)
        Me.ResetButton.Name = "_F41C345ADC20DBB86F6BBCBF"
        Me.ResetButton.Size = New System.Drawing.Size(183, 35)
        Me.ResetButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ResetButton.StateCommon.Border.Rounding = 1
        Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Values.Text = "Load definitions"
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
        Me.StatusLabel.Name = "_1DD62B21D13FDE668488EF7C34E8603D"
        Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 17
        Me.StatusLabel.Values.Text = "Status:"
        '
        'ContinueButton
        '
        Me.ContinueButton.Location = New System.Drawing.Point(258, 250)
        Me.ContinueButton.Name = "_D26C69B83FC681B0814266F84"
        Me.ContinueButton.Size = New System.Drawing.Size(183, 35)
        Me.ContinueButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ContinueButton.StateCommon.Border.Rounding = 1
        Me.ContinueButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContinueButton.TabIndex = 16
        Me.ContinueButton.Values.Text = "Continue"
        Me.ContinueButton.Visible = False
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgramProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ProgramProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.ProgramProgressBar.Location = New System.Drawing.Point(3, 312)
        Me.ProgramProgressBar.Name = "_9E366190E64FCA65B5F9FE986C8BADDB"
        Me.ProgramProgressBar.Size = New System.Drawing.Size(438, 19)
        Me.ProgramProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.TabIndex = 15
        '
        'SaveCheckBox
        '
        Me.SaveCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SaveCheckBox.Location = New System.Drawing.Point(15, 138)
        Me.SaveCheckBox.Name = "_AA3AD9F4D760432369B91043B"
        Me.SaveCheckBox.Size = New System.Drawing.Size(192, 20)
        Me.SaveCheckBox.TabIndex = 13
        Me.SaveCheckBox.Text = "Opslaan T=0°C / SP=100%"
        Me.SaveCheckBox.Values.Text = "Opslaan T=0°C / SP=100%"
        '
        'VariabelRadioButton
        '
        Me.VariabelRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.VariabelRadioButton.Location = New System.Drawing.Point(15, 109)
        Me.VariabelRadioButton.Name = "_EF0F7173A4C7A6502E369BCCAC03CC21"
        Me.VariabelRadioButton.Size = New System.Drawing.Size(164, 20)
        Me.VariabelRadioButton.TabIndex = 11
        Me.VariabelRadioButton.Values.Text = "Maximaal vermogen"
        '
        'ImpulsRadioButton
        '
        Me.ImpulsRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ImpulsRadioButton.Location = New System.Drawing.Point(15, 83)
        Me.ImpulsRadioButton.Name = "_C6BC11231047CA183E4C53EA773A22B0"
        Me.ImpulsRadioButton.Size = New System.Drawing.Size(126, 20)
        Me.ImpulsRadioButton.TabIndex = 10
        Me.ImpulsRadioButton.Values.Text = "Nominaal vermogen"
        '
        'ConstantRadioButton
        '
        Me.ConstantRadioButton.Checked = True
        Me.ConstantRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ConstantRadioButton.Location = New System.Drawing.Point(15, 57)
        Me.ConstantRadioButton.Name = "_2E7600135BC41778D62F9771C43D08B2"
        Me.ConstantRadioButton.Size = New System.Drawing.Size(87, 20)
        Me.ConstantRadioButton.TabIndex = 9
        Me.ConstantRadioButton.Values.Text = "Pulserend"
        '
        'ADDR2UpDown
        '
        Me.ADDR2UpDown.DecimalPlaces = 2
        Me.ADDR2UpDown.Increment = New Decimal(New Integer() {15, 0, 0, 131072})
        Me.ADDR2UpDown.Location = New System.Drawing.Point(135, 221)
        Me.ADDR2UpDown.Maximum = New Decimal(New Integer() {1665, 0, 0, 131072})
        Me.ADDR2UpDown.Minimum = New Decimal(New Integer() {15, 0, 0, 131072})
        Me.ADDR2UpDown.Name = "_215F142DD5EA6C27114B5C98"
        Me.ADDR2UpDown.Size = New System.Drawing.Size(66, 21)
        Me.ADDR2UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR2UpDown.StateCommon.Border.Rounding = 1
        Me.ADDR2UpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR2UpDown.TabIndex = 8
        Me.ADDR2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ADDR2UpDown.Value = New Decimal(New Integer() {15, 0, 0, 131072})
        Me.ADDR2UpDown.Visible = False
        '
        'ADDR2Label
        '
        Me.ADDR2Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ADDR2Label.Location = New System.Drawing.Point(3, 221)
        Me.ADDR2Label.Name = "_7DB5E4D271EED2502EE1289F2FD48C53"
        Me.ADDR2Label.Size = New System.Drawing.Size(126, 19)
        Me.ADDR2Label.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR2Label.TabIndex = 7
        Me.ADDR2Label.Values.Text = "Setpoint (0-100%):"
        Me.ADDR2Label.Visible = False
        '
        'ProductLabel
        '
        Me.ProductLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ProductLabel.Location = New System.Drawing.Point(3, 3)
        Me.ProductLabel.Name = "_DEF8D48BBE24AC349A94CF465"
        Me.ProductLabel.Size = New System.Drawing.Size(85, 23)
        Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.TabIndex = 6
        Me.ProductLabel.Values.Text = "Programmeer"
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(258, 209)
        Me.ProgramButton.Name = "_14636161D8B048AA7ECA25F1"
        Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
        Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProgramButton.StateCommon.Border.Rounding = 1
        Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramButton.TabIndex = 5
        Me.ProgramButton.Values.Text = "Reset programma"
        '
        'ADDR1UpDown
        '
        Me.ADDR1UpDown.Location = New System.Drawing.Point(135, 190)
        Me.ADDR1UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.ADDR1UpDown.Name = "_E847CCD0729FD2423C108D9453AB8DB5"
        Me.ADDR1UpDown.Size = New System.Drawing.Size(66, 21)
        Me.ADDR1UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR1UpDown.StateCommon.Border.Rounding = 1
        Me.ADDR1UpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1UpDown.TabIndex = 4
        Me.ADDR1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ADDR1UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ADDR1Label
        '
        Me.ADDR1Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ADDR1Label.Location = New System.Drawing.Point(3, 190)
        Me.ADDR1Label.Name = "_A8FF5ADD37F7D8104156A7BDA5F13E09"
        Me.ADDR1Label.Size = New System.Drawing.Size(66, 19)
        Me.ADDR1Label.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1Label.TabIndex = 3
        Me.ADDR1Label.Values.Text = "Periode (s):"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(3, 32)
        Me.DescriptionLabel.Name = "_3197F290F6F44B107DC9F2B1AA6DC7BC"
        Me.DescriptionLabel.Size = New System.Drawing.Size(188, 19)
        Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Values.Text = "Setpoint/vermogenvoeding:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(258, 4)
        Me.PictureBox1.Name = "_E458C576F2A5D555C26724EA1C08BE2D"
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
        'DeviceProgrammerPanel2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Programmeer"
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
    Friend WithEvents ImpulsRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ConstantRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ADDR2UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ADDR2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VariabelRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents SaveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ContinueButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
