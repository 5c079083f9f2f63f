Partial Friend NotInheritable Class DashboardPanel
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashboardPanel))
        Me._KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PicECGOn = New System.Windows.Forms.PictureBox()
        Me.FocusPoint = New System.Windows.Forms.PictureBox()
        Me.BtnSelectPrivChannel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ChartIntervalUpDown = New ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown()
        Me.BtnReset = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnPrivilegiarCanal = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.ComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.VolumeControl = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.kLblVolume = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kbe6 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe5 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe4 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe3 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe0 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kbe21 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe20 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe19 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe18 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe17 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe16 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.kbe15 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.RewindButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PauseButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FastForwardButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PlayButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.BELREBEXDataDataSet = New SYNOLIA.BELREBEXDataDataSet()
        Me.SqLCtrlsBS = New System.Windows.Forms.BindingSource(Me._components)
        Me.TermometroFilter9 = New LocoUserDataTableAdapter()
        Me.HemodinamicFilter = New TableAdapterManager3()
        Me.RedrawChartTimer = New System.Windows.Forms.Timer(Me._components)
        Me.KryptonGroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.ToolTipView = New System.Windows.Forms.ToolTip(Me._components)
        Me.FILHR = New LBSoft.IndustrialCtrls.Meters.LBDigitalMeter()
        Me.FILMONITOR = New LBSoft.IndustrialCtrls.Meters.LBDigitalMeter()
        Me.ChartTasa24 = New SegmentBar()
        Me.Chart3 = New LatchCheckButton()
        Me.Chart4 = New LatchCheckButton()
        Me.Chart9 = New LatchCheckButton()
        Me.Chart12 = New LatchCheckButton()
        Me.Chart13 = New LatchCheckButton()
        Me.Chart8 = New LatchCheckButton()
        Me.Chart2 = New LatchCheckButton()
        Me.Chart1 = New LatchCheckButton()
        Me.Chart7 = New LatchCheckButton()
        Me.ChartSpO2 = New LatchCheckButton()
        Me.ChartTSel = New LatchCheckButton()
        Me.ChartNeonatal = New LatchCheckButton()
        Me.ChartTpu = New LatchCheckButton()
        Me.ChartEto = New LatchCheckButton()
        Me.ChartParHemo = New LatchCheckButton()
        Me.ChartGases = New LatchCheckButton()
        CType(Me._KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._KryptonPanel2.SuspendLayout()
        CType(Me.PicECGOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FocusPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox2.SuspendLayout()
        CType(Me.BELREBEXDataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SqLCtrlsBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox3.Panel.SuspendLayout()
        Me.KryptonGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_KryptonPanel2
        '
        Me._KryptonPanel2.Controls.Add(Me.PicECGOn)
        Me._KryptonPanel2.Controls.Add(Me.FocusPoint)
        Me._KryptonPanel2.Controls.Add(Me.BtnSelectPrivChannel)
        Me._KryptonPanel2.Controls.Add(Me.ChartIntervalUpDown)
        Me._KryptonPanel2.Controls.Add(Me.BtnReset)
        Me._KryptonPanel2.Controls.Add(Me.BtnPrivilegiarCanal)
        Me._KryptonPanel2.Controls.Add(Me.FILHR)
        Me._KryptonPanel2.Controls.Add(Me.ComboBox1)
        Me._KryptonPanel2.Controls.Add(Me.VolumeControl)
        Me._KryptonPanel2.Controls.Add(Me.kLblVolume)
        Me._KryptonPanel2.Controls.Add(Me.FILMONITOR)
        Me._KryptonPanel2.Controls.Add(Me.ChartTasa24)
        Me._KryptonPanel2.Controls.Add(Me.KryptonGroupBox1)
        Me._KryptonPanel2.Controls.Add(Me.KryptonGroupBox2)
        Me._KryptonPanel2.Controls.Add(Me.RewindButton)
        Me._KryptonPanel2.Controls.Add(Me.PauseButton)
        Me._KryptonPanel2.Controls.Add(Me.FastForwardButton)
        Me._KryptonPanel2.Controls.Add(Me.PlayButton)
        Me._KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me._KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me._KryptonPanel2.Name = "_KryptonPanel2"
        Me._KryptonPanel2.Size = New System.Drawing.Size(201, 329)
        Me._KryptonPanel2.TabIndex = 0
        '
        'PicECGOn
        '
        Me.PicECGOn.BackColor = System.Drawing.Color.Transparent
        Me.PicECGOn.InitialImage = Nothing
        Me.PicECGOn.Location = New System.Drawing.Point(3, 88)
        Me.PicECGOn.Name = "PicECGOn"
        Me.PicECGOn.Size = New System.Drawing.Size(195, 207)
        Me.PicECGOn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicECGOn.TabIndex = 21
        Me.PicECGOn.TabStop = False
        Me.PicECGOn.Visible = False
        '
        'FocusPoint
        '
        Me.FocusPoint.BackColor = System.Drawing.Color.Transparent
        Me.FocusPoint.Image = ImageResources2.GetBitmap43()
        Me.FocusPoint.InitialImage = Nothing
        Me.FocusPoint.Location = New System.Drawing.Point(3, 3)
        Me.FocusPoint.Name = "FocusPoint"
        Me.FocusPoint.Size = New System.Drawing.Size(195, 25)
        Me.FocusPoint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FocusPoint.TabIndex = 23
        Me.FocusPoint.TabStop = False
        '
        'BtnSelectPrivChannel
        '
        Me.BtnSelectPrivChannel.Location = New System.Drawing.Point(174, 30)
        Me.BtnSelectPrivChannel.Name = "BtnSelectPrivChannel"
        Me.BtnSelectPrivChannel.Size = New System.Drawing.Size(24, 24)
        Me.BtnSelectPrivChannel.StateCommon.Back.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.None
        Me.BtnSelectPrivChannel.StateCommon.Back.Image = CType(resources.GetObject("BtnSelectPrivChannel.StateCommon.Back.Image"), System.Drawing.Image)
        Me.BtnSelectPrivChannel.StateCommon.Back.ImageAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Control
        Me.BtnSelectPrivChannel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.BtnSelectPrivChannel.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BtnSelectPrivChannel.StateCommon.Border.Rounding = 1
        Me.BtnSelectPrivChannel.TabIndex = 22
        Me.ToolTipView.SetToolTip(Me.BtnSelectPrivChannel, "Ajustar ordem dos canais")
        Me.BtnSelectPrivChannel.Values.Text = String.Empty
        '
        'ChartIntervalUpDown
        '
        Me.ChartIntervalUpDown.Location = New System.Drawing.Point(140, 57)
        Me.ChartIntervalUpDown.Name = "ChartIntervalUpDown"
        Me.ChartIntervalUpDown.Size = New System.Drawing.Size(58, 21)
        Me.ChartIntervalUpDown.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartIntervalUpDown.StateCommon.Border.Rounding = 1
        Me.ChartIntervalUpDown.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartIntervalUpDown.TabIndex = 18
        Me.ChartIntervalUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipView.SetToolTip(Me.ChartIntervalUpDown, "Você pode alterar este parametro e definir o estado dos canais Screen/FIM/SpF em " & _
                "Ajustes/Funções MMI/")
        '
        'BtnReset
        '
        Me.BtnReset.Location = New System.Drawing.Point(54, 301)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(93, 25)
        Me.BtnReset.StateCommon.Back.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.None
        Me.BtnReset.StateCommon.Back.Image = ImageResources2.GetBitmap31()
        Me.BtnReset.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.BtnReset.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BtnReset.StateCommon.Border.Rounding = 1
        Me.BtnReset.TabIndex = 12
        Me.ToolTipView.SetToolTip(Me.BtnReset, "Reinicia o gráfico")
        Me.BtnReset.Values.Text = String.Empty
        '
        'BtnPrivilegiarCanal
        '
        Me.BtnPrivilegiarCanal.Location = New System.Drawing.Point(3, 57)
        Me.BtnPrivilegiarCanal.Name = "BtnPrivilegiarCanal"
        Me.BtnPrivilegiarCanal.Size = New System.Drawing.Size(45, 25)
        Me.BtnPrivilegiarCanal.StateCheckedNormal.Back.Color1 = System.Drawing.Color.Gold
        Me.BtnPrivilegiarCanal.StateCheckedNormal.Back.Color2 = System.Drawing.Color.Goldenrod
        Me.BtnPrivilegiarCanal.StateCheckedNormal.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BtnPrivilegiarCanal.StateCheckedNormal.Content.ShortText.Color1 = System.Drawing.Color.Black
        Me.BtnPrivilegiarCanal.StateCheckedTracking.Back.Color1 = System.Drawing.Color.Yellow
        Me.BtnPrivilegiarCanal.StateCheckedTracking.Back.Color2 = System.Drawing.Color.Orange
        Me.BtnPrivilegiarCanal.StateCheckedTracking.Content.LongText.Color1 = System.Drawing.Color.Black
        Me.BtnPrivilegiarCanal.StateCheckedTracking.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrivilegiarCanal.StateCheckedTracking.Content.ShortText.Color1 = System.Drawing.Color.Black
        Me.BtnPrivilegiarCanal.StateCheckedTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrivilegiarCanal.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.BtnPrivilegiarCanal.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BtnPrivilegiarCanal.StateCommon.Border.Rounding = 1
        Me.BtnPrivilegiarCanal.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrivilegiarCanal.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrivilegiarCanal.StatePressed.Back.Color1 = System.Drawing.Color.Yellow
        Me.BtnPrivilegiarCanal.StatePressed.Back.Color2 = System.Drawing.Color.Goldenrod
        Me.BtnPrivilegiarCanal.StateTracking.Back.Color2 = System.Drawing.Color.PaleGoldenrod
        Me.BtnPrivilegiarCanal.StateTracking.Border.Color2 = System.Drawing.Color.Goldenrod
        Me.BtnPrivilegiarCanal.StateTracking.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BtnPrivilegiarCanal.TabIndex = 7
        Me.BtnPrivilegiarCanal.Tag = "Configurar ordem de canais"
        Me.ToolTipView.SetToolTip(Me.BtnPrivilegiarCanal, "Configurar ordem de canais")
        Me.BtnPrivilegiarCanal.Values.Text = "Configurar ordem de canais"
        '
        'ComboBox1
        '
        Me.ComboBox1.AlwaysActive = False
        Me.ComboBox1.DisplayMember = "Text"
        Me.ComboBox1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.InputControlStandalone
        Me.ComboBox1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 166
        Me.ComboBox1.Location = New System.Drawing.Point(3, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(165, 24)
        Me.ComboBox1.StateCommon.ComboBox.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox1.StateCommon.ComboBox.Border.Rounding = 1
        Me.ComboBox1.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.TabIndex = 0
        Me.ToolTipView.SetToolTip(Me.ComboBox1, "Você pode privilegiar qualquer canal neste campo para definir uma taxa de amostr" & _
                "agem ECG maior para esse canal")
        Me.ComboBox1.ValueMember = "Text"
        '
        'VolumeControl
        '
        Me.VolumeControl.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderCustom1
        Me.VolumeControl.DrawBackground = True
        Me.VolumeControl.LargeChange = 1
        Me.VolumeControl.Location = New System.Drawing.Point(58, 114)
        Me.VolumeControl.Maximum = 31
        Me.VolumeControl.Name = "VolumeControl"
        Me.VolumeControl.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VolumeControl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VolumeControl.Size = New System.Drawing.Size(34, 155)
        Me.VolumeControl.TabIndex = 20
        Me.VolumeControl.TabStop = False
        Me.VolumeControl.TrackBarSize = ComponentFactory.Krypton.Toolkit.PaletteTrackBarSize.Large
        Me.VolumeControl.VolumeControl = True
        '
        'kLblVolume
        '
        Me.kLblVolume.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.kLblVolume.Location = New System.Drawing.Point(102, 92)
        Me.kLblVolume.Name = "kLblVolume"
        Me.kLblVolume.Size = New System.Drawing.Size(20, 21)
        Me.kLblVolume.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kLblVolume.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.kLblVolume.TabIndex = 19
        Me.ToolTipView.SetToolTip(Me.kLblVolume, "Volume")
        Me.kLblVolume.Values.Text = "Vol"
        Me.kLblVolume.Visible = False
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.AutoSize = True
        Me.KryptonGroupBox1.Controls.Add(Me.Chart3)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe6)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart4)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe5)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart9)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe4)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart12)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe3)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart13)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe2)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart8)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe1)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart2)
        Me.KryptonGroupBox1.Controls.Add(Me.kbe0)
        Me.KryptonGroupBox1.Controls.Add(Me.Chart1)
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(153, 88)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(45, 207)
        Me.KryptonGroupBox1.TabIndex = 9
        '
        'kbe6
        '
        Me.kbe6.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe6.Location = New System.Drawing.Point(0, 181)
        Me.kbe6.Name = "kbe6"
        Me.kbe6.Size = New System.Drawing.Size(45, 1)
        Me.kbe6.Text = "kbe6"
        '
        'kbe5
        '
        Me.kbe5.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe5.Location = New System.Drawing.Point(0, 155)
        Me.kbe5.Name = "kbe5"
        Me.kbe5.Size = New System.Drawing.Size(45, 1)
        Me.kbe5.Text = "kbe5"
        '
        'kbe4
        '
        Me.kbe4.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe4.Location = New System.Drawing.Point(0, 129)
        Me.kbe4.Name = "kbe4"
        Me.kbe4.Size = New System.Drawing.Size(45, 1)
        Me.kbe4.Text = "kbe4"
        '
        'kbe3
        '
        Me.kbe3.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe3.Location = New System.Drawing.Point(0, 103)
        Me.kbe3.Name = "kbe3"
        Me.kbe3.Size = New System.Drawing.Size(45, 1)
        Me.kbe3.Text = "kbe3"
        '
        'kbe2
        '
        Me.kbe2.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe2.Location = New System.Drawing.Point(0, 77)
        Me.kbe2.Name = "kbe2"
        Me.kbe2.Size = New System.Drawing.Size(45, 1)
        Me.kbe2.Text = "kbe2"
        '
        'kbe1
        '
        Me.kbe1.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe1.Location = New System.Drawing.Point(0, 51)
        Me.kbe1.Name = "kbe1"
        Me.kbe1.Size = New System.Drawing.Size(45, 1)
        Me.kbe1.Text = "kbe1"
        '
        'kbe0
        '
        Me.kbe0.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe0.Location = New System.Drawing.Point(0, 25)
        Me.kbe0.Name = "kbe0"
        Me.kbe0.Size = New System.Drawing.Size(45, 1)
        Me.kbe0.Text = "kbe0"
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.AutoSize = True
        Me.KryptonGroupBox2.Controls.Add(Me.ChartEto)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe21)
        Me.KryptonGroupBox2.Controls.Add(Me.ChartGases)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe20)
        Me.KryptonGroupBox2.Controls.Add(Me.ChartParHemo)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe19)
        Me.KryptonGroupBox2.Controls.Add(Me.Chart7)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe18)
        Me.KryptonGroupBox2.Controls.Add(Me.ChartTpu)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe17)
        Me.KryptonGroupBox2.Controls.Add(Me.ChartSpO2)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe16)
        Me.KryptonGroupBox2.Controls.Add(Me.ChartTSel)
        Me.KryptonGroupBox2.Controls.Add(Me.kbe15)
        Me.KryptonGroupBox2.Controls.Add(Me.ChartNeonatal)
        Me.KryptonGroupBox2.Location = New System.Drawing.Point(3, 88)
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(45, 207)
        Me.KryptonGroupBox2.TabIndex = 8
        '
        'kbe21
        '
        Me.kbe21.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe21.Location = New System.Drawing.Point(0, 181)
        Me.kbe21.Name = "kbe21"
        Me.kbe21.Size = New System.Drawing.Size(45, 1)
        Me.kbe21.Text = "kbe21"
        '
        'kbe20
        '
        Me.kbe20.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe20.Location = New System.Drawing.Point(0, 155)
        Me.kbe20.Name = "kbe20"
        Me.kbe20.Size = New System.Drawing.Size(45, 1)
        Me.kbe20.Text = "kbe20"
        '
        'kbe19
        '
        Me.kbe19.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe19.Location = New System.Drawing.Point(0, 129)
        Me.kbe19.Name = "kbe19"
        Me.kbe19.Size = New System.Drawing.Size(45, 1)
        Me.kbe19.Text = "kbe19"
        '
        'kbe18
        '
        Me.kbe18.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe18.Location = New System.Drawing.Point(0, 103)
        Me.kbe18.Name = "kbe18"
        Me.kbe18.Size = New System.Drawing.Size(45, 1)
        Me.kbe18.Text = "kbe18"
        '
        'kbe17
        '
        Me.kbe17.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe17.Location = New System.Drawing.Point(0, 77)
        Me.kbe17.Name = "kbe17"
        Me.kbe17.Size = New System.Drawing.Size(45, 1)
        Me.kbe17.Text = "kbe17"
        '
        'kbe16
        '
        Me.kbe16.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe16.Location = New System.Drawing.Point(0, 51)
        Me.kbe16.Name = "kbe16"
        Me.kbe16.Size = New System.Drawing.Size(45, 1)
        Me.kbe16.Text = "kbe16"
        '
        'kbe15
        '
        Me.kbe15.Dock = System.Windows.Forms.DockStyle.Top
        Me.kbe15.Location = New System.Drawing.Point(0, 25)
        Me.kbe15.Name = "kbe15"
        Me.kbe15.Size = New System.Drawing.Size(45, 1)
        Me.kbe15.Text = "kbe15"
        '
        'RewindButton
        '
        Me.RewindButton.Location = New System.Drawing.Point(54, 270)
        Me.RewindButton.Name = "RewindButton"
        Me.RewindButton.Size = New System.Drawing.Size(45, 25)
        Me.RewindButton.StateCommon.Back.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.None
        Me.RewindButton.StateCommon.Back.Image = ImageResources2.GetBitmap33()
        Me.RewindButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.RewindButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.RewindButton.StateCommon.Border.Rounding = 1
        Me.RewindButton.TabIndex = 15
        Me.ToolTipView.SetToolTip(Me.RewindButton, "Aplicar valor de intervalo no gráfico")
        Me.RewindButton.Values.Text = String.Empty
        '
        'PauseButton
        '
        Me.PauseButton.Location = New System.Drawing.Point(102, 270)
        Me.PauseButton.Name = "PauseButton"
        Me.PauseButton.Size = New System.Drawing.Size(45, 25)
        Me.PauseButton.StateCommon.Back.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.None
        Me.PauseButton.StateCommon.Back.Image = ImageResources2.GetBitmap44()
        Me.PauseButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.PauseButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.PauseButton.StateCommon.Border.Rounding = 1
        Me.PauseButton.TabIndex = 16
        Me.ToolTipView.SetToolTip(Me.PauseButton, "Congelar gráfico")
        Me.PauseButton.Values.Text = String.Empty
        '
        'FastForwardButton
        '
        Me.FastForwardButton.Location = New System.Drawing.Point(153, 301)
        Me.FastForwardButton.Name = "FastForwardButton"
        Me.FastForwardButton.Size = New System.Drawing.Size(45, 25)
        Me.FastForwardButton.StateCommon.Back.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.None
        Me.FastForwardButton.StateCommon.Back.Image = ImageResources2.GetBitmap35()
        Me.FastForwardButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.FastForwardButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.FastForwardButton.StateCommon.Border.Rounding = 1
        Me.FastForwardButton.TabIndex = 11
        Me.ToolTipView.SetToolTip(Me.FastForwardButton, "Reversão")
        Me.FastForwardButton.Values.Text = String.Empty
        '
        'PlayButton
        '
        Me.PlayButton.Location = New System.Drawing.Point(3, 301)
        Me.PlayButton.Name = "PlayButton"
        Me.PlayButton.Size = New System.Drawing.Size(45, 25)
        Me.PlayButton.StateCommon.Back.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.None
        Me.PlayButton.StateCommon.Back.Image = ImageResources2.GetBitmap36()
        Me.PlayButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.PlayButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.PlayButton.StateCommon.Border.Rounding = 1
        Me.PlayButton.TabIndex = 10
        Me.ToolTipView.SetToolTip(Me.PlayButton, "Retomar gráfico")
        Me.PlayButton.Values.Text = String.Empty
        '
        'BELREBEXDataDataSet
        '
        Me.BELREBEXDataDataSet.DataSetName = "BELREBEXDataDataSet"
        Me.BELREBEXDataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SqLCtrlsBS
        '
        Me.SqLCtrlsBS.DataMember = "PacientesTable"
        Me.SqLCtrlsBS.DataSource = Me.BELREBEXDataDataSet
        '
        'TermometroFilter9
        '
        Me.TermometroFilter9.ClearBeforeFill = True
        '
        'HemodinamicFilter
        '
        Me.HemodinamicFilter.BackupDataSetBeforeUpdate = False
        Me.HemodinamicFilter.CondicionSinVariabilidad = Nothing
        Me.HemodinamicFilter.CondicionSistolica = Nothing
        Me.HemodinamicFilter.CondicionVariabilidad = Nothing
        Me.HemodinamicFilter.CondtcionNoValido = Nothing
        Me.HemodinamicFilter.FiltroBaja = Nothing
        Me.HemodinamicFilter.FiltroGradProd = Nothing
        Me.HemodinamicFilter.LocoUserDataTableAdapter = Me.TermometroFilter9
        Me.HemodinamicFilter.FiltroMedia = Nothing
        Me.HemodinamicFilter.FiltroSistolica = Nothing
        Me.HemodinamicFilter.FiltroDiastolica = Nothing
        Me.HemodinamicFilter.FiltroVariabilidad = Nothing
        Me.HemodinamicFilter.CondicionDiastolica = Nothing
        Me.HemodinamicFilter.CondicionMedia = Nothing
        Me.HemodinamicFilter.FiltroNoValido = Nothing
        Me.HemodinamicFilter.UpdateOrder = TableAdapterManager3.AdapterUpdateOrder.InsertUpdateDelete
        '
        'RedrawChartTimer
        '
        Me.RedrawChartTimer.Interval = 300
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.CaptionVisible = False
        Me.KryptonGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        '
        'KryptonGroupBox3.Panel
        '
        Me.KryptonGroupBox3.Panel.Controls.Add(Me._KryptonPanel2)
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(205, 333)
        Me.KryptonGroupBox3.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroupBox3.StateCommon.Border.Rounding = 0
        Me.KryptonGroupBox3.StateCommon.Border.Width = 2
        Me.KryptonGroupBox3.TabIndex = 22
        Me.KryptonGroupBox3.Text = "KryptonGroupBox3"
        '
        'FILHR
        '
        Me.FILHR.BackColor = System.Drawing.Color.MidnightBlue
        Me.FILHR.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.FILHR.Format = "#######0.0"
        Me.FILHR.Location = New System.Drawing.Point(54, 57)
        Me.FILHR.Name = "FILHR"
        Me.FILHR.Renderer = Nothing
        Me.FILHR.Signed = False
        Me.FILHR.Size = New System.Drawing.Size(80, 29)
        Me.FILHR.TabIndex = 6
        Me.ToolTipView.SetToolTip(Me.FILHR, "Frequência cardíaca735Hz")
        Me.FILHR.Value = 0.0R
        '
        'FILMONITOR
        '
        Me.FILMONITOR.BackColor = System.Drawing.Color.MidnightBlue
        Me.FILMONITOR.ForeColor = System.Drawing.Color.Gold
        Me.FILMONITOR.Format = "#######0.0"
        Me.FILMONITOR.Location = New System.Drawing.Point(54, 92)
        Me.FILMONITOR.Name = "FILMONITOR"
        Me.FILMONITOR.Renderer = Nothing
        Me.FILMONITOR.Signed = False
        Me.FILMONITOR.Size = New System.Drawing.Size(34, 19)
        Me.FILMONITOR.TabIndex = 5
        Me.ToolTipView.SetToolTip(Me.FILMONITOR, "Velocidade do avanço do papel (Rate)645fghfghfhhhh")
        Me.FILMONITOR.Value = 0.0R
        '
        'ChartTasa24
        '
        Me.ChartTasa24.BackColor = System.Drawing.Color.Transparent
        Me.ChartTasa24.BatteryLevel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ChartTasa24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ChartTasa24.Location = New System.Drawing.Point(99, 117)
        Me.ChartTasa24.Maximum = 31
        Me.ChartTasa24.MinimumSize = New System.Drawing.Size(6, 12)
        Me.ChartTasa24.Name = "ChartTasa24"
        Me.ChartTasa24.Size = New System.Drawing.Size(32, 147)
        Me.ChartTasa24.SliderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ChartTasa24.TabIndex = 4
        '
        'Chart3
        '
        Me.Chart3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart3.Location = New System.Drawing.Point(0, 182)
        Me.Chart3.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Size = New System.Drawing.Size(45, 25)
        Me.Chart3.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart3.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart3.StateCommon.Border.Rounding = 1
        Me.Chart3.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart3.TabIndex = 7
        Me.Chart3.Tag = "Perfil 3"
        Me.Chart3.Values.Text = "Perfil 3"
        '
        'Chart4
        '
        Me.Chart4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart4.Location = New System.Drawing.Point(0, 156)
        Me.Chart4.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Size = New System.Drawing.Size(45, 25)
        Me.Chart4.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart4.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart4.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart4.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart4.TabIndex = 6
        Me.Chart4.Tag = "Perfil 4"
        Me.Chart4.Values.Text = "Perfil 4"
        '
        'Chart9
        '
        Me.Chart9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart9.Location = New System.Drawing.Point(0, 130)
        Me.Chart9.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart9.Name = "Chart9"
        Me.Chart9.Size = New System.Drawing.Size(45, 25)
        Me.Chart9.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart9.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart9.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart9.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart9.TabIndex = 5
        Me.Chart9.Tag = "Perfil 9"
        Me.Chart9.Values.Text = "Perfil 9"
        '
        'Chart12
        '
        Me.Chart12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart12.Location = New System.Drawing.Point(0, 104)
        Me.Chart12.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart12.Name = "Chart12"
        Me.Chart12.Size = New System.Drawing.Size(45, 25)
        Me.Chart12.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart12.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart12.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart12.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart12.TabIndex = 4
        Me.Chart12.Tag = "Perfil 12"
        Me.Chart12.Values.Text = "Perfil 12"
        '
        'Chart13
        '
        Me.Chart13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart13.Location = New System.Drawing.Point(0, 78)
        Me.Chart13.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart13.Name = "Chart13"
        Me.Chart13.Size = New System.Drawing.Size(45, 25)
        Me.Chart13.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart13.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart13.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart13.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart13.TabIndex = 3
        Me.Chart13.Tag = "Perfil 13"
        Me.Chart13.Values.Text = "Perfil 13"
        '
        'Chart8
        '
        Me.Chart8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart8.Location = New System.Drawing.Point(0, 52)
        Me.Chart8.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart8.Name = "Chart8"
        Me.Chart8.Size = New System.Drawing.Size(45, 25)
        Me.Chart8.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart8.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart8.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart8.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart8.TabIndex = 2
        Me.Chart8.Tag = "Perfil 8"
        Me.Chart8.Values.Text = "Perfil 8"
        '
        'Chart2
        '
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart2.Location = New System.Drawing.Point(0, 26)
        Me.Chart2.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(45, 25)
        Me.Chart2.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart2.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart2.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.TabIndex = 1
        Me.Chart2.Tag = "Perfil 2"
        Me.Chart2.Values.Text = "Perfil 2"
        '
        'Chart1
        '
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(45, 25)
        Me.Chart1.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart1.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart1.StateCommon.Border.Rounding = 1
        Me.Chart1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.TabIndex = 0
        Me.Chart1.Tag = "Perfil 1"
        Me.Chart1.Values.Text = "Perfil 1"
        '
        'ChartEto
        '
        Me.ChartEto.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartEto.Location = New System.Drawing.Point(0, 182)
        Me.ChartEto.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartEto.Name = "ChartEto"
        Me.ChartEto.Size = New System.Drawing.Size(45, 25)
        Me.ChartEto.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartEto.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartEto.StateCommon.Border.Rounding = 1
        Me.ChartEto.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartEto.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartEto.TabIndex = 7
        Me.ChartEto.Tag = "Eto-Des"
        Me.ChartEto.Values.Text = "Eto-Des"
        '
        'ChartGases
        '
        Me.ChartGases.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartGases.Location = New System.Drawing.Point(0, 156)
        Me.ChartGases.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartGases.Name = "ChartGases"
        Me.ChartGases.Size = New System.Drawing.Size(45, 25)
        Me.ChartGases.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartGases.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartGases.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartGases.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartGases.TabIndex = 6
        Me.ChartGases.Tag = "Gases"
        Me.ChartGases.Values.Text = "Gases"
        '
        'ChartParHemo
        '
        Me.ChartParHemo.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartParHemo.Location = New System.Drawing.Point(0, 130)
        Me.ChartParHemo.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartParHemo.Name = "ChartParHemo"
        Me.ChartParHemo.Size = New System.Drawing.Size(45, 25)
        Me.ChartParHemo.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartParHemo.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartParHemo.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartParHemo.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartParHemo.TabIndex = 5
        Me.ChartParHemo.Tag = "PH"
        Me.ChartParHemo.Values.Text = "PH"
        '
        'Chart7
        '
        Me.Chart7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chart7.Location = New System.Drawing.Point(0, 104)
        Me.Chart7.MinimumSize = New System.Drawing.Size(45, 25)
        Me.Chart7.Name = "Chart7"
        Me.Chart7.Size = New System.Drawing.Size(45, 25)
        Me.Chart7.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.Chart7.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Chart7.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart7.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart7.TabIndex = 4
        Me.Chart7.Tag = "SpO2"
        Me.Chart7.Values.Text = "SpO2"
        '
        'ChartTpu
        '
        Me.ChartTpu.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartTpu.Location = New System.Drawing.Point(0, 78)
        Me.ChartTpu.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartTpu.Name = "ChartTpu"
        Me.ChartTpu.Size = New System.Drawing.Size(45, 25)
        Me.ChartTpu.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartTpu.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartTpu.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartTpu.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartTpu.TabIndex = 3
        Me.ChartTpu.Tag = "TPU"
        Me.ChartTpu.Values.Text = "TPU"
        '
        'ChartSpO2
        '
        Me.ChartSpO2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartSpO2.Location = New System.Drawing.Point(0, 52)
        Me.ChartSpO2.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartSpO2.Name = "ChartSpO2"
        Me.ChartSpO2.Size = New System.Drawing.Size(45, 25)
        Me.ChartSpO2.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartSpO2.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartSpO2.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartSpO2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartSpO2.TabIndex = 2
        Me.ChartSpO2.Tag = "Adjust"
        Me.ChartSpO2.Values.Text = "Adjust"
        '
        'ChartTSel
        '
        Me.ChartTSel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartTSel.Location = New System.Drawing.Point(0, 26)
        Me.ChartTSel.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartTSel.Name = "ChartTSel"
        Me.ChartTSel.Size = New System.Drawing.Size(45, 25)
        Me.ChartTSel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartTSel.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartTSel.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartTSel.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartTSel.TabIndex = 1
        Me.ChartTSel.Tag = "T-SEL"
        Me.ChartTSel.Values.Text = "T-SEL"
        '
        'ChartNeonatal
        '
        Me.ChartNeonatal.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartNeonatal.Location = New System.Drawing.Point(0, 0)
        Me.ChartNeonatal.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ChartNeonatal.Name = "ChartNeonatal"
        Me.ChartNeonatal.Size = New System.Drawing.Size(45, 25)
        Me.ChartNeonatal.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.ChartNeonatal.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ChartNeonatal.StateCommon.Border.Rounding = 1
        Me.ChartNeonatal.StateCommon.Content.LongText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartNeonatal.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartNeonatal.TabIndex = 0
        Me.ChartNeonatal.Tag = "Neo"
        Me.ChartNeonatal.Values.Text = "Neo"
        '
        'DashboardPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CausesValidation = False
        Me.Controls.Add(Me.KryptonGroupBox3)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "DashboardPanel"
        Me.Size = New System.Drawing.Size(205, 333)
        CType(Me._KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._KryptonPanel2.ResumeLayout(False)
        Me._KryptonPanel2.PerformLayout()
        CType(Me.PicECGOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FocusPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        Me.KryptonGroupBox1.PerformLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.ResumeLayout(False)
        Me.KryptonGroupBox2.PerformLayout()
        CType(Me.BELREBEXDataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SqLCtrlsBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroupBox3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
