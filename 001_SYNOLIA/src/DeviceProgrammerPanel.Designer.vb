Partial Class DeviceProgrammerPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeviceProgrammerPanel))
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.ParamBlockHexLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ParamBlockNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RestartCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ParamValueHexLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ParamHexLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ADDR1HexLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DeviceTypeHexLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ParamValueNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ParamNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DeviceTypeNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ReadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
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
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamBlockHexLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamBlockNumericUpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.RestartCheckBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamValueHexLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamHexLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1HexLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DeviceTypeHexLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamValueNumericUpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamNumericUpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DeviceTypeNumericUpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ResetButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.StatusLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ReadButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramProgressBar)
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
        'ParamBlockHexLabel
        '
        Me.ParamBlockHexLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ParamBlockHexLabel.Location = New System.Drawing.Point(175, 111)
        Me.ParamBlockHexLabel.Name = "ParamBlockHexLabel"
        Me.ParamBlockHexLabel.Size = New System.Drawing.Size(40, 19)
        Me.ParamBlockHexLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamBlockHexLabel.TabIndex = 32
        Me.ParamBlockHexLabel.Values.Text = "0x00"
        '
        'ParamBlockNumericUpDown
        '
        Me.ParamBlockNumericUpDown.Location = New System.Drawing.Point(120, 111)
        Me.ParamBlockNumericUpDown.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.ParamBlockNumericUpDown.Name = "ParamBlockNumericUpDown"
        Me.ParamBlockNumericUpDown.Size = New System.Drawing.Size(49, 21)
        Me.ParamBlockNumericUpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ParamBlockNumericUpDown.StateCommon.Border.Rounding = 1
        Me.ParamBlockNumericUpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamBlockNumericUpDown.TabIndex = 31
        Me.ParamBlockNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(3, 111)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(118, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.TabIndex = 30
        Me.KryptonLabel5.Values.Text = "Parameter Block"
        '
        'RestartCheckBox
        '
        Me.RestartCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.RestartCheckBox.Location = New System.Drawing.Point(8, 192)
        Me.RestartCheckBox.Name = "RestartCheckBox"
        Me.RestartCheckBox.Size = New System.Drawing.Size(217, 19)
        Me.RestartCheckBox.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestartCheckBox.TabIndex = 29
        Me.RestartCheckBox.Text = "Restart (0/1)"
        Me.RestartCheckBox.Values.Text = "Restart (0/1)"
        '
        'ParamValueHexLabel
        '
        Me.ParamValueHexLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ParamValueHexLabel.Location = New System.Drawing.Point(175, 165)
        Me.ParamValueHexLabel.Name = "ParamValueHexLabel"
        Me.ParamValueHexLabel.Size = New System.Drawing.Size(40, 19)
        Me.ParamValueHexLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamValueHexLabel.TabIndex = 28
        Me.ParamValueHexLabel.Values.Text = "0x00"
        '
        'ParamHexLabel
        '
        Me.ParamHexLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ParamHexLabel.Location = New System.Drawing.Point(175, 138)
        Me.ParamHexLabel.Name = "ParamHexLabel"
        Me.ParamHexLabel.Size = New System.Drawing.Size(40, 19)
        Me.ParamHexLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamHexLabel.TabIndex = 27
        Me.ParamHexLabel.Values.Text = "0x00"
        '
        'ADDR1HexLabel
        '
        Me.ADDR1HexLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ADDR1HexLabel.Location = New System.Drawing.Point(175, 84)
        Me.ADDR1HexLabel.Name = "ADDR1HexLabel"
        Me.ADDR1HexLabel.Size = New System.Drawing.Size(40, 19)
        Me.ADDR1HexLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1HexLabel.TabIndex = 26
        Me.ADDR1HexLabel.Values.Text = StringResources.LookupString(1433226497)
        '
        'DeviceTypeHexLabel
        '
        Me.DeviceTypeHexLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DeviceTypeHexLabel.Location = New System.Drawing.Point(175, 57)
        Me.DeviceTypeHexLabel.Name = "DeviceTypeHexLabel"
        Me.DeviceTypeHexLabel.Size = New System.Drawing.Size(40, 19)
        Me.DeviceTypeHexLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceTypeHexLabel.TabIndex = 25
        Me.DeviceTypeHexLabel.Values.Text = "0x00"
        '
        'ParamValueNumericUpDown
        '
        Me.ParamValueNumericUpDown.Location = New System.Drawing.Point(120, 165)
        Me.ParamValueNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ParamValueNumericUpDown.Name = "ParamValueNumericUpDown"
        Me.ParamValueNumericUpDown.Size = New System.Drawing.Size(49, 21)
        Me.ParamValueNumericUpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ParamValueNumericUpDown.StateCommon.Border.Rounding = 1
        Me.ParamValueNumericUpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamValueNumericUpDown.TabIndex = 24
        Me.ParamValueNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel3.Location = New System.Drawing.Point(3, 165)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(113, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 23
        Me.KryptonLabel3.Values.Text = "Parameter Value"
        '
        'ParamNumericUpDown
        '
        Me.ParamNumericUpDown.Location = New System.Drawing.Point(120, 138)
        Me.ParamNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ParamNumericUpDown.Name = "ParamNumericUpDown"
        Me.ParamNumericUpDown.Size = New System.Drawing.Size(49, 21)
        Me.ParamNumericUpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ParamNumericUpDown.StateCommon.Border.Rounding = 1
        Me.ParamNumericUpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamNumericUpDown.TabIndex = 22
        Me.ParamNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 138)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(102, 19)
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 21
        Me.KryptonLabel2.Values.Text = "Parameter(s)"
        '
        'DeviceTypeNumericUpDown
        '
        Me.DeviceTypeNumericUpDown.Location = New System.Drawing.Point(120, 57)
        Me.DeviceTypeNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.DeviceTypeNumericUpDown.Name = "DeviceTypeNumericUpDown"
        Me.DeviceTypeNumericUpDown.Size = New System.Drawing.Size(49, 21)
        Me.DeviceTypeNumericUpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DeviceTypeNumericUpDown.StateCommon.Border.Rounding = 1
        Me.DeviceTypeNumericUpDown.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceTypeNumericUpDown.TabIndex = 20
        Me.DeviceTypeNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 57)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(111, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 19
        Me.KryptonLabel1.Values.Text = StringResources.LookupString(1433226676)
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(258, 250)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(183, 35)
        Me.ResetButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ResetButton.StateCommon.Border.Rounding = 1
        Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Values.Text = "Reset Values"
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 17
        Me.StatusLabel.Values.Text = "Status"
        '
        'ReadButton
        '
        Me.ReadButton.Location = New System.Drawing.Point(258, 168)
        Me.ReadButton.Name = "ReadButton"
        Me.ReadButton.Size = New System.Drawing.Size(183, 35)
        Me.ReadButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ReadButton.StateCommon.Border.Rounding = 1
        Me.ReadButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadButton.TabIndex = 16
        Me.ReadButton.Values.Text = "Read Values"
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgramProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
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
        Me.ProductLabel.Size = New System.Drawing.Size(106, 23)
        Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.TabIndex = 6
        Me.ProductLabel.Values.Text = "Mid Ranger"
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(258, 209)
        Me.ProgramButton.Name = "ProgramButton"
        Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
        Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProgramButton.StateCommon.Border.Rounding = 1
        Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramButton.TabIndex = 5
        Me.ProgramButton.Values.Text = "Apply Changes"
        '
        'ADDR1UpDown
        '
        Me.ADDR1UpDown.Location = New System.Drawing.Point(120, 84)
        Me.ADDR1UpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ADDR1UpDown.Name = "ADDR1UpDown"
        Me.ADDR1UpDown.Size = New System.Drawing.Size(49, 21)
        Me.ADDR1UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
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
        Me.ADDR1Label.Location = New System.Drawing.Point(3, 84)
        Me.ADDR1Label.Name = "ADDR1Label"
        Me.ADDR1Label.Size = New System.Drawing.Size(66, 19)
        Me.ADDR1Label.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1Label.TabIndex = 3
        Me.ADDR1Label.Values.Text = StringResources.LookupString(1433145735)
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(3, 32)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(245, 19)
        Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Values.Text = StringResources.LookupString(1433226869)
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
        'DeviceProgrammerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "DeviceProgrammerPanel"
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
    Friend WithEvents ReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ParamValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DeviceTypeNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RestartCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ParamValueHexLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamHexLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ADDR1HexLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DeviceTypeHexLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamBlockHexLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamBlockNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
