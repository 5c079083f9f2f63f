Partial Public NotInheritable Class BitFlagEditor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Group = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.ShowManualButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FooterNoteLabel = New System.Windows.Forms.Label()
        Me.EmptyLabel = New System.Windows.Forms.Label()
        Me.FirstRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SecondRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.InputTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.FooterPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.WrapLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.WrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.WrapLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.WrapLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.WrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RadioButton5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton8 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.NoteLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ReadOnlyCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ExactCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.NoticeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CaseCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SearchCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.WrapCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.FilterCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.VisibleCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.HintLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.EnableCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.DetailLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FooterLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LimitLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.HeaderLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OffsetLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ValueLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TotalLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KeyLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SummaryLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NotesLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TypeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PathLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SizeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RangeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PageNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.CountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.SourceLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TargetLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TitleLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SidePanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ApplyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.RunButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PageTree = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.PageBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.DecoderData = New SYNOLIA.DecoderDataSet()
        Me.CountBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.EntryBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.LoadWorker = New System.ComponentModel.BackgroundWorker()
        Me.SaveWorker = New System.ComponentModel.BackgroundWorker()
        Me.ExportWorker = New System.ComponentModel.BackgroundWorker()
        Me.SearchWorker = New System.ComponentModel.BackgroundWorker()
        Me.CountWorker = New System.ComponentModel.BackgroundWorker()
        Me.ScanWorker = New System.ComponentModel.BackgroundWorker()
        Me.FilterBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ColumnBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.RowBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ResultBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.KeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Group, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group.Panel.SuspendLayout()
        Me.Group.SuspendLayout()
        CType(Me.FooterPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.SidePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SidePanel.SuspendLayout()
        CType(Me.PageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecoderData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EntryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RowBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group
        '
        Me.Group.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group.GroupBackStyle = CType(57, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.Group.Location = New System.Drawing.Point(0, 0)
        Me.Group.Name = StringResources.LookupString(1433145451)
        '
        'Group.Panel
        '
        Me.Group.Panel.Controls.Add(Me.ShowManualButton)
        Me.Group.Panel.Controls.Add(Me.FooterNoteLabel)
        Me.Group.Panel.Controls.Add(Me.EmptyLabel)
        Me.Group.Panel.Controls.Add(Me.FirstRadio)
        Me.Group.Panel.Controls.Add(Me.SecondRadio)
        Me.Group.Panel.Controls.Add(Me.InputTextBox)
        Me.Group.Panel.Controls.Add(Me.FooterPanel)
        Me.Group.Panel.Controls.Add(Me.MainPanel)
        Me.Group.Panel.Controls.Add(Me.PageNumeric)
        Me.Group.Panel.Controls.Add(Me.CountLabel)
        Me.Group.Panel.Controls.Add(Me.ProgressBar)
        Me.Group.Panel.Controls.Add(Me.SourceLabel)
        Me.Group.Panel.Controls.Add(Me.TargetLabel)
        Me.Group.Panel.Controls.Add(Me.TitleLabel)
        Me.Group.Panel.Controls.Add(Me.SidePanel)
        Me.Group.Panel.Controls.Add(Me.PageTree)
        Me.Group.Size = New System.Drawing.Size(803, 440)
        Me.Group.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.Group.StateCommon.Border.Rounding = 1
        Me.Group.TabIndex = 1
        '
        'ShowManualButton
        '
        Me.ShowManualButton.Location = New System.Drawing.Point(334, 203)
        Me.ShowManualButton.Name = StringResources.LookupString(1433180856)
        Me.ShowManualButton.Size = New System.Drawing.Size(173, 25)
        Me.ShowManualButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowManualButton.TabIndex = 76
        Me.ShowManualButton.Values.Text = StringResources.LookupString(1433180801)
        Me.ShowManualButton.Visible = False
        '
        'FooterNoteLabel
        '
        Me.FooterNoteLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.FooterNoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FooterNoteLabel.Font = New System.Drawing.Font(StringResources.LookupString(1433193798), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterNoteLabel.ForeColor = System.Drawing.Color.Black
        Me.FooterNoteLabel.Location = New System.Drawing.Point(467, 30)
        Me.FooterNoteLabel.Name = StringResources.LookupString(1433193812)
        Me.FooterNoteLabel.Size = New System.Drawing.Size(64, 33)
        Me.FooterNoteLabel.TabIndex = 74
        Me.FooterNoteLabel.Text = StringResources.LookupString(1433202978)
        Me.FooterNoteLabel.Visible = False
        '
        'EmptyLabel
        '
        Me.EmptyLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.EmptyLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EmptyLabel.Font = New System.Drawing.Font(StringResources.LookupString(1433193798), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmptyLabel.ForeColor = System.Drawing.Color.Black
        Me.EmptyLabel.Location = New System.Drawing.Point(333, 30)
        Me.EmptyLabel.Name = StringResources.LookupString(1433193743)
        Me.EmptyLabel.Size = New System.Drawing.Size(128, 33)
        Me.EmptyLabel.TabIndex = 73
        Me.EmptyLabel.Text = StringResources.LookupString(1433193755)
        '
        'FirstRadio
        '
        Me.FirstRadio.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FirstRadio.Location = New System.Drawing.Point(126, 30)
        Me.FirstRadio.Name = StringResources.LookupString(1433181162)
        Me.FirstRadio.Size = New System.Drawing.Size(93, 20)
        Me.FirstRadio.TabIndex = 64
        Me.FirstRadio.Values.Text = StringResources.LookupString(1433181135)
        '
        'SecondRadio
        '
        Me.SecondRadio.Checked = True
        Me.SecondRadio.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SecondRadio.Location = New System.Drawing.Point(7, 30)
        Me.SecondRadio.Name = StringResources.LookupString(1433180987)
        Me.SecondRadio.Size = New System.Drawing.Size(113, 20)
        Me.SecondRadio.TabIndex = 63
        Me.SecondRadio.Values.Text = StringResources.LookupString(1433180929)
        '
        'InputTextBox
        '
        Me.InputTextBox.Location = New System.Drawing.Point(333, 66)
        Me.InputTextBox.Multiline = True
        Me.InputTextBox.Name = StringResources.LookupString(1433160006)
        Me.InputTextBox.ReadOnly = True
        Me.InputTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.InputTextBox.ShortcutsEnabled = False
        Me.InputTextBox.Size = New System.Drawing.Size(462, 131)
        Me.InputTextBox.TabIndex = 52
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.WrapLabel5)
        Me.FooterPanel.Controls.Add(Me.WrapLabel2)
        Me.FooterPanel.Controls.Add(Me.Label5)
        Me.FooterPanel.Controls.Add(Me.WrapLabel4)
        Me.FooterPanel.Controls.Add(Me.WrapLabel3)
        Me.FooterPanel.Controls.Add(Me.WrapLabel1)
        Me.FooterPanel.Controls.Add(Me.Label4)
        Me.FooterPanel.Controls.Add(Me.Label3)
        Me.FooterPanel.Controls.Add(Me.Label2)
        Me.FooterPanel.Controls.Add(Me.RadioButton5)
        Me.FooterPanel.Controls.Add(Me.RadioButton6)
        Me.FooterPanel.Controls.Add(Me.RadioButton7)
        Me.FooterPanel.Controls.Add(Me.RadioButton8)
        Me.FooterPanel.Controls.Add(Me.RadioButton4)
        Me.FooterPanel.Controls.Add(Me.RadioButton3)
        Me.FooterPanel.Controls.Add(Me.RadioButton2)
        Me.FooterPanel.Controls.Add(Me.RadioButton1)
        Me.FooterPanel.Location = New System.Drawing.Point(513, 203)
        Me.FooterPanel.Name = StringResources.LookupString(1433193965)
        Me.FooterPanel.Size = New System.Drawing.Size(282, 181)
        Me.FooterPanel.TabIndex = 75
        Me.FooterPanel.Visible = False
        '
        'WrapLabel5
        '
        Me.WrapLabel5.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.WrapLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.WrapLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.WrapLabel5.Location = New System.Drawing.Point(9, 158)
        Me.WrapLabel5.Name = StringResources.LookupString(1433193975)
        Me.WrapLabel5.Size = New System.Drawing.Size(109, 15)
        Me.WrapLabel5.Text = StringResources.LookupString(1433193951)
        '
        'WrapLabel2
        '
        Me.WrapLabel2.AutoSize = False
        Me.WrapLabel2.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.WrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.WrapLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.WrapLabel2.Location = New System.Drawing.Point(88, 75)
        Me.WrapLabel2.Name = StringResources.LookupString(1433193892)
        Me.WrapLabel2.Size = New System.Drawing.Size(192, 16)
        Me.WrapLabel2.Text = StringResources.LookupString(1433193868)
        '
        'Label5
        '
        Me.Label5.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label5.Location = New System.Drawing.Point(87, 8)
        Me.Label5.Name = StringResources.LookupString(1433171478)
        Me.Label5.Size = New System.Drawing.Size(176, 20)
        Me.Label5.TabIndex = 47
        Me.Label5.Values.Text = StringResources.LookupString(1433194094)
        '
        'WrapLabel4
        '
        Me.WrapLabel4.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.WrapLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.WrapLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.WrapLabel4.Location = New System.Drawing.Point(89, 127)
        Me.WrapLabel4.Name = StringResources.LookupString(1433194057)
        Me.WrapLabel4.Size = New System.Drawing.Size(149, 15)
        Me.WrapLabel4.Text = StringResources.LookupString(1433194065)
        '
        'WrapLabel3
        '
        Me.WrapLabel3.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.WrapLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.WrapLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.WrapLabel3.Location = New System.Drawing.Point(89, 101)
        Me.WrapLabel3.Name = StringResources.LookupString(1433194032)
        Me.WrapLabel3.Size = New System.Drawing.Size(70, 15)
        Me.WrapLabel3.Text = StringResources.LookupString(1433194008)
        '
        'WrapLabel1
        '
        Me.WrapLabel1.AutoSize = False
        Me.WrapLabel1.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.WrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.WrapLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.WrapLabel1.Location = New System.Drawing.Point(88, 36)
        Me.WrapLabel1.Name = StringResources.LookupString(1433169724)
        Me.WrapLabel1.Size = New System.Drawing.Size(159, 30)
        Me.WrapLabel1.Text = StringResources.LookupString(1433194214)
        '
        'Label4
        '
        Me.Label4.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label4.Location = New System.Drawing.Point(50, 18)
        Me.Label4.Name = StringResources.LookupString(1433172394)
        Me.Label4.Size = New System.Drawing.Size(29, 20)
        Me.Label4.TabIndex = 39
        Me.Label4.Values.Text = StringResources.LookupString(1433194159)
        '
        'Label3
        '
        Me.Label3.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label3.Location = New System.Drawing.Point(4, 18)
        Me.Label3.Name = StringResources.LookupString(1433172354)
        Me.Label3.Size = New System.Drawing.Size(27, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Values.Text = StringResources.LookupString(1433194149)
        '
        'Label2
        '
        Me.Label2.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label2.Location = New System.Drawing.Point(15, 0)
        Me.Label2.Name = StringResources.LookupString(1433146368)
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 37
        Me.Label2.Values.Text = StringResources.LookupString(1433194171)
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(50, 125)
        Me.RadioButton5.Name = StringResources.LookupString(1433194125)
        Me.RadioButton5.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton5.TabIndex = 36
        Me.RadioButton5.Tag = StringResources.LookupString(1433170030)
        Me.RadioButton5.Values.Text = StringResources.LookupString(1433170030)
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(50, 98)
        Me.RadioButton6.Name = StringResources.LookupString(1433194131)
        Me.RadioButton6.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton6.TabIndex = 35
        Me.RadioButton6.Tag = StringResources.LookupString(1433170032)
        Me.RadioButton6.Values.Text = StringResources.LookupString(1433170032)
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(50, 71)
        Me.RadioButton7.Name = StringResources.LookupString(1433194361)
        Me.RadioButton7.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton7.TabIndex = 34
        Me.RadioButton7.Tag = StringResources.LookupString(1433170002)
        Me.RadioButton7.Values.Text = StringResources.LookupString(1433170002)
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(50, 40)
        Me.RadioButton8.Name = StringResources.LookupString(1433194335)
        Me.RadioButton8.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton8.TabIndex = 33
        Me.RadioButton8.Tag = StringResources.LookupString(1433161612)
        Me.RadioButton8.Values.Text = StringResources.LookupString(1433161612)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(4, 125)
        Me.RadioButton4.Name = StringResources.LookupString(1433194277)
        Me.RadioButton4.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton4.TabIndex = 32
        Me.RadioButton4.Tag = StringResources.LookupString(1433169972)
        Me.RadioButton4.Values.Text = StringResources.LookupString(1433169972)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(4, 98)
        Me.RadioButton3.Name = StringResources.LookupString(1433194251)
        Me.RadioButton3.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton3.TabIndex = 31
        Me.RadioButton3.Tag = StringResources.LookupString(1433169942)
        Me.RadioButton3.Values.Text = StringResources.LookupString(1433169942)
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(4, 71)
        Me.RadioButton2.Name = StringResources.LookupString(1433194257)
        Me.RadioButton2.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton2.TabIndex = 30
        Me.RadioButton2.Tag = StringResources.LookupString(1433170168)
        Me.RadioButton2.Values.Text = StringResources.LookupString(1433194487)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(4, 40)
        Me.RadioButton1.Name = StringResources.LookupString(1433194446)
        Me.RadioButton1.Size = New System.Drawing.Size(29, 20)
        Me.RadioButton1.TabIndex = 29
        Me.RadioButton1.Tag = StringResources.LookupString(1433146302)
        Me.RadioButton1.Values.Text = StringResources.LookupString(1433146302)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.NoteLabel)
        Me.MainPanel.Controls.Add(Me.ReadOnlyCheck)
        Me.MainPanel.Controls.Add(Me.ExactCheck)
        Me.MainPanel.Controls.Add(Me.NoticeLabel)
        Me.MainPanel.Controls.Add(Me.CaseCheck)
        Me.MainPanel.Controls.Add(Me.SearchCheck)
        Me.MainPanel.Controls.Add(Me.WrapCheck)
        Me.MainPanel.Controls.Add(Me.FilterCheck)
        Me.MainPanel.Controls.Add(Me.VisibleCheck)
        Me.MainPanel.Controls.Add(Me.HintLabel)
        Me.MainPanel.Controls.Add(Me.EnableCheck)
        Me.MainPanel.Controls.Add(Me.DetailLabel)
        Me.MainPanel.Controls.Add(Me.FooterLabel)
        Me.MainPanel.Controls.Add(Me.LimitLabel)
        Me.MainPanel.Controls.Add(Me.HeaderLabel)
        Me.MainPanel.Controls.Add(Me.OffsetLabel)
        Me.MainPanel.Controls.Add(Me.ValueLabel)
        Me.MainPanel.Controls.Add(Me.TotalLabel)
        Me.MainPanel.Controls.Add(Me.KeyLabel)
        Me.MainPanel.Controls.Add(Me.SummaryLabel)
        Me.MainPanel.Controls.Add(Me.NameLabel)
        Me.MainPanel.Controls.Add(Me.NotesLabel)
        Me.MainPanel.Controls.Add(Me.TypeLabel)
        Me.MainPanel.Controls.Add(Me.PathLabel)
        Me.MainPanel.Controls.Add(Me.StatusLabel)
        Me.MainPanel.Controls.Add(Me.SizeLabel)
        Me.MainPanel.Controls.Add(Me.RangeLabel)
        Me.MainPanel.Location = New System.Drawing.Point(513, 203)
        Me.MainPanel.Name = StringResources.LookupString(1433179568)
        Me.MainPanel.Size = New System.Drawing.Size(282, 181)
        Me.MainPanel.TabIndex = 62
        '
        'NoteLabel
        '
        Me.NoteLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NoteLabel.Location = New System.Drawing.Point(3, 3)
        Me.NoteLabel.Name = StringResources.LookupString(1433179521)
        Me.NoteLabel.Size = New System.Drawing.Size(25, 20)
        Me.NoteLabel.TabIndex = 28
        Me.NoteLabel.Values.Text = StringResources.LookupString(1433179538)
        '
        'ReadOnlyCheck
        '
        Me.ReadOnlyCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ReadOnlyCheck.Location = New System.Drawing.Point(26, 25)
        Me.ReadOnlyCheck.Name = StringResources.LookupString(1433179752)
        Me.ReadOnlyCheck.Size = New System.Drawing.Size(30, 20)
        Me.ReadOnlyCheck.TabIndex = 20
        Me.ReadOnlyCheck.Text = StringResources.LookupString(1433170168)
        Me.ReadOnlyCheck.Values.Text = StringResources.LookupString(1433170168)
        '
        'ExactCheck
        '
        Me.ExactCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ExactCheck.Location = New System.Drawing.Point(26, 44)
        Me.ExactCheck.Name = StringResources.LookupString(1433179765)
        Me.ExactCheck.Size = New System.Drawing.Size(30, 20)
        Me.ExactCheck.TabIndex = 21
        Me.ExactCheck.Text = StringResources.LookupString(1433169942)
        Me.ExactCheck.Values.Text = StringResources.LookupString(1433169942)
        '
        'NoticeLabel
        '
        Me.NoticeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NoticeLabel.Location = New System.Drawing.Point(75, 3)
        Me.NoticeLabel.Name = StringResources.LookupString(1433179714)
        Me.NoticeLabel.Size = New System.Drawing.Size(84, 20)
        Me.NoticeLabel.TabIndex = 60
        Me.NoticeLabel.Values.Text = StringResources.LookupString(1433179688)
        '
        'CaseCheck
        '
        Me.CaseCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CaseCheck.Location = New System.Drawing.Point(26, 63)
        Me.CaseCheck.Name = StringResources.LookupString(1433179701)
        Me.CaseCheck.Size = New System.Drawing.Size(30, 20)
        Me.CaseCheck.TabIndex = 22
        Me.CaseCheck.Text = StringResources.LookupString(1433170002)
        Me.CaseCheck.Values.Text = StringResources.LookupString(1433170002)
        '
        'SearchCheck
        '
        Me.SearchCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SearchCheck.Location = New System.Drawing.Point(26, 82)
        Me.SearchCheck.Name = StringResources.LookupString(1433179650)
        Me.SearchCheck.Size = New System.Drawing.Size(30, 20)
        Me.SearchCheck.TabIndex = 23
        Me.SearchCheck.Text = StringResources.LookupString(1433161642)
        Me.SearchCheck.Values.Text = StringResources.LookupString(1433161642)
        '
        'WrapCheck
        '
        Me.WrapCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.WrapCheck.Location = New System.Drawing.Point(26, 101)
        Me.WrapCheck.Name = StringResources.LookupString(1433179887)
        Me.WrapCheck.Size = New System.Drawing.Size(37, 20)
        Me.WrapCheck.TabIndex = 24
        Me.WrapCheck.Text = StringResources.LookupString(1433179900)
        Me.WrapCheck.Values.Text = StringResources.LookupString(1433179900)
        '
        'FilterCheck
        '
        Me.FilterCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FilterCheck.Location = New System.Drawing.Point(26, 120)
        Me.FilterCheck.Name = StringResources.LookupString(1433179891)
        Me.FilterCheck.Size = New System.Drawing.Size(37, 20)
        Me.FilterCheck.TabIndex = 25
        Me.FilterCheck.Text = StringResources.LookupString(1433179840)
        Me.FilterCheck.Values.Text = StringResources.LookupString(1433179840)
        '
        'VisibleCheck
        '
        Me.VisibleCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.VisibleCheck.Location = New System.Drawing.Point(26, 139)
        Me.VisibleCheck.Name = StringResources.LookupString(1433179863)
        Me.VisibleCheck.Size = New System.Drawing.Size(37, 20)
        Me.VisibleCheck.TabIndex = 26
        Me.VisibleCheck.Text = StringResources.LookupString(1433179812)
        Me.VisibleCheck.Values.Text = StringResources.LookupString(1433179812)
        '
        'HintLabel
        '
        Me.HintLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.HintLabel.Location = New System.Drawing.Point(75, 25)
        Me.HintLabel.Name = StringResources.LookupString(1433179835)
        Me.HintLabel.Size = New System.Drawing.Size(17, 20)
        Me.HintLabel.TabIndex = 45
        Me.HintLabel.Values.Text = StringResources.LookupString(1433170168)
        '
        'EnableCheck
        '
        Me.EnableCheck.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.EnableCheck.Location = New System.Drawing.Point(26, 158)
        Me.EnableCheck.Name = StringResources.LookupString(1433179787)
        Me.EnableCheck.Size = New System.Drawing.Size(43, 20)
        Me.EnableCheck.TabIndex = 27
        Me.EnableCheck.Text = StringResources.LookupString(1433179800)
        Me.EnableCheck.Values.Text = StringResources.LookupString(1433179800)
        '
        'DetailLabel
        '
        Me.DetailLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DetailLabel.Location = New System.Drawing.Point(75, 44)
        Me.DetailLabel.Name = StringResources.LookupString(1433180014)
        Me.DetailLabel.Size = New System.Drawing.Size(17, 20)
        Me.DetailLabel.TabIndex = 44
        Me.DetailLabel.Values.Text = StringResources.LookupString(1433169942)
        '
        'FooterLabel
        '
        Me.FooterLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FooterLabel.Location = New System.Drawing.Point(37, 3)
        Me.FooterLabel.Name = StringResources.LookupString(1433180030)
        Me.FooterLabel.Size = New System.Drawing.Size(37, 20)
        Me.FooterLabel.TabIndex = 29
        Me.FooterLabel.Values.Text = StringResources.LookupString(1433179978)
        '
        'LimitLabel
        '
        Me.LimitLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.LimitLabel.Location = New System.Drawing.Point(75, 63)
        Me.LimitLabel.Name = StringResources.LookupString(1433179999)
        Me.LimitLabel.Size = New System.Drawing.Size(17, 20)
        Me.LimitLabel.TabIndex = 43
        Me.LimitLabel.Values.Text = StringResources.LookupString(1433170002)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.HeaderLabel.Location = New System.Drawing.Point(3, 158)
        Me.HeaderLabel.Name = StringResources.LookupString(1433179951)
        Me.HeaderLabel.Size = New System.Drawing.Size(17, 20)
        Me.HeaderLabel.TabIndex = 30
        Me.HeaderLabel.Values.Text = StringResources.LookupString(1433161612)
        '
        'OffsetLabel
        '
        Me.OffsetLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.OffsetLabel.Location = New System.Drawing.Point(75, 82)
        Me.OffsetLabel.Name = StringResources.LookupString(1433179965)
        Me.OffsetLabel.Size = New System.Drawing.Size(17, 20)
        Me.OffsetLabel.TabIndex = 42
        Me.OffsetLabel.Values.Text = StringResources.LookupString(1433161642)
        '
        'ValueLabel
        '
        Me.ValueLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ValueLabel.Location = New System.Drawing.Point(3, 139)
        Me.ValueLabel.Name = StringResources.LookupString(1433179917)
        Me.ValueLabel.Size = New System.Drawing.Size(17, 20)
        Me.ValueLabel.TabIndex = 31
        Me.ValueLabel.Values.Text = StringResources.LookupString(1433170030)
        '
        'TotalLabel
        '
        Me.TotalLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TotalLabel.Location = New System.Drawing.Point(75, 101)
        Me.TotalLabel.Name = StringResources.LookupString(1433179931)
        Me.TotalLabel.Size = New System.Drawing.Size(24, 20)
        Me.TotalLabel.TabIndex = 41
        Me.TotalLabel.Values.Text = StringResources.LookupString(1433179900)
        '
        'KeyLabel
        '
        Me.KeyLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KeyLabel.Location = New System.Drawing.Point(3, 120)
        Me.KeyLabel.Name = StringResources.LookupString(1433180139)
        Me.KeyLabel.Size = New System.Drawing.Size(17, 20)
        Me.KeyLabel.TabIndex = 32
        Me.KeyLabel.Values.Text = StringResources.LookupString(1433170032)
        '
        'SummaryLabel
        '
        Me.SummaryLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SummaryLabel.Location = New System.Drawing.Point(75, 120)
        Me.SummaryLabel.Name = StringResources.LookupString(1433180153)
        Me.SummaryLabel.Size = New System.Drawing.Size(24, 20)
        Me.SummaryLabel.TabIndex = 40
        Me.SummaryLabel.Values.Text = StringResources.LookupString(1433179840)
        '
        'NameLabel
        '
        Me.NameLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NameLabel.Location = New System.Drawing.Point(3, 101)
        Me.NameLabel.Name = StringResources.LookupString(1433180105)
        Me.NameLabel.Size = New System.Drawing.Size(17, 20)
        Me.NameLabel.TabIndex = 33
        Me.NameLabel.Values.Text = StringResources.LookupString(1433170002)
        '
        'NotesLabel
        '
        Me.NotesLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.NotesLabel.Location = New System.Drawing.Point(75, 139)
        Me.NotesLabel.Name = StringResources.LookupString(1433180119)
        Me.NotesLabel.Size = New System.Drawing.Size(24, 20)
        Me.NotesLabel.TabIndex = 39
        Me.NotesLabel.Values.Text = StringResources.LookupString(1433179812)
        '
        'TypeLabel
        '
        Me.TypeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TypeLabel.Location = New System.Drawing.Point(3, 82)
        Me.TypeLabel.Name = StringResources.LookupString(1433180071)
        Me.TypeLabel.Size = New System.Drawing.Size(17, 20)
        Me.TypeLabel.TabIndex = 34
        Me.TypeLabel.Values.Text = StringResources.LookupString(1433169972)
        '
        'PathLabel
        '
        Me.PathLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.PathLabel.Location = New System.Drawing.Point(75, 158)
        Me.PathLabel.Name = StringResources.LookupString(1433180085)
        Me.PathLabel.Size = New System.Drawing.Size(30, 20)
        Me.PathLabel.TabIndex = 38
        Me.PathLabel.Values.Text = StringResources.LookupString(1433179800)
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 63)
        Me.StatusLabel.Name = StringResources.LookupString(1433180037)
        Me.StatusLabel.Size = New System.Drawing.Size(17, 20)
        Me.StatusLabel.TabIndex = 35
        Me.StatusLabel.Values.Text = StringResources.LookupString(1433169942)
        '
        'SizeLabel
        '
        Me.SizeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SizeLabel.Location = New System.Drawing.Point(3, 25)
        Me.SizeLabel.Name = StringResources.LookupString(1433180051)
        Me.SizeLabel.Size = New System.Drawing.Size(17, 20)
        Me.SizeLabel.TabIndex = 37
        Me.SizeLabel.Values.Text = StringResources.LookupString(1433146302)
        '
        'RangeLabel
        '
        Me.RangeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.RangeLabel.Location = New System.Drawing.Point(3, 44)
        Me.RangeLabel.Name = StringResources.LookupString(1433180257)
        Me.RangeLabel.Size = New System.Drawing.Size(17, 20)
        Me.RangeLabel.TabIndex = 36
        Me.RangeLabel.Values.Text = StringResources.LookupString(1433170168)
        '
        'PageNumeric
        '
        Me.PageNumeric.Location = New System.Drawing.Point(743, 41)
        Me.PageNumeric.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.PageNumeric.Name = StringResources.LookupString(1433180199)
        Me.PageNumeric.Size = New System.Drawing.Size(51, 22)
        Me.PageNumeric.TabIndex = 18
        Me.PageNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CountLabel
        '
        Me.CountLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CountLabel.Location = New System.Drawing.Point(537, 44)
        Me.CountLabel.Name = StringResources.LookupString(1433180184)
        Me.CountLabel.Size = New System.Drawing.Size(76, 16)
        Me.CountLabel.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.TabIndex = 17
        Me.CountLabel.Values.Text = StringResources.LookupString(1433157017)
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.ProgressBar.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.ProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ProgressBar.Location = New System.Drawing.Point(333, 390)
        Me.ProgressBar.Name = StringResources.LookupString(1433180387)
        Me.ProgressBar.Size = New System.Drawing.Size(462, 24)
        Me.ProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.ProgressBar.TabIndex = 53
        '
        'SourceLabel
        '
        Me.SourceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SourceLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SourceLabel.Location = New System.Drawing.Point(770, 419)
        Me.SourceLabel.Name = StringResources.LookupString(1433180365)
        Me.SourceLabel.Size = New System.Drawing.Size(27, 16)
        Me.SourceLabel.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceLabel.TabIndex = 55
        Me.SourceLabel.Values.Text = StringResources.LookupString(1433166596)
        Me.SourceLabel.Visible = False
        '
        'TargetLabel
        '
        Me.TargetLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TargetLabel.Location = New System.Drawing.Point(333, 419)
        Me.TargetLabel.Name = StringResources.LookupString(1433180368)
        Me.TargetLabel.Size = New System.Drawing.Size(41, 16)
        Me.TargetLabel.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetLabel.TabIndex = 54
        Me.TargetLabel.Values.Text = StringResources.LookupString(1433180342)
        '
        'TitleLabel
        '
        Me.TitleLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TitleLabel.Location = New System.Drawing.Point(3, 3)
        Me.TitleLabel.Name = StringResources.LookupString(1433180297)
        Me.TitleLabel.Size = New System.Drawing.Size(145, 19)
        Me.TitleLabel.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.TabIndex = 8
        Me.TitleLabel.Values.Text = StringResources.LookupString(1433194452)
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.ApplyButton)
        Me.SidePanel.Controls.Add(Me.ResetButton)
        Me.SidePanel.Controls.Add(Me.CancelButton)
        Me.SidePanel.Controls.Add(Me.RunButton)
        Me.SidePanel.Location = New System.Drawing.Point(334, 259)
        Me.SidePanel.Name = StringResources.LookupString(1433180540)
        Me.SidePanel.Size = New System.Drawing.Size(173, 125)
        Me.SidePanel.TabIndex = 61
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(0, 7)
        Me.ApplyButton.Name = StringResources.LookupString(1433174693)
        Me.ApplyButton.Size = New System.Drawing.Size(173, 25)
        Me.ApplyButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.TabIndex = 59
        Me.ApplyButton.Values.Text = StringResources.LookupString(1433180789)
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Location = New System.Drawing.Point(0, 38)
        Me.ResetButton.Name = StringResources.LookupString(1433173820)
        Me.ResetButton.Size = New System.Drawing.Size(173, 25)
        Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.TabIndex = 58
        Me.ResetButton.Values.Text = StringResources.LookupString(1433174668)
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(0, 100)
        Me.CancelButton.Name = StringResources.LookupString(1433180647)
        Me.CancelButton.Size = New System.Drawing.Size(173, 25)
        Me.CancelButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.TabIndex = 50
        Me.CancelButton.Values.Text = StringResources.LookupString(1433194427)
        '
        'RunButton
        '
        Me.RunButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RunButton.Location = New System.Drawing.Point(0, 69)
        Me.RunButton.Name = StringResources.LookupString(1433180639)
        Me.RunButton.Size = New System.Drawing.Size(173, 25)
        Me.RunButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunButton.TabIndex = 51
        Me.RunButton.Values.Text = StringResources.LookupString(1433180586)
        '
        'PageTree
        '
        Me.PageTree.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PageTree.BackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PageTree.BorderStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.PageTree.HideSelection = False
        Me.PageTree.HotTracking = True
        Me.PageTree.ItemHeight = 21
        Me.PageTree.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.PageTree.Location = New System.Drawing.Point(3, 52)
        Me.PageTree.Name = StringResources.LookupString(1433180737)
        Me.PageTree.Size = New System.Drawing.Size(324, 385)
        Me.PageTree.TabIndex = 13
        '
        'PageBindingSource
        '
        Me.PageBindingSource.DataMember = StringResources.LookupString(1433147087)
        Me.PageBindingSource.DataSource = Me.DecoderData
        '
        'DecoderData
        '
        Me.DecoderData.DataSetName = StringResources.LookupString(1433157432)
        Me.DecoderData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CountBindingSource
        '
        Me.CountBindingSource.DataMember = StringResources.LookupString(1433156807)
        Me.CountBindingSource.DataSource = Me.EntryBindingSource
        '
        'EntryBindingSource
        '
        Me.EntryBindingSource.DataMember = StringResources.LookupString(1433156430)
        Me.EntryBindingSource.DataSource = Me.PageBindingSource
        '
        'LoadWorker
        '
        Me.LoadWorker.WorkerReportsProgress = True
        Me.LoadWorker.WorkerSupportsCancellation = True
        '
        'SaveWorker
        '
        Me.SaveWorker.WorkerReportsProgress = True
        Me.SaveWorker.WorkerSupportsCancellation = True
        '
        'ExportWorker
        '
        Me.ExportWorker.WorkerReportsProgress = True
        Me.ExportWorker.WorkerSupportsCancellation = True
        '
        'SearchWorker
        '
        Me.SearchWorker.WorkerReportsProgress = True
        Me.SearchWorker.WorkerSupportsCancellation = True
        '
        'CountWorker
        '
        Me.CountWorker.WorkerReportsProgress = True
        Me.CountWorker.WorkerSupportsCancellation = True
        '
        'ScanWorker
        '
        Me.ScanWorker.WorkerReportsProgress = True
        Me.ScanWorker.WorkerSupportsCancellation = True
        '
        'FilterBindingSource
        '
        Me.FilterBindingSource.DataMember = StringResources.LookupString(1433156773)
        Me.FilterBindingSource.DataSource = Me.DecoderData
        '
        'ColumnBindingSource
        '
        Me.ColumnBindingSource.DataMember = StringResources.LookupString(1433156936)
        Me.ColumnBindingSource.DataSource = Me.DecoderData
        '
        'RowBindingSource
        '
        Me.RowBindingSource.DataMember = StringResources.LookupString(1433157095)
        Me.RowBindingSource.DataSource = Me.DecoderData
        '
        'ResultBindingSource
        '
        Me.ResultBindingSource.DataMember = StringResources.LookupString(1433156807)
        Me.ResultBindingSource.DataSource = Me.EntryBindingSource
        '
        'KeyColumn
        '
        Me.KeyColumn.HeaderText = StringResources.LookupString(1433180717)
        Me.KeyColumn.Name = StringResources.LookupString(1433157225)
        Me.KeyColumn.ReadOnly = True
        Me.KeyColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValueColumn
        '
        Me.ValueColumn.HeaderText = StringResources.LookupString(1433157120)
        Me.ValueColumn.Name = StringResources.LookupString(1433156492)
        Me.ValueColumn.ReadOnly = True
        Me.ValueColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TypeColumn
        '
        Me.TypeColumn.HeaderText = StringResources.LookupString(1433180704)
        Me.TypeColumn.Name = StringResources.LookupString(1433157017)
        Me.TypeColumn.ReadOnly = True
        Me.TypeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BitFlagEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Group)
        Me.Name = StringResources.LookupString(1433203000)
        Me.Size = New System.Drawing.Size(803, 440)
        CType(Me.Group.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group.Panel.ResumeLayout(False)
        Me.Group.Panel.PerformLayout()
        CType(Me.Group, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group.ResumeLayout(False)
        CType(Me.FooterPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.SidePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SidePanel.ResumeLayout(False)
        CType(Me.PageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecoderData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EntryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RowBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ShowManualButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FooterNoteLabel As System.Windows.Forms.Label
    Friend WithEvents EmptyLabel As System.Windows.Forms.Label
    Friend WithEvents FirstRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents SecondRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents InputTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents FooterPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents WrapLabel5 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents WrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents WrapLabel4 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents WrapLabel3 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents WrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton8 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents NoteLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ReadOnlyCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ExactCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents NoticeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CaseCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SearchCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents WrapCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FilterCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents VisibleCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HintLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents EnableCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DetailLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FooterLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LimitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OffsetLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TotalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KeyLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SummaryLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NotesLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PathLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SizeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RangeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PageNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents CountLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents SourceLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TargetLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TitleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SidePanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ApplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RunButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PageTree As ComponentFactory.Krypton.Toolkit.KryptonTreeView
    Friend WithEvents PageBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DecoderData As SYNOLIA.DecoderDataSet
    Friend WithEvents CountBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EntryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ExportWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SearchWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents CountWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ScanWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FilterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ColumnBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RowBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ResultBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
