Imports System.ComponentModel

Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KEditParamDialog
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KEditParamDialog))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.CVNoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SaveChangesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CancelEditButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LetterPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.ParamLetterTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.BitTextBox7 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox6 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitTextBox0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BitLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitCheckBox0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitCheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitDescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitCheckBox2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitCheckBox3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitCheckBox4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitCheckBox5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitCheckBox6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitCheckBox7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BitValueLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BitNoLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ParamCategoryComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.ParamGroupsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DecoderDataSet = New SYNOLIA.DecoderDataSet
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.VisualStyleComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.ParamDisplayTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ParamDescriptionTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ParamNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ParamMaximumNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ParamMinimumNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ParamDefaultValueNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.ValueLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CVTypeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ParamDisplayTypesTableAdapter = New Global.ParamDisplayTypesTableAdapter
        Me.TableAdapterManager = New Global.TableAdapterManager
        Me.ParamGroupsTableAdapter = New Global.ParamGroupsTableAdapter
        Me.ReadOnlyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.LetterPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LetterPanel.SuspendLayout()
        CType(Me.BitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BitPanel.SuspendLayout()
        CType(Me.ParamCategoryComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParamGroupsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecoderDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisualStyleComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParamDisplayTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.ReadOnlyCheckBox)
        Me.KryptonPanel.Controls.Add(Me.CVNoLabel)
        Me.KryptonPanel.Controls.Add(Me.SaveChangesButton)
        Me.KryptonPanel.Controls.Add(Me.CancelEditButton)
        Me.KryptonPanel.Controls.Add(Me.LetterPanel)
        Me.KryptonPanel.Controls.Add(Me.BitPanel)
        Me.KryptonPanel.Controls.Add(Me.ParamCategoryComboBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel.Controls.Add(Me.VisualStyleComboBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel.Controls.Add(Me.ParamDescriptionTextBox)
        Me.KryptonPanel.Controls.Add(Me.ParamNameTextBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Controls.Add(Me.ParamMaximumNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.ParamMinimumNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.ParamDefaultValueNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.ValueLabel)
        Me.KryptonPanel.Controls.Add(Me.CVTypeLabel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(670, 437)
        Me.KryptonPanel.TabIndex = 0
        '
        'CVNoLabel
        '
        Me.CVNoLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CVNoLabel.Location = New System.Drawing.Point(59, 12)
        Me.CVNoLabel.Name = "CVNoLabel"
        Me.CVNoLabel.Size = New System.Drawing.Size(24, 26)
        Me.CVNoLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CVNoLabel.TabIndex = 85
        Me.CVNoLabel.Values.Text = "1"
        '
        'SaveChangesButton
        '
        Me.SaveChangesButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SaveChangesButton.Location = New System.Drawing.Point(368, 403)
        Me.SaveChangesButton.Name = "SaveChangesButton"
        Me.SaveChangesButton.Size = New System.Drawing.Size(142, 25)
        Me.SaveChangesButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveChangesButton.TabIndex = 84
        Me.SaveChangesButton.Values.Text = "Sauvegarder changement"
        '
        'CancelEditButton
        '
        Me.CancelEditButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelEditButton.Location = New System.Drawing.Point(516, 403)
        Me.CancelEditButton.Name = "CancelEditButton"
        Me.CancelEditButton.Size = New System.Drawing.Size(142, 25)
        Me.CancelEditButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelEditButton.TabIndex = 83
        Me.CancelEditButton.Values.Text = "Annuler"
        '
        'LetterPanel
        '
        Me.LetterPanel.Controls.Add(Me.ParamLetterTextBox)
        Me.LetterPanel.Location = New System.Drawing.Point(12, 193)
        Me.LetterPanel.Name = "LetterPanel"
        Me.LetterPanel.Size = New System.Drawing.Size(350, 241)
        Me.LetterPanel.TabIndex = 86
        '
        'ParamLetterTextBox
        '
        Me.ParamLetterTextBox.Location = New System.Drawing.Point(118, 64)
        Me.ParamLetterTextBox.MaxLength = 1
        Me.ParamLetterTextBox.Name = "ParamLetterTextBox"
        Me.ParamLetterTextBox.Size = New System.Drawing.Size(113, 113)
        Me.ParamLetterTextBox.StateCommon.Content.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamLetterTextBox.TabIndex = 0
        Me.ParamLetterTextBox.Text = "A"
        Me.ParamLetterTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ParamLetterTextBox.WordWrap = False
        '
        'BitPanel
        '
        Me.BitPanel.Controls.Add(Me.BitTextBox7)
        Me.BitPanel.Controls.Add(Me.BitTextBox6)
        Me.BitPanel.Controls.Add(Me.BitTextBox5)
        Me.BitPanel.Controls.Add(Me.BitTextBox4)
        Me.BitPanel.Controls.Add(Me.BitTextBox3)
        Me.BitPanel.Controls.Add(Me.BitTextBox2)
        Me.BitPanel.Controls.Add(Me.BitTextBox1)
        Me.BitPanel.Controls.Add(Me.BitTextBox0)
        Me.BitPanel.Controls.Add(Me.BitLabel)
        Me.BitPanel.Controls.Add(Me.BitCheckBox0)
        Me.BitPanel.Controls.Add(Me.BitCheckBox1)
        Me.BitPanel.Controls.Add(Me.BitDescriptionLabel)
        Me.BitPanel.Controls.Add(Me.BitCheckBox2)
        Me.BitPanel.Controls.Add(Me.BitCheckBox3)
        Me.BitPanel.Controls.Add(Me.BitCheckBox4)
        Me.BitPanel.Controls.Add(Me.BitCheckBox5)
        Me.BitPanel.Controls.Add(Me.BitCheckBox6)
        Me.BitPanel.Controls.Add(Me.BitCheckBox7)
        Me.BitPanel.Controls.Add(Me.BitValueLabel)
        Me.BitPanel.Controls.Add(Me.BitNoLabel7)
        Me.BitPanel.Controls.Add(Me.BitNoLabel6)
        Me.BitPanel.Controls.Add(Me.BitNoLabel5)
        Me.BitPanel.Controls.Add(Me.BitNoLabel4)
        Me.BitPanel.Controls.Add(Me.BitNoLabel3)
        Me.BitPanel.Controls.Add(Me.BitNoLabel2)
        Me.BitPanel.Controls.Add(Me.BitNoLabel0)
        Me.BitPanel.Controls.Add(Me.BitNoLabel1)
        Me.BitPanel.Location = New System.Drawing.Point(12, 193)
        Me.BitPanel.Name = "BitPanel"
        Me.BitPanel.Size = New System.Drawing.Size(350, 241)
        Me.BitPanel.TabIndex = 63
        '
        'BitTextBox7
        '
        Me.BitTextBox7.Location = New System.Drawing.Point(72, 210)
        Me.BitTextBox7.Name = "BitTextBox7"
        Me.BitTextBox7.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox7.TabIndex = 68
        '
        'BitTextBox6
        '
        Me.BitTextBox6.Location = New System.Drawing.Point(72, 184)
        Me.BitTextBox6.Name = "BitTextBox6"
        Me.BitTextBox6.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox6.TabIndex = 67
        '
        'BitTextBox5
        '
        Me.BitTextBox5.Location = New System.Drawing.Point(72, 158)
        Me.BitTextBox5.Name = "BitTextBox5"
        Me.BitTextBox5.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox5.TabIndex = 66
        '
        'BitTextBox4
        '
        Me.BitTextBox4.Location = New System.Drawing.Point(72, 132)
        Me.BitTextBox4.Name = "BitTextBox4"
        Me.BitTextBox4.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox4.TabIndex = 65
        '
        'BitTextBox3
        '
        Me.BitTextBox3.Location = New System.Drawing.Point(72, 106)
        Me.BitTextBox3.Name = "BitTextBox3"
        Me.BitTextBox3.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox3.TabIndex = 64
        '
        'BitTextBox2
        '
        Me.BitTextBox2.Location = New System.Drawing.Point(72, 80)
        Me.BitTextBox2.Name = "BitTextBox2"
        Me.BitTextBox2.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox2.TabIndex = 63
        '
        'BitTextBox1
        '
        Me.BitTextBox1.Location = New System.Drawing.Point(72, 54)
        Me.BitTextBox1.Name = "BitTextBox1"
        Me.BitTextBox1.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox1.TabIndex = 62
        '
        'BitTextBox0
        '
        Me.BitTextBox0.Location = New System.Drawing.Point(72, 28)
        Me.BitTextBox0.Name = "BitTextBox0"
        Me.BitTextBox0.Size = New System.Drawing.Size(275, 20)
        Me.BitTextBox0.TabIndex = 61
        '
        'BitLabel
        '
        Me.BitLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitLabel.Location = New System.Drawing.Point(0, 6)
        Me.BitLabel.Name = "BitLabel"
        Me.BitLabel.Size = New System.Drawing.Size(25, 20)
        Me.BitLabel.TabIndex = 28
        Me.BitLabel.Values.Text = "Bit:"
        '
        'BitCheckBox0
        '
        Me.BitCheckBox0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox0.Location = New System.Drawing.Point(23, 28)
        Me.BitCheckBox0.Name = "BitCheckBox0"
        Me.BitCheckBox0.Size = New System.Drawing.Size(30, 20)
        Me.BitCheckBox0.TabIndex = 20
        Me.BitCheckBox0.Text = "1"
        Me.BitCheckBox0.Values.Text = "1"
        '
        'BitCheckBox1
        '
        Me.BitCheckBox1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox1.Location = New System.Drawing.Point(23, 54)
        Me.BitCheckBox1.Name = "BitCheckBox1"
        Me.BitCheckBox1.Size = New System.Drawing.Size(30, 20)
        Me.BitCheckBox1.TabIndex = 21
        Me.BitCheckBox1.Text = "2"
        Me.BitCheckBox1.Values.Text = "2"
        '
        'BitDescriptionLabel
        '
        Me.BitDescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitDescriptionLabel.Location = New System.Drawing.Point(72, 6)
        Me.BitDescriptionLabel.Name = "BitDescriptionLabel"
        Me.BitDescriptionLabel.Size = New System.Drawing.Size(84, 20)
        Me.BitDescriptionLabel.TabIndex = 60
        Me.BitDescriptionLabel.Values.Text = "Valeur :"
        '
        'BitCheckBox2
        '
        Me.BitCheckBox2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox2.Location = New System.Drawing.Point(23, 80)
        Me.BitCheckBox2.Name = "BitCheckBox2"
        Me.BitCheckBox2.Size = New System.Drawing.Size(30, 20)
        Me.BitCheckBox2.TabIndex = 22
        Me.BitCheckBox2.Text = "4"
        Me.BitCheckBox2.Values.Text = "4"
        '
        'BitCheckBox3
        '
        Me.BitCheckBox3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox3.Location = New System.Drawing.Point(23, 106)
        Me.BitCheckBox3.Name = "BitCheckBox3"
        Me.BitCheckBox3.Size = New System.Drawing.Size(30, 20)
        Me.BitCheckBox3.TabIndex = 23
        Me.BitCheckBox3.Text = "8"
        Me.BitCheckBox3.Values.Text = "8"
        '
        'BitCheckBox4
        '
        Me.BitCheckBox4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox4.Location = New System.Drawing.Point(23, 132)
        Me.BitCheckBox4.Name = "BitCheckBox4"
        Me.BitCheckBox4.Size = New System.Drawing.Size(37, 20)
        Me.BitCheckBox4.TabIndex = 24
        Me.BitCheckBox4.Text = "16"
        Me.BitCheckBox4.Values.Text = "16"
        '
        'BitCheckBox5
        '
        Me.BitCheckBox5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox5.Location = New System.Drawing.Point(23, 158)
        Me.BitCheckBox5.Name = "BitCheckBox5"
        Me.BitCheckBox5.Size = New System.Drawing.Size(37, 20)
        Me.BitCheckBox5.TabIndex = 25
        Me.BitCheckBox5.Text = "32"
        Me.BitCheckBox5.Values.Text = "32"
        '
        'BitCheckBox6
        '
        Me.BitCheckBox6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox6.Location = New System.Drawing.Point(23, 184)
        Me.BitCheckBox6.Name = "BitCheckBox6"
        Me.BitCheckBox6.Size = New System.Drawing.Size(37, 20)
        Me.BitCheckBox6.TabIndex = 26
        Me.BitCheckBox6.Text = "64"
        Me.BitCheckBox6.Values.Text = "64"
        '
        'BitCheckBox7
        '
        Me.BitCheckBox7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitCheckBox7.Location = New System.Drawing.Point(23, 210)
        Me.BitCheckBox7.Name = "BitCheckBox7"
        Me.BitCheckBox7.Size = New System.Drawing.Size(43, 20)
        Me.BitCheckBox7.TabIndex = 27
        Me.BitCheckBox7.Text = "128"
        Me.BitCheckBox7.Values.Text = "128"
        '
        'BitValueLabel
        '
        Me.BitValueLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitValueLabel.Location = New System.Drawing.Point(34, 6)
        Me.BitValueLabel.Name = "BitValueLabel"
        Me.BitValueLabel.Size = New System.Drawing.Size(37, 20)
        Me.BitValueLabel.TabIndex = 29
        Me.BitValueLabel.Values.Text = "Valeur"
        '
        'BitNoLabel7
        '
        Me.BitNoLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel7.Location = New System.Drawing.Point(0, 210)
        Me.BitNoLabel7.Name = "BitNoLabel7"
        Me.BitNoLabel7.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel7.TabIndex = 30
        Me.BitNoLabel7.Values.Text = "7"
        '
        'BitNoLabel6
        '
        Me.BitNoLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel6.Location = New System.Drawing.Point(0, 184)
        Me.BitNoLabel6.Name = "BitNoLabel6"
        Me.BitNoLabel6.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel6.TabIndex = 31
        Me.BitNoLabel6.Values.Text = "6"
        '
        'BitNoLabel5
        '
        Me.BitNoLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel5.Location = New System.Drawing.Point(0, 158)
        Me.BitNoLabel5.Name = "BitNoLabel5"
        Me.BitNoLabel5.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel5.TabIndex = 32
        Me.BitNoLabel5.Values.Text = "5"
        '
        'BitNoLabel4
        '
        Me.BitNoLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel4.Location = New System.Drawing.Point(0, 132)
        Me.BitNoLabel4.Name = "BitNoLabel4"
        Me.BitNoLabel4.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel4.TabIndex = 33
        Me.BitNoLabel4.Values.Text = "4"
        '
        'BitNoLabel3
        '
        Me.BitNoLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel3.Location = New System.Drawing.Point(0, 106)
        Me.BitNoLabel3.Name = "BitNoLabel3"
        Me.BitNoLabel3.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel3.TabIndex = 34
        Me.BitNoLabel3.Values.Text = "3"
        '
        'BitNoLabel2
        '
        Me.BitNoLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel2.Location = New System.Drawing.Point(0, 80)
        Me.BitNoLabel2.Name = "BitNoLabel2"
        Me.BitNoLabel2.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel2.TabIndex = 35
        Me.BitNoLabel2.Values.Text = "2"
        '
        'BitNoLabel0
        '
        Me.BitNoLabel0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel0.Location = New System.Drawing.Point(0, 28)
        Me.BitNoLabel0.Name = "BitNoLabel0"
        Me.BitNoLabel0.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel0.TabIndex = 37
        Me.BitNoLabel0.Values.Text = "0"
        '
        'BitNoLabel1
        '
        Me.BitNoLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.BitNoLabel1.Location = New System.Drawing.Point(0, 54)
        Me.BitNoLabel1.Name = "BitNoLabel1"
        Me.BitNoLabel1.Size = New System.Drawing.Size(17, 20)
        Me.BitNoLabel1.TabIndex = 36
        Me.BitNoLabel1.Values.Text = "1"
        '
        'ParamCategoryComboBox
        '
        Me.ParamCategoryComboBox.DataSource = Me.ParamGroupsBindingSource
        Me.ParamCategoryComboBox.DisplayMember = "ParamGroupName"
        Me.ParamCategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCategoryComboBox.DropDownWidth = 185
        Me.ParamCategoryComboBox.Location = New System.Drawing.Point(98, 166)
        Me.ParamCategoryComboBox.Name = "ParamCategoryComboBox"
        Me.ParamCategoryComboBox.Size = New System.Drawing.Size(174, 21)
        Me.ParamCategoryComboBox.TabIndex = 58
        Me.ParamCategoryComboBox.ValueMember = "ParamGroupID"
        '
        'ParamGroupsBindingSource
        '
        Me.ParamGroupsBindingSource.DataMember = "ParamGroups"
        Me.ParamGroupsBindingSource.DataSource = Me.DecoderDataSet
        '
        'DecoderDataSet
        '
        Me.DecoderDataSet.DataSetName = "DecoderDataSet"
        Me.DecoderDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(12, 169)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(61, 16)
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 57
        Me.KryptonLabel6.Values.Text = "Catégorie"
        '
        'VisualStyleComboBox
        '
        Me.VisualStyleComboBox.DataSource = Me.ParamDisplayTypesBindingSource
        Me.VisualStyleComboBox.DisplayMember = "ParamDisplayTypeDesc"
        Me.VisualStyleComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VisualStyleComboBox.DropDownWidth = 185
        Me.VisualStyleComboBox.Location = New System.Drawing.Point(98, 139)
        Me.VisualStyleComboBox.Name = "VisualStyleComboBox"
        Me.VisualStyleComboBox.Size = New System.Drawing.Size(174, 21)
        Me.VisualStyleComboBox.TabIndex = 56
        Me.VisualStyleComboBox.ValueMember = "ParamDisplayTypeID"
        '
        'ParamDisplayTypesBindingSource
        '
        Me.ParamDisplayTypesBindingSource.DataMember = "ParamDisplayTypes"
        Me.ParamDisplayTypesBindingSource.DataSource = Me.DecoderDataSet
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(12, 142)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(70, 16)
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.TabIndex = 55
        Me.KryptonLabel5.Values.Text = "Affichage"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel4.Location = New System.Drawing.Point(284, 45)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(82, 16)
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel4.TabIndex = 54
        Me.KryptonLabel4.Values.Text = "Valeur :"
        '
        'ParamDescriptionTextBox
        '
        Me.ParamDescriptionTextBox.Location = New System.Drawing.Point(368, 42)
        Me.ParamDescriptionTextBox.Multiline = True
        Me.ParamDescriptionTextBox.Name = "ParamDescriptionTextBox"
        Me.ParamDescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ParamDescriptionTextBox.Size = New System.Drawing.Size(290, 355)
        Me.ParamDescriptionTextBox.TabIndex = 53
        '
        'ParamNameTextBox
        '
        Me.ParamNameTextBox.Location = New System.Drawing.Point(368, 16)
        Me.ParamNameTextBox.Name = "ParamNameTextBox"
        Me.ParamNameTextBox.Size = New System.Drawing.Size(290, 20)
        Me.ParamNameTextBox.TabIndex = 27
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel3.Location = New System.Drawing.Point(284, 18)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(78, 16)
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 26
        Me.KryptonLabel3.Values.Text = "Description"
        '
        'ParamMaximumNumericUpDown
        '
        Me.ParamMaximumNumericUpDown.Location = New System.Drawing.Point(98, 98)
        Me.ParamMaximumNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ParamMaximumNumericUpDown.Name = "ParamMaximumNumericUpDown"
        Me.ParamMaximumNumericUpDown.Size = New System.Drawing.Size(51, 22)
        Me.ParamMaximumNumericUpDown.TabIndex = 24
        Me.ParamMaximumNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(12, 101)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(61, 16)
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 25
        Me.KryptonLabel2.Values.Text = "Maximum"
        '
        'ParamMinimumNumericUpDown
        '
        Me.ParamMinimumNumericUpDown.Location = New System.Drawing.Point(98, 70)
        Me.ParamMinimumNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ParamMinimumNumericUpDown.Name = "ParamMinimumNumericUpDown"
        Me.ParamMinimumNumericUpDown.Size = New System.Drawing.Size(51, 22)
        Me.ParamMinimumNumericUpDown.TabIndex = 22
        Me.ParamMinimumNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 73)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(58, 16)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 23
        Me.KryptonLabel1.Values.Text = "Minimum"
        '
        'ParamDefaultValueNumericUpDown
        '
        Me.ParamDefaultValueNumericUpDown.Location = New System.Drawing.Point(98, 42)
        Me.ParamDefaultValueNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ParamDefaultValueNumericUpDown.Name = "ParamDefaultValueNumericUpDown"
        Me.ParamDefaultValueNumericUpDown.Size = New System.Drawing.Size(51, 22)
        Me.ParamDefaultValueNumericUpDown.TabIndex = 20
        Me.ParamDefaultValueNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ValueLabel
        '
        Me.ValueLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ValueLabel.Location = New System.Drawing.Point(12, 45)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(80, 16)
        Me.ValueLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel.TabIndex = 21
        Me.ValueLabel.Values.Text = StringResources.LookupString(1433188680)
        '
        'CVTypeLabel
        '
        Me.CVTypeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.CVTypeLabel.Location = New System.Drawing.Point(12, 12)
        Me.CVTypeLabel.Name = "CVTypeLabel"
        Me.CVTypeLabel.Size = New System.Drawing.Size(41, 26)
        Me.CVTypeLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CVTypeLabel.TabIndex = 18
        Me.CVTypeLabel.Values.Text = "CV"
        '
        'ParamDisplayTypesTableAdapter
        '
        Me.ParamDisplayTypesTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.Connection = Nothing
        Me.TableAdapterManager.ParamDisplayTypesTableAdapter = Me.ParamDisplayTypesTableAdapter
        Me.TableAdapterManager.ParamGroupsTableAdapter = Me.ParamGroupsTableAdapter
        Me.TableAdapterManager.UpdateOrder = Global.TableAdapterManager.ProfileKind.InsertUpdateDelete
        '
        'ParamGroupsTableAdapter
        '
        Me.ParamGroupsTableAdapter.ClearBeforeFill = True
        '
        'ReadOnlyCheckBox
        '
        Me.ReadOnlyCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ReadOnlyCheckBox.Location = New System.Drawing.Point(155, 43)
        Me.ReadOnlyCheckBox.Name = "ReadOnlyCheckBox"
        Me.ReadOnlyCheckBox.Size = New System.Drawing.Size(76, 20)
        Me.ReadOnlyCheckBox.TabIndex = 87
        Me.ReadOnlyCheckBox.Text = "ReadOnly"
        Me.ReadOnlyCheckBox.Values.Text = "ReadOnly"
        '
        'KEditParamDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(670, 437)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KEditParamDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modifier paramètres d'un CV"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.LetterPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LetterPanel.ResumeLayout(False)
        Me.LetterPanel.PerformLayout()
        CType(Me.BitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BitPanel.ResumeLayout(False)
        Me.BitPanel.PerformLayout()
        CType(Me.ParamCategoryComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParamGroupsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecoderDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisualStyleComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParamDisplayTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents CVTypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamMaximumNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamMinimumNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamDefaultValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamDescriptionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VisualStyleComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ParamCategoryComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents BitTextBox7 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox6 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitTextBox0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents BitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitCheckBox0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitCheckBox2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SaveChangesButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelEditButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CVNoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecoderDataSet As SYNOLIA.DecoderDataSet
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesTableAdapter As Global.ParamDisplayTypesTableAdapter
    Friend WithEvents TableAdapterManager As Global.TableAdapterManager
    Friend WithEvents ParamGroupsTableAdapter As Global.ParamGroupsTableAdapter
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LetterPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ParamLetterTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ReadOnlyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
