' InitializeComponent of KDCCProgramControlNew, written from the controls declared in SYNOLIA/KDCCProgramControlNew.vb
' and what the logic expects of them (the first commit holds none).
Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.TitleLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DecoderDataSet = New DecoderDataSet()
        Me.DecoderTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamBitTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamGroupsBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamDisplayTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamCommonNamesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.FKParamTableParamBitTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ManufacturersBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.KDCCProgramControlNewBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.ParamNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ValueLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ParamValueNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.BitNoLabel0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitNoLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitValueLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitCheckBox0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitCheckBox7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BitLabel0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LongAddressRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ParamRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ProgStatusPercentLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgStatusTextLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.DescriptionTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.WriteAllButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ReadAllButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.WriteButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ReadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ReloadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DecoderResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ShowManualButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.EditParamsButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SaveChangesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CancelEditButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.EditParamButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DeleteParamButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.AddParamButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LongAddressNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.BitDescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BitPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ParamButtonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.LetterPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ReadAllBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ReadBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.WriteBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.LongReadBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.LongWriteBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.WriteAllBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ParamGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParamID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParamName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CategoryRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.AscendentRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ProgrammerToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.ParamLetterTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GUIDTextBox = New System.Windows.Forms.TextBox()
        Me.ParamTreeView = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Size = New System.Drawing.Size(809, 688)
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(3, 3)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(300, 20)
        Me.TitleLabel.Text = "DCC"
        Me.KryptonGroup1.Panel.Controls.Add(Me.TitleLabel)
        '
        'CategoryRadioButton
        '
        Me.CategoryRadioButton.Location = New System.Drawing.Point(3, 26)
        Me.CategoryRadioButton.Name = "CategoryRadioButton"
        Me.CategoryRadioButton.Size = New System.Drawing.Size(120, 20)
        Me.CategoryRadioButton.Text = "Kategorie"
        Me.KryptonGroup1.Panel.Controls.Add(Me.CategoryRadioButton)
        '
        'AscendentRadioButton
        '
        Me.AscendentRadioButton.Location = New System.Drawing.Point(130, 26)
        Me.AscendentRadioButton.Name = "AscendentRadioButton"
        Me.AscendentRadioButton.Size = New System.Drawing.Size(120, 20)
        Me.AscendentRadioButton.Text = "Aufsteigend"
        Me.AscendentRadioButton.Checked = True
        Me.KryptonGroup1.Panel.Controls.Add(Me.AscendentRadioButton)
        '
        'ParamTreeView
        '
        Me.ParamTreeView.Location = New System.Drawing.Point(3, 50)
        Me.ParamTreeView.Name = "ParamTreeView"
        Me.ParamTreeView.Size = New System.Drawing.Size(324, 600)
        Me.ParamTreeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ParamTreeView.HideSelection = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamTreeView)
        '
        'ParamRadioButton
        '
        Me.ParamRadioButton.Location = New System.Drawing.Point(340, 26)
        Me.ParamRadioButton.Name = "ParamRadioButton"
        Me.ParamRadioButton.Size = New System.Drawing.Size(80, 20)
        Me.ParamRadioButton.Text = "CV"
        Me.ParamRadioButton.Checked = True
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamRadioButton)
        '
        'LongAddressRadioButton
        '
        Me.LongAddressRadioButton.Location = New System.Drawing.Point(430, 26)
        Me.LongAddressRadioButton.Name = "LongAddressRadioButton"
        Me.LongAddressRadioButton.Size = New System.Drawing.Size(150, 20)
        Me.LongAddressRadioButton.Text = "Lange Adresse"
        Me.KryptonGroup1.Panel.Controls.Add(Me.LongAddressRadioButton)
        '
        'ParamNumericUpDown
        '
        Me.ParamNumericUpDown.Location = New System.Drawing.Point(340, 50)
        Me.ParamNumericUpDown.Name = "ParamNumericUpDown"
        Me.ParamNumericUpDown.Size = New System.Drawing.Size(70, 22)
        Me.ParamNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ParamNumericUpDown.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.ParamNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamNumericUpDown)
        '
        'ParamNameLabel
        '
        Me.ParamNameLabel.Location = New System.Drawing.Point(420, 52)
        Me.ParamNameLabel.Name = "ParamNameLabel"
        Me.ParamNameLabel.Size = New System.Drawing.Size(250, 20)
        Me.ParamNameLabel.Text = ""
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamNameLabel)
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(340, 80)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(70, 20)
        Me.ValueLabel.Text = "Wert"
        Me.KryptonGroup1.Panel.Controls.Add(Me.ValueLabel)
        '
        'ParamValueNumericUpDown
        '
        Me.ParamValueNumericUpDown.Location = New System.Drawing.Point(420, 78)
        Me.ParamValueNumericUpDown.Name = "ParamValueNumericUpDown"
        Me.ParamValueNumericUpDown.Size = New System.Drawing.Size(70, 22)
        Me.ParamValueNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamValueNumericUpDown)
        '
        'LongAddressNumericUpDown
        '
        Me.LongAddressNumericUpDown.Location = New System.Drawing.Point(500, 78)
        Me.LongAddressNumericUpDown.Name = "LongAddressNumericUpDown"
        Me.LongAddressNumericUpDown.Size = New System.Drawing.Size(80, 22)
        Me.LongAddressNumericUpDown.Maximum = New Decimal(New Integer() {10239, 0, 0, 0})
        Me.LongAddressNumericUpDown.Enabled = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.LongAddressNumericUpDown)
        '
        'LetterPanel
        '
        Me.LetterPanel.Location = New System.Drawing.Point(590, 78)
        Me.LetterPanel.Name = "LetterPanel"
        Me.LetterPanel.Size = New System.Drawing.Size(100, 26)
        Me.LetterPanel.Visible = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.LetterPanel)
        '
        'ParamLetterTextBox
        '
        Me.ParamLetterTextBox.Location = New System.Drawing.Point(2, 2)
        Me.ParamLetterTextBox.Name = "ParamLetterTextBox"
        Me.ParamLetterTextBox.Size = New System.Drawing.Size(40, 22)
        Me.ParamLetterTextBox.MaxLength = 1
        Me.LetterPanel.Controls.Add(Me.ParamLetterTextBox)
        '
        'BitPanel
        '
        Me.BitPanel.Location = New System.Drawing.Point(340, 110)
        Me.BitPanel.Name = "BitPanel"
        Me.BitPanel.Size = New System.Drawing.Size(450, 110)
        Me.BitPanel.Visible = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.BitPanel)
        '
        'BitLabel
        '
        Me.BitLabel.Location = New System.Drawing.Point(3, 3)
        Me.BitLabel.Name = "BitLabel"
        Me.BitLabel.Size = New System.Drawing.Size(60, 20)
        Me.BitLabel.Text = "Bit"
        Me.BitPanel.Controls.Add(Me.BitLabel)
        '
        'BitValueLabel
        '
        Me.BitValueLabel.Location = New System.Drawing.Point(3, 25)
        Me.BitValueLabel.Name = "BitValueLabel"
        Me.BitValueLabel.Size = New System.Drawing.Size(60, 20)
        Me.BitValueLabel.Text = "Wert"
        Me.BitPanel.Controls.Add(Me.BitValueLabel)
        '
        'BitNoLabel0
        '
        Me.BitNoLabel0.Location = New System.Drawing.Point(385, 3)
        Me.BitNoLabel0.Name = "BitNoLabel0"
        Me.BitNoLabel0.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel0.Text = "0"
        Me.BitPanel.Controls.Add(Me.BitNoLabel0)
        '
        'BitCheckBox0
        '
        Me.BitCheckBox0.Location = New System.Drawing.Point(385, 25)
        Me.BitCheckBox0.Name = "BitCheckBox0"
        Me.BitCheckBox0.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox0.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox0)
        '
        'BitLabel0
        '
        Me.BitLabel0.Location = New System.Drawing.Point(385, 47)
        Me.BitLabel0.Name = "BitLabel0"
        Me.BitLabel0.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel0.Text = "1"
        Me.BitPanel.Controls.Add(Me.BitLabel0)
        '
        'BitNoLabel1
        '
        Me.BitNoLabel1.Location = New System.Drawing.Point(340, 3)
        Me.BitNoLabel1.Name = "BitNoLabel1"
        Me.BitNoLabel1.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel1.Text = "1"
        Me.BitPanel.Controls.Add(Me.BitNoLabel1)
        '
        'BitCheckBox1
        '
        Me.BitCheckBox1.Location = New System.Drawing.Point(340, 25)
        Me.BitCheckBox1.Name = "BitCheckBox1"
        Me.BitCheckBox1.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox1.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox1)
        '
        'BitLabel1
        '
        Me.BitLabel1.Location = New System.Drawing.Point(340, 47)
        Me.BitLabel1.Name = "BitLabel1"
        Me.BitLabel1.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel1.Text = "2"
        Me.BitPanel.Controls.Add(Me.BitLabel1)
        '
        'BitNoLabel2
        '
        Me.BitNoLabel2.Location = New System.Drawing.Point(295, 3)
        Me.BitNoLabel2.Name = "BitNoLabel2"
        Me.BitNoLabel2.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel2.Text = "2"
        Me.BitPanel.Controls.Add(Me.BitNoLabel2)
        '
        'BitCheckBox2
        '
        Me.BitCheckBox2.Location = New System.Drawing.Point(295, 25)
        Me.BitCheckBox2.Name = "BitCheckBox2"
        Me.BitCheckBox2.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox2.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox2)
        '
        'BitLabel2
        '
        Me.BitLabel2.Location = New System.Drawing.Point(295, 47)
        Me.BitLabel2.Name = "BitLabel2"
        Me.BitLabel2.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel2.Text = "4"
        Me.BitPanel.Controls.Add(Me.BitLabel2)
        '
        'BitNoLabel3
        '
        Me.BitNoLabel3.Location = New System.Drawing.Point(250, 3)
        Me.BitNoLabel3.Name = "BitNoLabel3"
        Me.BitNoLabel3.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel3.Text = "3"
        Me.BitPanel.Controls.Add(Me.BitNoLabel3)
        '
        'BitCheckBox3
        '
        Me.BitCheckBox3.Location = New System.Drawing.Point(250, 25)
        Me.BitCheckBox3.Name = "BitCheckBox3"
        Me.BitCheckBox3.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox3.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox3)
        '
        'BitLabel3
        '
        Me.BitLabel3.Location = New System.Drawing.Point(250, 47)
        Me.BitLabel3.Name = "BitLabel3"
        Me.BitLabel3.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel3.Text = "8"
        Me.BitPanel.Controls.Add(Me.BitLabel3)
        '
        'BitNoLabel4
        '
        Me.BitNoLabel4.Location = New System.Drawing.Point(205, 3)
        Me.BitNoLabel4.Name = "BitNoLabel4"
        Me.BitNoLabel4.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel4.Text = "4"
        Me.BitPanel.Controls.Add(Me.BitNoLabel4)
        '
        'BitCheckBox4
        '
        Me.BitCheckBox4.Location = New System.Drawing.Point(205, 25)
        Me.BitCheckBox4.Name = "BitCheckBox4"
        Me.BitCheckBox4.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox4.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox4)
        '
        'BitLabel4
        '
        Me.BitLabel4.Location = New System.Drawing.Point(205, 47)
        Me.BitLabel4.Name = "BitLabel4"
        Me.BitLabel4.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel4.Text = "16"
        Me.BitPanel.Controls.Add(Me.BitLabel4)
        '
        'BitNoLabel5
        '
        Me.BitNoLabel5.Location = New System.Drawing.Point(160, 3)
        Me.BitNoLabel5.Name = "BitNoLabel5"
        Me.BitNoLabel5.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel5.Text = "5"
        Me.BitPanel.Controls.Add(Me.BitNoLabel5)
        '
        'BitCheckBox5
        '
        Me.BitCheckBox5.Location = New System.Drawing.Point(160, 25)
        Me.BitCheckBox5.Name = "BitCheckBox5"
        Me.BitCheckBox5.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox5.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox5)
        '
        'BitLabel5
        '
        Me.BitLabel5.Location = New System.Drawing.Point(160, 47)
        Me.BitLabel5.Name = "BitLabel5"
        Me.BitLabel5.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel5.Text = "32"
        Me.BitPanel.Controls.Add(Me.BitLabel5)
        '
        'BitNoLabel6
        '
        Me.BitNoLabel6.Location = New System.Drawing.Point(115, 3)
        Me.BitNoLabel6.Name = "BitNoLabel6"
        Me.BitNoLabel6.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel6.Text = "6"
        Me.BitPanel.Controls.Add(Me.BitNoLabel6)
        '
        'BitCheckBox6
        '
        Me.BitCheckBox6.Location = New System.Drawing.Point(115, 25)
        Me.BitCheckBox6.Name = "BitCheckBox6"
        Me.BitCheckBox6.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox6.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox6)
        '
        'BitLabel6
        '
        Me.BitLabel6.Location = New System.Drawing.Point(115, 47)
        Me.BitLabel6.Name = "BitLabel6"
        Me.BitLabel6.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel6.Text = "64"
        Me.BitPanel.Controls.Add(Me.BitLabel6)
        '
        'BitNoLabel7
        '
        Me.BitNoLabel7.Location = New System.Drawing.Point(70, 3)
        Me.BitNoLabel7.Name = "BitNoLabel7"
        Me.BitNoLabel7.Size = New System.Drawing.Size(40, 20)
        Me.BitNoLabel7.Text = "7"
        Me.BitPanel.Controls.Add(Me.BitNoLabel7)
        '
        'BitCheckBox7
        '
        Me.BitCheckBox7.Location = New System.Drawing.Point(70, 25)
        Me.BitCheckBox7.Name = "BitCheckBox7"
        Me.BitCheckBox7.Size = New System.Drawing.Size(40, 20)
        Me.BitCheckBox7.Text = ""
        Me.BitPanel.Controls.Add(Me.BitCheckBox7)
        '
        'BitLabel7
        '
        Me.BitLabel7.Location = New System.Drawing.Point(70, 47)
        Me.BitLabel7.Name = "BitLabel7"
        Me.BitLabel7.Size = New System.Drawing.Size(40, 20)
        Me.BitLabel7.Text = "128"
        Me.BitPanel.Controls.Add(Me.BitLabel7)
        '
        'BitDescriptionLabel
        '
        Me.BitDescriptionLabel.Location = New System.Drawing.Point(3, 75)
        Me.BitDescriptionLabel.Name = "BitDescriptionLabel"
        Me.BitDescriptionLabel.Size = New System.Drawing.Size(440, 20)
        Me.BitDescriptionLabel.Text = ""
        Me.BitPanel.Controls.Add(Me.BitDescriptionLabel)
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(340, 225)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(450, 120)
        Me.DescriptionTextBox.Multiline = True
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.KryptonGroup1.Panel.Controls.Add(Me.DescriptionTextBox)
        '
        'ParamButtonPanel
        '
        Me.ParamButtonPanel.Location = New System.Drawing.Point(340, 350)
        Me.ParamButtonPanel.Name = "ParamButtonPanel"
        Me.ParamButtonPanel.Size = New System.Drawing.Size(450, 100)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ParamButtonPanel)
        '
        'ReadButton
        '
        Me.ReadButton.Location = New System.Drawing.Point(0, 0)
        Me.ReadButton.Name = "ReadButton"
        Me.ReadButton.Size = New System.Drawing.Size(145, 25)
        Me.ReadButton.Text = "Lesen"
        Me.ParamButtonPanel.Controls.Add(Me.ReadButton)
        '
        'WriteButton
        '
        Me.WriteButton.Location = New System.Drawing.Point(150, 0)
        Me.WriteButton.Name = "WriteButton"
        Me.WriteButton.Size = New System.Drawing.Size(145, 25)
        Me.WriteButton.Text = "Schreiben"
        Me.ParamButtonPanel.Controls.Add(Me.WriteButton)
        '
        'ReadAllButton
        '
        Me.ReadAllButton.Location = New System.Drawing.Point(300, 0)
        Me.ReadAllButton.Name = "ReadAllButton"
        Me.ReadAllButton.Size = New System.Drawing.Size(145, 25)
        Me.ReadAllButton.Text = "Alle lesen"
        Me.ParamButtonPanel.Controls.Add(Me.ReadAllButton)
        '
        'WriteAllButton
        '
        Me.WriteAllButton.Location = New System.Drawing.Point(0, 30)
        Me.WriteAllButton.Name = "WriteAllButton"
        Me.WriteAllButton.Size = New System.Drawing.Size(145, 25)
        Me.WriteAllButton.Text = "Alle schreiben"
        Me.ParamButtonPanel.Controls.Add(Me.WriteAllButton)
        '
        'ReloadButton
        '
        Me.ReloadButton.Location = New System.Drawing.Point(150, 30)
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Size = New System.Drawing.Size(145, 25)
        Me.ReloadButton.Text = "Neu laden"
        Me.ParamButtonPanel.Controls.Add(Me.ReloadButton)
        '
        'DecoderResetButton
        '
        Me.DecoderResetButton.Location = New System.Drawing.Point(300, 30)
        Me.DecoderResetButton.Name = "DecoderResetButton"
        Me.DecoderResetButton.Size = New System.Drawing.Size(145, 25)
        Me.DecoderResetButton.Text = "Werkseinstellung"
        Me.ParamButtonPanel.Controls.Add(Me.DecoderResetButton)
        '
        'ShowManualButton
        '
        Me.ShowManualButton.Location = New System.Drawing.Point(340, 455)
        Me.ShowManualButton.Name = "ShowManualButton"
        Me.ShowManualButton.Size = New System.Drawing.Size(145, 25)
        Me.ShowManualButton.Text = "Anleitung"
        Me.ShowManualButton.Visible = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.ShowManualButton)
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(490, 455)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(145, 25)
        Me.CancelButton.Text = "Abbrechen"
        Me.CancelButton.Enabled = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.CancelButton)
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Location = New System.Drawing.Point(340, 490)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(450, 60)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonPanel1)
        '
        'EditParamsButton
        '
        Me.EditParamsButton.Location = New System.Drawing.Point(0, 0)
        Me.EditParamsButton.Name = "EditParamsButton"
        Me.EditParamsButton.Size = New System.Drawing.Size(145, 25)
        Me.EditParamsButton.Text = "Bearbeiten"
        Me.KryptonPanel1.Controls.Add(Me.EditParamsButton)
        '
        'SaveChangesButton
        '
        Me.SaveChangesButton.Location = New System.Drawing.Point(150, 0)
        Me.SaveChangesButton.Name = "SaveChangesButton"
        Me.SaveChangesButton.Size = New System.Drawing.Size(145, 25)
        Me.SaveChangesButton.Text = "Speichern"
        Me.SaveChangesButton.Visible = False
        Me.KryptonPanel1.Controls.Add(Me.SaveChangesButton)
        '
        'CancelEditButton
        '
        Me.CancelEditButton.Location = New System.Drawing.Point(300, 0)
        Me.CancelEditButton.Name = "CancelEditButton"
        Me.CancelEditButton.Size = New System.Drawing.Size(145, 25)
        Me.CancelEditButton.Text = "Verwerfen"
        Me.CancelEditButton.Visible = False
        Me.KryptonPanel1.Controls.Add(Me.CancelEditButton)
        '
        'AddParamButton
        '
        Me.AddParamButton.Location = New System.Drawing.Point(0, 30)
        Me.AddParamButton.Name = "AddParamButton"
        Me.AddParamButton.Size = New System.Drawing.Size(145, 25)
        Me.AddParamButton.Text = "Neu"
        Me.AddParamButton.Visible = False
        Me.KryptonPanel1.Controls.Add(Me.AddParamButton)
        '
        'EditParamButton
        '
        Me.EditParamButton.Location = New System.Drawing.Point(150, 30)
        Me.EditParamButton.Name = "EditParamButton"
        Me.EditParamButton.Size = New System.Drawing.Size(145, 25)
        Me.EditParamButton.Text = "Ändern"
        Me.EditParamButton.Visible = False
        Me.KryptonPanel1.Controls.Add(Me.EditParamButton)
        '
        'DeleteParamButton
        '
        Me.DeleteParamButton.Location = New System.Drawing.Point(300, 30)
        Me.DeleteParamButton.Name = "DeleteParamButton"
        Me.DeleteParamButton.Size = New System.Drawing.Size(145, 25)
        Me.DeleteParamButton.Text = "Löschen"
        Me.DeleteParamButton.Visible = False
        Me.KryptonPanel1.Controls.Add(Me.DeleteParamButton)
        '
        'ProgProgressBar
        '
        Me.ProgProgressBar.Location = New System.Drawing.Point(340, 560)
        Me.ProgProgressBar.Name = "ProgProgressBar"
        Me.ProgProgressBar.Size = New System.Drawing.Size(450, 24)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgProgressBar)
        '
        'ProgStatusTextLabel
        '
        Me.ProgStatusTextLabel.Location = New System.Drawing.Point(340, 590)
        Me.ProgStatusTextLabel.Name = "ProgStatusTextLabel"
        Me.ProgStatusTextLabel.Size = New System.Drawing.Size(380, 20)
        Me.ProgStatusTextLabel.Text = ""
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgStatusTextLabel)
        '
        'ProgStatusPercentLabel
        '
        Me.ProgStatusPercentLabel.Location = New System.Drawing.Point(730, 590)
        Me.ProgStatusPercentLabel.Name = "ProgStatusPercentLabel"
        Me.ProgStatusPercentLabel.Size = New System.Drawing.Size(60, 20)
        Me.ProgStatusPercentLabel.Text = ""
        Me.ProgStatusPercentLabel.Visible = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgStatusPercentLabel)
        '
        'GUIDTextBox
        '
        Me.GUIDTextBox.Location = New System.Drawing.Point(340, 620)
        Me.GUIDTextBox.Name = "GUIDTextBox"
        Me.GUIDTextBox.Size = New System.Drawing.Size(250, 20)
        Me.GUIDTextBox.Visible = False
        Me.KryptonGroup1.Panel.Controls.Add(Me.GUIDTextBox)
        '
        'DecoderDataSet
        '
        Me.DecoderDataSet.DataSetName = "DecoderDataSet"
        '
        'ReadAllBackgroundWorker
        '
        Me.ReadAllBackgroundWorker.WorkerReportsProgress = True
        Me.ReadAllBackgroundWorker.WorkerSupportsCancellation = True
        '
        'ReadBackgroundWorker
        '
        Me.ReadBackgroundWorker.WorkerReportsProgress = True
        Me.ReadBackgroundWorker.WorkerSupportsCancellation = True
        '
        'WriteBackgroundWorker
        '
        Me.WriteBackgroundWorker.WorkerReportsProgress = True
        Me.WriteBackgroundWorker.WorkerSupportsCancellation = True
        '
        'LongReadBackgroundWorker
        '
        Me.LongReadBackgroundWorker.WorkerReportsProgress = True
        Me.LongReadBackgroundWorker.WorkerSupportsCancellation = True
        '
        'LongWriteBackgroundWorker
        '
        Me.LongWriteBackgroundWorker.WorkerReportsProgress = True
        Me.LongWriteBackgroundWorker.WorkerSupportsCancellation = True
        '
        'WriteAllBackgroundWorker
        '
        Me.WriteAllBackgroundWorker.WorkerReportsProgress = True
        Me.WriteAllBackgroundWorker.WorkerSupportsCancellation = True
        '
        'KDCCProgramControlNew
        '
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Name = "KDCCProgramControlNew"
        Me.Size = New System.Drawing.Size(809, 688)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)
        WireHandlers()
    End Sub

End Class
End Namespace
