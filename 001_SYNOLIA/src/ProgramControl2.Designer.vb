Partial Class ProgramControl2
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramControl2))
        Me.KryptonGroup13 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.KryptonButton78 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonPanel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonRadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonPanel13 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonPanel14 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonCheckButton23 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge71 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton24 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge72 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton25 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge73 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton26 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge74 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton27 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge75 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton28 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge76 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton29 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge77 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton30 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.Panel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonCheckButton5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge23 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge24 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge25 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton8 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge26 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton9 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge27 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton14 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge28 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonBorderEdge29 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonCheckButton16 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.KryptonRadioButton6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LbLed5 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed6 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed7 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed4 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed3 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed2 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed1 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed17 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed18 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed8 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed10 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed11 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed12 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed13 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed9 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LbLed19 = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.KryptonRadioButton20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonRadioButton21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ComboBox2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.DataSetStPrValAtInIBBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.SignalDataSet1 = New SYNOLIA.SignalDataSet
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.kbLblRPM = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NumericUpDown18 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.kbLblKW = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NumericUpDown19 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.KryptonProgressBar1 = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DataSetStPrValAtInIIIBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.DataSetStPrValAtInIIIIBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.DataSetStPrValAtInIVBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker
        CType(Me.KryptonGroup13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup13.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup13.Panel.SuspendLayout()
        Me.KryptonGroup13.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel13.SuspendLayout()
        CType(Me.KryptonPanel14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel14.SuspendLayout()
        CType(Me.Panel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.ComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetStPrValAtInIBBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetStPrValAtInIIIBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetStPrValAtInIIIIBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetStPrValAtInIVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonGroup13
        '
        Me.KryptonGroup13.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.SeparatorProfessionalSystem
        Me.KryptonGroup13.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup13.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup13.Name = "KryptonGroup13"
        '
        'KryptonGroup13.Panel
        '
        Me.KryptonGroup13.Panel.AutoScroll = True
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonButton78)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonPanel2)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonPanel13)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed5)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed6)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed7)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed4)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed3)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed2)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed1)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed17)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed18)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed8)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed10)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed11)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed12)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed13)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed9)
        Me.KryptonGroup13.Panel.Controls.Add(Me.LbLed19)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonRadioButton20)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonRadioButton21)
        Me.KryptonGroup13.Panel.Controls.Add(Me.ComboBox2)
        Me.KryptonGroup13.Panel.Controls.Add(Me.PictureBox2)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonButton1)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonButton2)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonButton5)
        Me.KryptonGroup13.Panel.Controls.Add(Me.kbLblRPM)
        Me.KryptonGroup13.Panel.Controls.Add(Me.NumericUpDown18)
        Me.KryptonGroup13.Panel.Controls.Add(Me.kbLblKW)
        Me.KryptonGroup13.Panel.Controls.Add(Me.NumericUpDown19)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonProgressBar1)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup13.Size = New System.Drawing.Size(452, 342)
        Me.KryptonGroup13.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup13.StateCommon.Border.Rounding = 1
        Me.KryptonGroup13.TabIndex = 16
        '
        'KryptonButton78
        '
        Me.KryptonButton78.Location = New System.Drawing.Point(159, 17)
        Me.KryptonButton78.Name = "KryptonButton78"
        Me.KryptonButton78.Size = New System.Drawing.Size(96, 25)
        Me.KryptonButton78.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton78.StateCommon.Border.Rounding = 1
        Me.KryptonButton78.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton78.TabIndex = 56
        Me.KryptonButton78.Values.Text = "Nullpunkt"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.KryptonPanel25)
        Me.KryptonPanel2.Controls.Add(Me.KryptonRadioButton2)
        Me.KryptonPanel2.Controls.Add(Me.KryptonRadioButton1)
        Me.KryptonPanel2.Location = New System.Drawing.Point(3, 259)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(259, 26)
        Me.KryptonPanel2.TabIndex = 47
        '
        'KryptonPanel25
        '
        Me.KryptonPanel25.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonPanel25.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel25.Name = "KryptonPanel25"
        Me.KryptonPanel25.Size = New System.Drawing.Size(57, 20)
        Me.KryptonPanel25.TabIndex = 47
        Me.KryptonPanel25.Values.Text = "Richtung:"
        '
        'KryptonRadioButton2
        '
        Me.KryptonRadioButton2.Checked = True
        Me.KryptonRadioButton2.Location = New System.Drawing.Point(67, 3)
        Me.KryptonRadioButton2.Name = "KryptonRadioButton2"
        Me.KryptonRadioButton2.Size = New System.Drawing.Size(91, 20)
        Me.KryptonRadioButton2.TabIndex = 45
        Me.KryptonRadioButton2.Values.Text = "positiv (+)"
        '
        'KryptonRadioButton1
        '
        Me.KryptonRadioButton1.Location = New System.Drawing.Point(164, 3)
        Me.KryptonRadioButton1.Name = "KryptonRadioButton1"
        Me.KryptonRadioButton1.Size = New System.Drawing.Size(88, 20)
        Me.KryptonRadioButton1.TabIndex = 46
        Me.KryptonRadioButton1.Values.Text = "negativ (-)"
        '
        'KryptonPanel13
        '
        Me.KryptonPanel13.Controls.Add(Me.KryptonPanel14)
        Me.KryptonPanel13.Controls.Add(Me.Panel6)
        Me.KryptonPanel13.Controls.Add(Me.KryptonRadioButton6)
        Me.KryptonPanel13.Enabled = False
        Me.KryptonPanel13.Location = New System.Drawing.Point(4, 163)
        Me.KryptonPanel13.Name = "KryptonPanel13"
        Me.KryptonPanel13.Size = New System.Drawing.Size(258, 90)
        Me.KryptonPanel13.TabIndex = 44
        Me.KryptonPanel13.Visible = False
        '
        'KryptonPanel14
        '
        Me.KryptonPanel14.AutoSize = True
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton23)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge71)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton24)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge72)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton25)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge73)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton26)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge74)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton27)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge75)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton28)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge76)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton29)
        Me.KryptonPanel14.Controls.Add(Me.KryptonBorderEdge77)
        Me.KryptonPanel14.Controls.Add(Me.KryptonCheckButton30)
        Me.KryptonPanel14.Location = New System.Drawing.Point(1, 57)
        Me.KryptonPanel14.Name = "KryptonPanel14"
        Me.KryptonPanel14.Size = New System.Drawing.Size(250, 30)
        Me.KryptonPanel14.TabIndex = 12
        Me.KryptonPanel14.Visible = False
        '
        'KryptonCheckButton23
        '
        Me.KryptonCheckButton23.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton23.Location = New System.Drawing.Point(217, 0)
        Me.KryptonCheckButton23.Name = "KryptonCheckButton23"
        Me.KryptonCheckButton23.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton23.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton23.StateCommon.Border.Rounding = 1
        Me.KryptonCheckButton23.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton23.TabIndex = 5
        Me.KryptonCheckButton23.Values.Text = "5"
        '
        'KryptonBorderEdge71
        '
        Me.KryptonBorderEdge71.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge71.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge71.Location = New System.Drawing.Point(216, 0)
        Me.KryptonBorderEdge71.Name = "KryptonBorderEdge71"
        Me.KryptonBorderEdge71.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge71.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge71.Text = "KryptonBorderEdge71"
        '
        'KryptonCheckButton24
        '
        Me.KryptonCheckButton24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton24.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton24.Location = New System.Drawing.Point(186, 0)
        Me.KryptonCheckButton24.Name = "KryptonCheckButton24"
        Me.KryptonCheckButton24.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton24.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton24.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton24.TabIndex = 4
        Me.KryptonCheckButton24.Values.Text = "4"
        '
        'KryptonBorderEdge72
        '
        Me.KryptonBorderEdge72.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge72.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge72.Location = New System.Drawing.Point(185, 0)
        Me.KryptonBorderEdge72.Name = "KryptonBorderEdge72"
        Me.KryptonBorderEdge72.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge72.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge72.Text = "KryptonBorderEdge72"
        '
        'KryptonCheckButton25
        '
        Me.KryptonCheckButton25.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton25.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton25.Location = New System.Drawing.Point(155, 0)
        Me.KryptonCheckButton25.Name = "KryptonCheckButton25"
        Me.KryptonCheckButton25.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton25.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton25.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton25.TabIndex = 3
        Me.KryptonCheckButton25.Values.Text = "3"
        '
        'KryptonBorderEdge73
        '
        Me.KryptonBorderEdge73.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge73.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge73.Location = New System.Drawing.Point(154, 0)
        Me.KryptonBorderEdge73.Name = "KryptonBorderEdge73"
        Me.KryptonBorderEdge73.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge73.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge73.Text = "KryptonBorderEdge73"
        '
        'KryptonCheckButton26
        '
        Me.KryptonCheckButton26.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton26.Location = New System.Drawing.Point(124, 0)
        Me.KryptonCheckButton26.Name = "KryptonCheckButton26"
        Me.KryptonCheckButton26.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton26.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton26.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton26.TabIndex = 2
        Me.KryptonCheckButton26.Values.Text = "2"
        '
        'KryptonBorderEdge74
        '
        Me.KryptonBorderEdge74.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge74.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge74.Location = New System.Drawing.Point(123, 0)
        Me.KryptonBorderEdge74.Name = "KryptonBorderEdge74"
        Me.KryptonBorderEdge74.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge74.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge74.Text = "KryptonBorderEdge74"
        '
        'KryptonCheckButton27
        '
        Me.KryptonCheckButton27.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton27.Location = New System.Drawing.Point(93, 0)
        Me.KryptonCheckButton27.Name = "KryptonCheckButton27"
        Me.KryptonCheckButton27.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton27.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton27.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton27.TabIndex = 5
        Me.KryptonCheckButton27.Values.Text = "1"
        '
        'KryptonBorderEdge75
        '
        Me.KryptonBorderEdge75.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge75.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge75.Location = New System.Drawing.Point(92, 0)
        Me.KryptonBorderEdge75.Name = "KryptonBorderEdge75"
        Me.KryptonBorderEdge75.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge75.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge75.Text = "KryptonBorderEdge75"
        '
        'KryptonCheckButton28
        '
        Me.KryptonCheckButton28.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton28.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton28.Location = New System.Drawing.Point(62, 0)
        Me.KryptonCheckButton28.Name = "KryptonCheckButton28"
        Me.KryptonCheckButton28.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton28.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton28.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton28.TabIndex = 4
        Me.KryptonCheckButton28.Values.Text = "O"
        '
        'KryptonBorderEdge76
        '
        Me.KryptonBorderEdge76.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge76.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge76.Location = New System.Drawing.Point(61, 0)
        Me.KryptonBorderEdge76.Name = "KryptonBorderEdge76"
        Me.KryptonBorderEdge76.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge76.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge76.Text = "KryptonBorderEdge76"
        '
        'KryptonCheckButton29
        '
        Me.KryptonCheckButton29.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton29.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton29.Location = New System.Drawing.Point(31, 0)
        Me.KryptonCheckButton29.Name = "KryptonCheckButton29"
        Me.KryptonCheckButton29.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton29.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton29.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton29.TabIndex = 3
        Me.KryptonCheckButton29.Values.Text = "P"
        '
        'KryptonBorderEdge77
        '
        Me.KryptonBorderEdge77.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge77.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge77.Location = New System.Drawing.Point(30, 0)
        Me.KryptonBorderEdge77.Name = "KryptonBorderEdge77"
        Me.KryptonBorderEdge77.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge77.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge77.Text = "KryptonBorderEdge77"
        '
        'KryptonCheckButton30
        '
        Me.KryptonCheckButton30.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton30.Location = New System.Drawing.Point(0, 0)
        Me.KryptonCheckButton30.Name = "KryptonCheckButton30"
        Me.KryptonCheckButton30.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton30.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton30.StateCommon.Border.Rounding = 1
        Me.KryptonCheckButton30.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton30.TabIndex = 2
        Me.KryptonCheckButton30.Values.Text = "Prg"
        '
        'Panel6
        '
        Me.Panel6.AutoSize = True
        Me.Panel6.Controls.Add(Me.KryptonCheckButton5)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge23)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton6)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge24)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton7)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge25)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton8)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge26)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton9)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge27)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton14)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge28)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton15)
        Me.Panel6.Controls.Add(Me.KryptonBorderEdge29)
        Me.Panel6.Controls.Add(Me.KryptonCheckButton16)
        Me.Panel6.Location = New System.Drawing.Point(1, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(250, 30)
        Me.Panel6.TabIndex = 11
        '
        'KryptonCheckButton5
        '
        Me.KryptonCheckButton5.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton5.Location = New System.Drawing.Point(217, 0)
        Me.KryptonCheckButton5.Name = "KryptonCheckButton5"
        Me.KryptonCheckButton5.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton5.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton5.StateCommon.Border.Rounding = 1
        Me.KryptonCheckButton5.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton5.TabIndex = 5
        Me.KryptonCheckButton5.Values.Text = "5"
        '
        'KryptonBorderEdge23
        '
        Me.KryptonBorderEdge23.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge23.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge23.Location = New System.Drawing.Point(216, 0)
        Me.KryptonBorderEdge23.Name = "KryptonBorderEdge23"
        Me.KryptonBorderEdge23.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge23.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge23.Text = "KryptonBorderEdge23"
        '
        'KryptonCheckButton6
        '
        Me.KryptonCheckButton6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton6.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton6.Location = New System.Drawing.Point(186, 0)
        Me.KryptonCheckButton6.Name = "KryptonCheckButton6"
        Me.KryptonCheckButton6.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton6.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton6.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton6.TabIndex = 4
        Me.KryptonCheckButton6.Values.Text = "4"
        '
        'KryptonBorderEdge24
        '
        Me.KryptonBorderEdge24.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge24.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge24.Location = New System.Drawing.Point(185, 0)
        Me.KryptonBorderEdge24.Name = "KryptonBorderEdge24"
        Me.KryptonBorderEdge24.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge24.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge24.Text = "KryptonBorderEdge24"
        '
        'KryptonCheckButton7
        '
        Me.KryptonCheckButton7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton7.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton7.Location = New System.Drawing.Point(155, 0)
        Me.KryptonCheckButton7.Name = "KryptonCheckButton7"
        Me.KryptonCheckButton7.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton7.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton7.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton7.TabIndex = 3
        Me.KryptonCheckButton7.Values.Text = "3"
        '
        'KryptonBorderEdge25
        '
        Me.KryptonBorderEdge25.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge25.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge25.Location = New System.Drawing.Point(154, 0)
        Me.KryptonBorderEdge25.Name = "KryptonBorderEdge25"
        Me.KryptonBorderEdge25.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge25.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge25.Text = "KryptonBorderEdge25"
        '
        'KryptonCheckButton8
        '
        Me.KryptonCheckButton8.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton8.Location = New System.Drawing.Point(124, 0)
        Me.KryptonCheckButton8.Name = "KryptonCheckButton8"
        Me.KryptonCheckButton8.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton8.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton8.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton8.TabIndex = 2
        Me.KryptonCheckButton8.Values.Text = "2"
        '
        'KryptonBorderEdge26
        '
        Me.KryptonBorderEdge26.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge26.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge26.Location = New System.Drawing.Point(123, 0)
        Me.KryptonBorderEdge26.Name = "KryptonBorderEdge26"
        Me.KryptonBorderEdge26.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge26.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge26.Text = "KryptonBorderEdge26"
        '
        'KryptonCheckButton9
        '
        Me.KryptonCheckButton9.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton9.Location = New System.Drawing.Point(93, 0)
        Me.KryptonCheckButton9.Name = "KryptonCheckButton9"
        Me.KryptonCheckButton9.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton9.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton9.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton9.TabIndex = 5
        Me.KryptonCheckButton9.Values.Text = "1"
        '
        'KryptonBorderEdge27
        '
        Me.KryptonBorderEdge27.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge27.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge27.Location = New System.Drawing.Point(92, 0)
        Me.KryptonBorderEdge27.Name = "KryptonBorderEdge27"
        Me.KryptonBorderEdge27.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge27.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge27.Text = "KryptonBorderEdge27"
        '
        'KryptonCheckButton14
        '
        Me.KryptonCheckButton14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton14.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton14.Location = New System.Drawing.Point(62, 0)
        Me.KryptonCheckButton14.Name = "KryptonCheckButton14"
        Me.KryptonCheckButton14.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton14.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton14.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton14.TabIndex = 4
        Me.KryptonCheckButton14.Values.Text = "O"
        '
        'KryptonBorderEdge28
        '
        Me.KryptonBorderEdge28.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge28.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge28.Location = New System.Drawing.Point(61, 0)
        Me.KryptonBorderEdge28.Name = "KryptonBorderEdge28"
        Me.KryptonBorderEdge28.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge28.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge28.Text = "KryptonBorderEdge28"
        '
        'KryptonCheckButton15
        '
        Me.KryptonCheckButton15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonCheckButton15.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton15.Location = New System.Drawing.Point(31, 0)
        Me.KryptonCheckButton15.Name = "KryptonCheckButton15"
        Me.KryptonCheckButton15.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton15.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton15.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton15.TabIndex = 3
        Me.KryptonCheckButton15.Values.Text = "P"
        '
        'KryptonBorderEdge29
        '
        Me.KryptonBorderEdge29.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonBorderEdge29.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonBorderEdge29.Location = New System.Drawing.Point(30, 0)
        Me.KryptonBorderEdge29.Name = "KryptonBorderEdge29"
        Me.KryptonBorderEdge29.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge29.Size = New System.Drawing.Size(1, 30)
        Me.KryptonBorderEdge29.Text = "KryptonBorderEdge29"
        '
        'KryptonCheckButton16
        '
        Me.KryptonCheckButton16.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonCheckButton16.Location = New System.Drawing.Point(0, 0)
        Me.KryptonCheckButton16.Name = "KryptonCheckButton16"
        Me.KryptonCheckButton16.Size = New System.Drawing.Size(30, 30)
        Me.KryptonCheckButton16.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonCheckButton16.StateCommon.Border.Rounding = 1
        Me.KryptonCheckButton16.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonCheckButton16.TabIndex = 2
        Me.KryptonCheckButton16.Values.Text = "Prg"
        '
        'KryptonRadioButton6
        '
        Me.KryptonRadioButton6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonRadioButton6.Location = New System.Drawing.Point(51, 35)
        Me.KryptonRadioButton6.Name = "KryptonRadioButton6"
        Me.KryptonRadioButton6.Size = New System.Drawing.Size(146, 20)
        Me.KryptonRadioButton6.TabIndex = 13
        Me.KryptonRadioButton6.Values.Text = "Handbetrieb"
        '
        'LbLed5
        '
        Me.LbLed5.BackColor = System.Drawing.Color.Transparent
        Me.LbLed5.BlinkInterval = 500
        Me.LbLed5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed5.Label = "BELREBEX"
        Me.LbLed5.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed5.LedColor = System.Drawing.Color.Red
        Me.LbLed5.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed5.Location = New System.Drawing.Point(34, 163)
        Me.LbLed5.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed5.Name = "LbLed5"
        Me.LbLed5.Renderer = Nothing
        Me.LbLed5.Size = New System.Drawing.Size(24, 35)
        Me.LbLed5.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed5.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed5.TabIndex = 24
        '
        'LbLed6
        '
        Me.LbLed6.BackColor = System.Drawing.Color.Transparent
        Me.LbLed6.BlinkInterval = 500
        Me.LbLed6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed6.Label = "BELREBEX"
        Me.LbLed6.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed6.LedColor = System.Drawing.Color.Red
        Me.LbLed6.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed6.Location = New System.Drawing.Point(231, 204)
        Me.LbLed6.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed6.Name = "LbLed6"
        Me.LbLed6.Renderer = Nothing
        Me.LbLed6.Size = New System.Drawing.Size(24, 35)
        Me.LbLed6.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed6.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed6.TabIndex = 34
        '
        'LbLed7
        '
        Me.LbLed7.BackColor = System.Drawing.Color.Transparent
        Me.LbLed7.BlinkInterval = 500
        Me.LbLed7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed7.Label = "BELREBEX"
        Me.LbLed7.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed7.LedColor = System.Drawing.Color.Red
        Me.LbLed7.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed7.Location = New System.Drawing.Point(141, 204)
        Me.LbLed7.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed7.Name = "LbLed7"
        Me.LbLed7.Renderer = Nothing
        Me.LbLed7.Size = New System.Drawing.Size(24, 35)
        Me.LbLed7.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed7.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed7.TabIndex = 37
        '
        'LbLed4
        '
        Me.LbLed4.BackColor = System.Drawing.Color.Transparent
        Me.LbLed4.BlinkInterval = 500
        Me.LbLed4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed4.Label = "BELREBEX"
        Me.LbLed4.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed4.LedColor = System.Drawing.Color.Red
        Me.LbLed4.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed4.Location = New System.Drawing.Point(154, 163)
        Me.LbLed4.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed4.Name = "LbLed4"
        Me.LbLed4.Renderer = Nothing
        Me.LbLed4.Size = New System.Drawing.Size(24, 35)
        Me.LbLed4.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed4.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed4.TabIndex = 36
        '
        'LbLed3
        '
        Me.LbLed3.BackColor = System.Drawing.Color.Transparent
        Me.LbLed3.BlinkInterval = 500
        Me.LbLed3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed3.Label = "BELREBEX"
        Me.LbLed3.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed3.LedColor = System.Drawing.Color.Red
        Me.LbLed3.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed3.Location = New System.Drawing.Point(171, 204)
        Me.LbLed3.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed3.Name = "LbLed3"
        Me.LbLed3.Renderer = Nothing
        Me.LbLed3.Size = New System.Drawing.Size(24, 35)
        Me.LbLed3.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed3.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed3.TabIndex = 35
        '
        'LbLed2
        '
        Me.LbLed2.BackColor = System.Drawing.Color.Transparent
        Me.LbLed2.BlinkInterval = 500
        Me.LbLed2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed2.Label = "BELREBEX"
        Me.LbLed2.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed2.LedColor = System.Drawing.Color.Red
        Me.LbLed2.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed2.Location = New System.Drawing.Point(184, 163)
        Me.LbLed2.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed2.Name = "LbLed2"
        Me.LbLed2.Renderer = Nothing
        Me.LbLed2.Size = New System.Drawing.Size(24, 35)
        Me.LbLed2.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed2.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed2.TabIndex = 33
        '
        'LbLed1
        '
        Me.LbLed1.BackColor = System.Drawing.Color.Transparent
        Me.LbLed1.BlinkInterval = 500
        Me.LbLed1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed1.Label = "BELREBEX"
        Me.LbLed1.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed1.LedColor = System.Drawing.Color.Red
        Me.LbLed1.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed1.Location = New System.Drawing.Point(201, 204)
        Me.LbLed1.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed1.Name = "LbLed1"
        Me.LbLed1.Renderer = Nothing
        Me.LbLed1.Size = New System.Drawing.Size(24, 35)
        Me.LbLed1.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed1.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed1.TabIndex = 32
        '
        'LbLed17
        '
        Me.LbLed17.BackColor = System.Drawing.Color.Transparent
        Me.LbLed17.BlinkInterval = 500
        Me.LbLed17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed17.Label = "BELREBEX"
        Me.LbLed17.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed17.LedColor = System.Drawing.Color.Red
        Me.LbLed17.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed17.Location = New System.Drawing.Point(214, 163)
        Me.LbLed17.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed17.Name = "LbLed17"
        Me.LbLed17.Renderer = Nothing
        Me.LbLed17.Size = New System.Drawing.Size(24, 35)
        Me.LbLed17.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed17.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed17.TabIndex = 31
        '
        'LbLed18
        '
        Me.LbLed18.BackColor = System.Drawing.Color.Transparent
        Me.LbLed18.BlinkInterval = 500
        Me.LbLed18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed18.Label = "BELREBEX"
        Me.LbLed18.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed18.LedColor = System.Drawing.Color.Red
        Me.LbLed18.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed18.Location = New System.Drawing.Point(124, 163)
        Me.LbLed18.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed18.Name = "LbLed18"
        Me.LbLed18.Renderer = Nothing
        Me.LbLed18.Size = New System.Drawing.Size(24, 35)
        Me.LbLed18.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed18.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed18.TabIndex = 30
        '
        'LbLed8
        '
        Me.LbLed8.BackColor = System.Drawing.Color.Transparent
        Me.LbLed8.BlinkInterval = 500
        Me.LbLed8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed8.Label = "BELREBEX"
        Me.LbLed8.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed8.LedColor = System.Drawing.Color.Red
        Me.LbLed8.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed8.Location = New System.Drawing.Point(109, 204)
        Me.LbLed8.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed8.Name = "LbLed8"
        Me.LbLed8.Renderer = Nothing
        Me.LbLed8.Size = New System.Drawing.Size(24, 35)
        Me.LbLed8.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed8.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed8.TabIndex = 26
        '
        'LbLed10
        '
        Me.LbLed10.BackColor = System.Drawing.Color.Transparent
        Me.LbLed10.BlinkInterval = 500
        Me.LbLed10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed10.Label = "BELREBEX"
        Me.LbLed10.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed10.LedColor = System.Drawing.Color.Red
        Me.LbLed10.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed10.Location = New System.Drawing.Point(94, 163)
        Me.LbLed10.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed10.Name = "LbLed10"
        Me.LbLed10.Renderer = Nothing
        Me.LbLed10.Size = New System.Drawing.Size(24, 35)
        Me.LbLed10.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed10.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed10.TabIndex = 29
        '
        'LbLed11
        '
        Me.LbLed11.BackColor = System.Drawing.Color.Transparent
        Me.LbLed11.BlinkInterval = 500
        Me.LbLed11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed11.Label = "BELREBEX"
        Me.LbLed11.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed11.LedColor = System.Drawing.Color.Red
        Me.LbLed11.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed11.Location = New System.Drawing.Point(79, 204)
        Me.LbLed11.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed11.Name = "LbLed11"
        Me.LbLed11.Renderer = Nothing
        Me.LbLed11.Size = New System.Drawing.Size(24, 35)
        Me.LbLed11.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed11.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed11.TabIndex = 28
        '
        'LbLed12
        '
        Me.LbLed12.BackColor = System.Drawing.Color.Transparent
        Me.LbLed12.BlinkInterval = 500
        Me.LbLed12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed12.Label = "BELREBEX"
        Me.LbLed12.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed12.LedColor = System.Drawing.Color.Red
        Me.LbLed12.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed12.Location = New System.Drawing.Point(64, 163)
        Me.LbLed12.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed12.Name = "LbLed12"
        Me.LbLed12.Renderer = Nothing
        Me.LbLed12.Size = New System.Drawing.Size(24, 35)
        Me.LbLed12.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed12.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed12.TabIndex = 27
        '
        'LbLed13
        '
        Me.LbLed13.BackColor = System.Drawing.Color.Transparent
        Me.LbLed13.BlinkInterval = 500
        Me.LbLed13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed13.Label = "BELREBEX"
        Me.LbLed13.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed13.LedColor = System.Drawing.Color.Red
        Me.LbLed13.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed13.Location = New System.Drawing.Point(49, 204)
        Me.LbLed13.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed13.Name = "LbLed13"
        Me.LbLed13.Renderer = Nothing
        Me.LbLed13.Size = New System.Drawing.Size(24, 35)
        Me.LbLed13.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed13.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed13.TabIndex = 26
        '
        'LbLed9
        '
        Me.LbLed9.BackColor = System.Drawing.Color.Transparent
        Me.LbLed9.BlinkInterval = 500
        Me.LbLed9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed9.Label = "BELREBEX"
        Me.LbLed9.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed9.LedColor = System.Drawing.Color.Red
        Me.LbLed9.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed9.Location = New System.Drawing.Point(19, 204)
        Me.LbLed9.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed9.Name = "LbLed9"
        Me.LbLed9.Renderer = Nothing
        Me.LbLed9.Size = New System.Drawing.Size(24, 35)
        Me.LbLed9.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed9.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed9.TabIndex = 23
        '
        'LbLed19
        '
        Me.LbLed19.BackColor = System.Drawing.Color.Transparent
        Me.LbLed19.BlinkInterval = 500
        Me.LbLed19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLed19.Label = "BELREBEX"
        Me.LbLed19.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LbLed19.LedColor = System.Drawing.Color.Red
        Me.LbLed19.LedSize = New System.Drawing.SizeF(10.0!, 10.0!)
        Me.LbLed19.Location = New System.Drawing.Point(4, 163)
        Me.LbLed19.MinimumSize = New System.Drawing.Size(1, 1)
        Me.LbLed19.Name = "LbLed19"
        Me.LbLed19.Renderer = Nothing
        Me.LbLed19.Size = New System.Drawing.Size(24, 35)
        Me.LbLed19.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LbLed19.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.LbLed19.TabIndex = 22
        '
        'KryptonRadioButton20
        '
        Me.KryptonRadioButton20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonRadioButton20.Location = New System.Drawing.Point(3, 23)
        Me.KryptonRadioButton20.Name = "KryptonRadioButton20"
        Me.KryptonRadioButton20.Size = New System.Drawing.Size(127, 19)
        Me.KryptonRadioButton20.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonRadioButton20.TabIndex = 2
        Me.KryptonRadioButton20.Target = Me.KryptonRadioButton20
        Me.KryptonRadioButton20.Values.Text = "Untere Standarddämpfung:"
        '
        'KryptonRadioButton21
        '
        Me.KryptonRadioButton21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonRadioButton21.Location = New System.Drawing.Point(3, 287)
        Me.KryptonRadioButton21.Name = "KryptonRadioButton21"
        Me.KryptonRadioButton21.Size = New System.Drawing.Size(51, 19)
        Me.KryptonRadioButton21.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonRadioButton21.TabIndex = 17
        Me.KryptonRadioButton21.Values.Text = "Betrieb:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DataSource = Me.DataSetStPrValAtInIBBindingSource
        Me.ComboBox2.DisplayMember = "CaptionLong"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.DropDownWidth = 129
        Me.ComboBox2.Location = New System.Drawing.Point(4, 133)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(437, 24)
        Me.ComboBox2.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox2.StateCommon.ComboBox.Border.Rounding = 1
        Me.ComboBox2.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.TabIndex = 23
        Me.ComboBox2.ValueMember = "AtINr"
        '
        'DataSetStPrValAtInIBBindingSource
        '
        Me.DataSetStPrValAtInIBBindingSource.DataMember = "DataTableStPrValAtInIB"
        Me.DataSetStPrValAtInIBBindingSource.DataSource = Me.SignalDataSet1
        '
        'SignalDataSet1
        '
        Me.SignalDataSet1.DataSetName = "SignalDataSet"
        Me.SignalDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(261, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(180, 124)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(268, 245)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(173, 35)
        Me.KryptonButton1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton1.StateCommon.Border.Rounding = 1
        Me.KryptonButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton1.TabIndex = 16
        Me.KryptonButton1.Values.Text = "Vaku + Hydro"
        Me.KryptonButton1.Visible = False
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(268, 204)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(173, 35)
        Me.KryptonButton2.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton2.StateCommon.Border.Rounding = 1
        Me.KryptonButton2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton2.TabIndex = 5
        Me.KryptonButton2.Values.Text = "Ziehen"
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(268, 163)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(173, 35)
        Me.KryptonButton5.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton5.StateCommon.Border.Rounding = 1
        Me.KryptonButton5.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton5.TabIndex = 18
        Me.KryptonButton5.Values.Text = "Stabilisierung"
        '
        'kbLblRPM
        '
        Me.kbLblRPM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.kbLblRPM.Location = New System.Drawing.Point(4, 108)
        Me.kbLblRPM.Name = "kbLblRPM"
        Me.kbLblRPM.Size = New System.Drawing.Size(81, 19)
        Me.kbLblRPM.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kbLblRPM.TabIndex = 24
        Me.kbLblRPM.Values.Text = "Ziel Drehzahl:"
        Me.kbLblRPM.Visible = False
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.Location = New System.Drawing.Point(90, 105)
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {111, 0, 0, 0})
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(66, 25)
        Me.NumericUpDown18.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.NumericUpDown18.StateCommon.Border.Rounding = 1
        Me.NumericUpDown18.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown18.TabIndex = 25
        Me.NumericUpDown18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown18.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown18.Visible = False
        '
        'kbLblKW
        '
        Me.kbLblKW.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.kbLblKW.Location = New System.Drawing.Point(21, 77)
        Me.kbLblKW.Name = "kbLblKW"
        Me.kbLblKW.Size = New System.Drawing.Size(66, 19)
        Me.kbLblKW.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kbLblKW.TabIndex = 5
        Me.kbLblKW.Values.Text = "Ziel Leistung:"
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.Location = New System.Drawing.Point(90, 74)
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {111, 0, 0, 0})
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(66, 25)
        Me.NumericUpDown19.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.NumericUpDown19.StateCommon.Border.Rounding = 1
        Me.NumericUpDown19.StateCommon.Content.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown19.TabIndex = 6
        Me.NumericUpDown19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown19.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'KryptonProgressBar1
        '
        Me.KryptonProgressBar1.BackColor = System.Drawing.Color.Transparent
        Me.KryptonProgressBar1.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.KryptonProgressBar1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.KryptonProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.KryptonProgressBar1.Location = New System.Drawing.Point(3, 312)
        Me.KryptonProgressBar1.Name = "KryptonProgressBar1"
        Me.KryptonProgressBar1.Size = New System.Drawing.Size(438, 19)
        Me.KryptonProgressBar1.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.KryptonProgressBar1.TabIndex = 15
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(85, 23)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 6
        Me.KryptonLabel1.Values.Text = "Setup"
        '
        'DataSetStPrValAtInIIIBindingSource
        '
        Me.DataSetStPrValAtInIIIBindingSource.DataMember = "DataTableStPrValAtInIII"
        Me.DataSetStPrValAtInIIIBindingSource.DataSource = Me.DataSetStPrValAtInIIIIBindingSource
        '
        'DataSetStPrValAtInIIIIBindingSource
        '
        Me.DataSetStPrValAtInIIIIBindingSource.DataMember = StringResources.LookupString(1433249284)
        Me.DataSetStPrValAtInIIIIBindingSource.DataSource = Me.DataSetStPrValAtInIVBindingSource
        Me.DataSetStPrValAtInIIIIBindingSource.Sort = "nIntervall"
        '
        'DataSetStPrValAtInIVBindingSource
        '
        Me.DataSetStPrValAtInIVBindingSource.DataMember = StringResources.LookupString(1433249323)
        Me.DataSetStPrValAtInIVBindingSource.DataSource = Me.SignalDataSet1
        Me.DataSetStPrValAtInIVBindingSource.Sort = "nIntervall"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerReportsProgress = True
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerReportsProgress = True
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'ProgramControl2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonGroup13)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Setup"
        Me.Size = New System.Drawing.Size(452, 342)
        CType(Me.KryptonGroup13.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup13.Panel.ResumeLayout(False)
        Me.KryptonGroup13.Panel.PerformLayout()
        CType(Me.KryptonGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup13.ResumeLayout(False)
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonPanel13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel13.ResumeLayout(False)
        Me.KryptonPanel13.PerformLayout()
        CType(Me.KryptonPanel14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel14.ResumeLayout(False)
        Me.KryptonPanel14.PerformLayout()
        CType(Me.Panel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.ComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetStPrValAtInIBBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetStPrValAtInIIIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetStPrValAtInIIIIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetStPrValAtInIVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
