Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KEditDecoderDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KEditDecoderDialog))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ManufacturerLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SaveChangesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CancelEditButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DecoderDataSet = New DecoderDataSet
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.TableAdapterManager = New DecoderTableAdapterManager
        Me.SX1ProgGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.SX2ProgGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.DCCCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX1CheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX2CheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX2PACheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX2CVCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX1STDCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX1EXTCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX1PACheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SX1CVCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.DCCProgGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.DCCPOMCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.DCCCVCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.DCCRegCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ProductIDNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.VersionNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.RevisionNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.DataFormatComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.SUSICheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonCheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ReloadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.DecoderDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SX1ProgGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SX1ProgGroupBox.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SX1ProgGroupBox.Panel.SuspendLayout()
        Me.SX1ProgGroupBox.SuspendLayout()
        CType(Me.SX2ProgGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SX2ProgGroupBox.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SX2ProgGroupBox.Panel.SuspendLayout()
        Me.SX2ProgGroupBox.SuspendLayout()
        CType(Me.DCCProgGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DCCProgGroupBox.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DCCProgGroupBox.Panel.SuspendLayout()
        Me.DCCProgGroupBox.SuspendLayout()
        CType(Me.DataFormatComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.ReloadButton)
        Me.KryptonPanel.Controls.Add(Me.SUSICheckBox)
        Me.KryptonPanel.Controls.Add(Me.DataFormatComboBox)
        Me.KryptonPanel.Controls.Add(Me.RevisionNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.VersionNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.ProductIDNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.DCCProgGroupBox)
        Me.KryptonPanel.Controls.Add(Me.SX2CheckBox)
        Me.KryptonPanel.Controls.Add(Me.SX1CheckBox)
        Me.KryptonPanel.Controls.Add(Me.DCCCheckBox)
        Me.KryptonPanel.Controls.Add(Me.SX2ProgGroupBox)
        Me.KryptonPanel.Controls.Add(Me.SX1ProgGroupBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.ManufacturerLabel)
        Me.KryptonPanel.Controls.Add(Me.SaveChangesButton)
        Me.KryptonPanel.Controls.Add(Me.CancelEditButton)
        Me.KryptonPanel.Controls.Add(Me.NameTextBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(469, 444)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(61, 16)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 86
        Me.KryptonLabel1.Values.Text = "Manufacturer"
        '
        'ManufacturerLabel
        '
        Me.ManufacturerLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.ManufacturerLabel.Location = New System.Drawing.Point(3, 25)
        Me.ManufacturerLabel.Name = "ManufacturerLabel"
        Me.ManufacturerLabel.Size = New System.Drawing.Size(166, 29)
        Me.ManufacturerLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManufacturerLabel.TabIndex = 85
        Me.ManufacturerLabel.Values.Text = "ManufacturerName"
        '
        'SaveChangesButton
        '
        Me.SaveChangesButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SaveChangesButton.Location = New System.Drawing.Point(159, 414)
        Me.SaveChangesButton.Name = "SaveChangesButton"
        Me.SaveChangesButton.Size = New System.Drawing.Size(150, 25)
        Me.SaveChangesButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.SaveChangesButton.StateCommon.Border.Rounding = 1
        Me.SaveChangesButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveChangesButton.TabIndex = 84
        Me.SaveChangesButton.Values.Text = "OK"
        '
        'CancelEditButton
        '
        Me.CancelEditButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelEditButton.Location = New System.Drawing.Point(315, 414)
        Me.CancelEditButton.Name = "CancelEditButton"
        Me.CancelEditButton.Size = New System.Drawing.Size(150, 25)
        Me.CancelEditButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CancelEditButton.StateCommon.Border.Rounding = 1
        Me.CancelEditButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelEditButton.TabIndex = 83
        Me.CancelEditButton.Values.Text = "Cancel"
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(3, 82)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(462, 28)
        Me.NameTextBox.StateCommon.Content.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.TabIndex = 27
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel3.Location = New System.Drawing.Point(3, 60)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(30, 16)
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 26
        Me.KryptonLabel3.Values.Text = "Name"
        '
        'DecoderDataSet
        '
        Me.DecoderDataSet.DataSetName = "DecoderDataSet"
        Me.DecoderDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.AccessoriesTableAdapter = Nothing
        Me.TableAdapterManager.CVListTableAdapter = Nothing
        Me.TableAdapterManager.DecodersTableAdapter = Nothing
        Me.TableAdapterManager.FunctionsTableAdapter = Nothing
        Me.TableAdapterManager.LocosTableAdapter = Nothing
        Me.TableAdapterManager.ManufacturersTableAdapter = Nothing
        Me.TableAdapterManager.ProfilesTableAdapter = Nothing
        Me.TableAdapterManager.QuestChartsTableAdapter = Nothing
        Me.TableAdapterManager.SoundsTableAdapter = Nothing
        Me.TableAdapterManager.TurnoutsTableAdapter = Nothing
        Me.TableAdapterManager.UpdateSequence = DecoderTableAdapterManager.UpdateOrder.InsertUpdateDelete
        '
        'SX1ProgGroupBox
        '
        Me.SX1ProgGroupBox.Location = New System.Drawing.Point(315, 145)
        Me.SX1ProgGroupBox.Name = "SX1ProgGroupBox"
        '
        'SX1ProgGroupBox.Panel
        '
        Me.SX1ProgGroupBox.Panel.Controls.Add(Me.SX1CVCheckBox)
        Me.SX1ProgGroupBox.Panel.Controls.Add(Me.SX1PACheckBox)
        Me.SX1ProgGroupBox.Panel.Controls.Add(Me.SX1EXTCheckBox)
        Me.SX1ProgGroupBox.Panel.Controls.Add(Me.SX1STDCheckBox)
        Me.SX1ProgGroupBox.Size = New System.Drawing.Size(150, 127)
        CType(Me.SX1ProgGroupBox.StateCommon, ComponentFactory.Krypton.Toolkit.PaletteDoubleRedirect).Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        CType(Me.SX1ProgGroupBox.StateCommon, ComponentFactory.Krypton.Toolkit.PaletteDoubleRedirect).Border.Rounding = 1
        Me.SX1ProgGroupBox.TabIndex = 87
        Me.SX1ProgGroupBox.Text = "SX1 Programming"
        Me.SX1ProgGroupBox.Values.Heading = "SX1 Programming"
        '
        'SX2ProgGroupBox
        '
        Me.SX2ProgGroupBox.Location = New System.Drawing.Point(159, 145)
        Me.SX2ProgGroupBox.Name = "SX2ProgGroupBox"
        '
        'SX2ProgGroupBox.Panel
        '
        Me.SX2ProgGroupBox.Panel.Controls.Add(Me.KryptonCheckBox1)
        Me.SX2ProgGroupBox.Panel.Controls.Add(Me.SX2CVCheckBox)
        Me.SX2ProgGroupBox.Panel.Controls.Add(Me.SX2PACheckBox)
        Me.SX2ProgGroupBox.Size = New System.Drawing.Size(150, 127)
        CType(Me.SX2ProgGroupBox.StateCommon, ComponentFactory.Krypton.Toolkit.PaletteDoubleRedirect).Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        CType(Me.SX2ProgGroupBox.StateCommon, ComponentFactory.Krypton.Toolkit.PaletteDoubleRedirect).Border.Rounding = 1
        Me.SX2ProgGroupBox.TabIndex = 88
        Me.SX2ProgGroupBox.Text = "SX2 Programming"
        Me.SX2ProgGroupBox.Values.Heading = "SX2 Programming"
        '
        'DCCCheckBox
        '
        Me.DCCCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.DCCCheckBox.Location = New System.Drawing.Point(3, 116)
        Me.DCCCheckBox.Name = "DCCCheckBox"
        Me.DCCCheckBox.Size = New System.Drawing.Size(62, 23)
        Me.DCCCheckBox.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCCCheckBox.TabIndex = 89
        Me.DCCCheckBox.Text = "DCC"
        Me.DCCCheckBox.Values.Text = "DCC"
        '
        'SX1CheckBox
        '
        Me.SX1CheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.SX1CheckBox.Location = New System.Drawing.Point(315, 116)
        Me.SX1CheckBox.Name = "SX1CheckBox"
        Me.SX1CheckBox.Size = New System.Drawing.Size(57, 23)
        Me.SX1CheckBox.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SX1CheckBox.TabIndex = 90
        Me.SX1CheckBox.Text = "SX1"
        Me.SX1CheckBox.Values.Text = "SX1"
        '
        'SX2CheckBox
        '
        Me.SX2CheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.SX2CheckBox.Location = New System.Drawing.Point(159, 116)
        Me.SX2CheckBox.Name = "SX2CheckBox"
        Me.SX2CheckBox.Size = New System.Drawing.Size(57, 23)
        Me.SX2CheckBox.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SX2CheckBox.TabIndex = 91
        Me.SX2CheckBox.Text = "SX2"
        Me.SX2CheckBox.Values.Text = "SX2"
        '
        'SX2PACheckBox
        '
        Me.SX2PACheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SX2PACheckBox.Location = New System.Drawing.Point(3, 3)
        Me.SX2PACheckBox.Name = "SX2PACheckBox"
        Me.SX2PACheckBox.Size = New System.Drawing.Size(79, 20)
        Me.SX2PACheckBox.TabIndex = 0
        Me.SX2PACheckBox.Text = "PA"
        Me.SX2PACheckBox.Values.Text = "PA"
        '
        'SX2CVCheckBox
        '
        Me.SX2CVCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SX2CVCheckBox.Location = New System.Drawing.Point(3, 29)
        Me.SX2CVCheckBox.Name = "SX2CVCheckBox"
        Me.SX2CVCheckBox.Size = New System.Drawing.Size(68, 20)
        Me.SX2CVCheckBox.TabIndex = 1
        Me.SX2CVCheckBox.Text = "CV"
        Me.SX2CVCheckBox.Values.Text = "CV"
        '
        'SX1STDCheckBox
        '
        Me.SX1STDCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SX1STDCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.SX1STDCheckBox.Name = "SX1STDCheckBox"
        Me.SX1STDCheckBox.Size = New System.Drawing.Size(73, 20)
        Me.SX1STDCheckBox.TabIndex = 1
        Me.SX1STDCheckBox.Text = "SX1 REG"
        Me.SX1STDCheckBox.Values.Text = "SX1 REG"
        '
        'SX1EXTCheckBox
        '
        Me.SX1EXTCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SX1EXTCheckBox.Location = New System.Drawing.Point(3, 29)
        Me.SX1EXTCheckBox.Name = "SX1EXTCheckBox"
        Me.SX1EXTCheckBox.Size = New System.Drawing.Size(72, 20)
        Me.SX1EXTCheckBox.TabIndex = 2
        Me.SX1EXTCheckBox.Text = "SX1 POM"
        Me.SX1EXTCheckBox.Values.Text = "SX1 POM"
        '
        'SX1PACheckBox
        '
        Me.SX1PACheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SX1PACheckBox.Location = New System.Drawing.Point(3, 55)
        Me.SX1PACheckBox.Name = "SX1PACheckBox"
        Me.SX1PACheckBox.Size = New System.Drawing.Size(79, 20)
        Me.SX1PACheckBox.TabIndex = 3
        Me.SX1PACheckBox.Text = "PA"
        Me.SX1PACheckBox.Values.Text = "PA"
        '
        'SX1CVCheckBox
        '
        Me.SX1CVCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SX1CVCheckBox.Location = New System.Drawing.Point(3, 81)
        Me.SX1CVCheckBox.Name = "SX1CVCheckBox"
        Me.SX1CVCheckBox.Size = New System.Drawing.Size(68, 20)
        Me.SX1CVCheckBox.TabIndex = 4
        Me.SX1CVCheckBox.Text = "CV"
        Me.SX1CVCheckBox.Values.Text = "CV"
        '
        'DCCProgGroupBox
        '
        Me.DCCProgGroupBox.Location = New System.Drawing.Point(3, 145)
        Me.DCCProgGroupBox.Name = "DCCProgGroupBox"
        '
        'DCCProgGroupBox.Panel
        '
        Me.DCCProgGroupBox.Panel.Controls.Add(Me.DCCRegCheckBox)
        Me.DCCProgGroupBox.Panel.Controls.Add(Me.DCCPOMCheckBox)
        Me.DCCProgGroupBox.Panel.Controls.Add(Me.DCCCVCheckBox)
        Me.DCCProgGroupBox.Size = New System.Drawing.Size(150, 127)
        CType(Me.DCCProgGroupBox.StateCommon, ComponentFactory.Krypton.Toolkit.PaletteDoubleRedirect).Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        CType(Me.DCCProgGroupBox.StateCommon, ComponentFactory.Krypton.Toolkit.PaletteDoubleRedirect).Border.Rounding = 1
        Me.DCCProgGroupBox.TabIndex = 92
        Me.DCCProgGroupBox.Text = "DCC Programming"
        Me.DCCProgGroupBox.Values.Heading = "DCC Programming"
        '
        'DCCPOMCheckBox
        '
        Me.DCCPOMCheckBox.Checked = True
        Me.DCCPOMCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DCCPOMCheckBox.Enabled = False
        Me.DCCPOMCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.DCCPOMCheckBox.Location = New System.Drawing.Point(94, 3)
        Me.DCCPOMCheckBox.Name = "DCCPOMCheckBox"
        Me.DCCPOMCheckBox.Size = New System.Drawing.Size(51, 20)
        Me.DCCPOMCheckBox.TabIndex = 1
        Me.DCCPOMCheckBox.Text = "REG"
        Me.DCCPOMCheckBox.Values.Text = "REG"
        Me.DCCPOMCheckBox.Visible = False
        '
        'DCCCVCheckBox
        '
        Me.DCCCVCheckBox.Checked = True
        Me.DCCCVCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DCCCVCheckBox.Enabled = False
        Me.DCCCVCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.DCCCVCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.DCCCVCheckBox.Name = "DCCCVCheckBox"
        Me.DCCCVCheckBox.Size = New System.Drawing.Size(39, 20)
        Me.DCCCVCheckBox.TabIndex = 0
        Me.DCCCVCheckBox.Text = "POM"
        Me.DCCCVCheckBox.Values.Text = "POM"
        '
        'DCCRegCheckBox
        '
        Me.DCCRegCheckBox.Enabled = False
        Me.DCCRegCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.DCCRegCheckBox.Location = New System.Drawing.Point(3, 29)
        Me.DCCRegCheckBox.Name = "DCCRegCheckBox"
        Me.DCCRegCheckBox.Size = New System.Drawing.Size(68, 20)
        Me.DCCRegCheckBox.TabIndex = 2
        Me.DCCRegCheckBox.Text = "DCC CV"
        Me.DCCRegCheckBox.Values.Text = "DCC CV"
        Me.DCCRegCheckBox.Visible = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 278)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel2.TabIndex = 93
        Me.KryptonLabel2.Values.Text = "Product ID"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel4.Location = New System.Drawing.Point(3, 330)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel4.TabIndex = 94
        Me.KryptonLabel4.Values.Text = "Decoder Revision"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(3, 304)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel5.TabIndex = 95
        Me.KryptonLabel5.Values.Text = "Version"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(3, 356)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(144, 20)
        Me.KryptonLabel6.TabIndex = 96
        Me.KryptonLabel6.Values.Text = "Decoder Data Format"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel7.Location = New System.Drawing.Point(3, 383)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(35, 20)
        Me.KryptonLabel7.TabIndex = 97
        Me.KryptonLabel7.Values.Text = "SUSI"
        '
        'ProductIDNumericUpDown
        '
        Me.ProductIDNumericUpDown.Location = New System.Drawing.Point(159, 278)
        Me.ProductIDNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ProductIDNumericUpDown.Name = "ProductIDNumericUpDown"
        Me.ProductIDNumericUpDown.Size = New System.Drawing.Size(40, 22)
        Me.ProductIDNumericUpDown.TabIndex = 98
        Me.ProductIDNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VersionNumericUpDown
        '
        Me.VersionNumericUpDown.Location = New System.Drawing.Point(159, 304)
        Me.VersionNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.VersionNumericUpDown.Name = "VersionNumericUpDown"
        Me.VersionNumericUpDown.Size = New System.Drawing.Size(40, 22)
        Me.VersionNumericUpDown.TabIndex = 99
        Me.VersionNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RevisionNumericUpDown
        '
        Me.RevisionNumericUpDown.Location = New System.Drawing.Point(159, 330)
        Me.RevisionNumericUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.RevisionNumericUpDown.Name = "RevisionNumericUpDown"
        Me.RevisionNumericUpDown.Size = New System.Drawing.Size(40, 22)
        Me.RevisionNumericUpDown.TabIndex = 100
        Me.RevisionNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DataFormatComboBox
        '
        Me.DataFormatComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataFormatComboBox.DropDownWidth = 57
        Me.DataFormatComboBox.Items.AddRange(New Object() {"DCC", "SX2", "SX1"})
        Me.DataFormatComboBox.Location = New System.Drawing.Point(159, 356)
        Me.DataFormatComboBox.Name = "DataFormatComboBox"
        Me.DataFormatComboBox.Size = New System.Drawing.Size(57, 21)
        Me.DataFormatComboBox.TabIndex = 101
        Me.DataFormatComboBox.Text = "DCC"
        '
        'SUSICheckBox
        '
        Me.SUSICheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.SUSICheckBox.Location = New System.Drawing.Point(159, 383)
        Me.SUSICheckBox.Name = "SUSICheckBox"
        Me.SUSICheckBox.Size = New System.Drawing.Size(19, 13)
        Me.SUSICheckBox.TabIndex = 102
        Me.SUSICheckBox.Values.Text = ""
        '
        'KryptonCheckBox1
        '
        Me.KryptonCheckBox1.Checked = True
        Me.KryptonCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox1.Enabled = False
        Me.KryptonCheckBox1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonCheckBox1.Location = New System.Drawing.Point(94, 3)
        Me.KryptonCheckBox1.Name = "KryptonCheckBox1"
        Me.KryptonCheckBox1.Size = New System.Drawing.Size(51, 20)
        Me.KryptonCheckBox1.TabIndex = 2
        Me.KryptonCheckBox1.Text = "REG"
        Me.KryptonCheckBox1.Values.Text = "REG"
        Me.KryptonCheckBox1.Visible = False
        '
        'ReloadButton
        '
        Me.ReloadButton.Location = New System.Drawing.Point(3, 414)
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Size = New System.Drawing.Size(150, 25)
        Me.ReloadButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ReloadButton.StateCommon.Border.Rounding = 1
        Me.ReloadButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReloadButton.TabIndex = 103
        Me.ReloadButton.Values.Text = "Reload"
        '
        'KEditDecoderDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(469, 444)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KEditDecoderDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Decoder"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.DecoderDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SX1ProgGroupBox.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SX1ProgGroupBox.Panel.ResumeLayout(False)
        Me.SX1ProgGroupBox.Panel.PerformLayout()
        CType(Me.SX1ProgGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SX1ProgGroupBox.ResumeLayout(False)
        CType(Me.SX2ProgGroupBox.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SX2ProgGroupBox.Panel.ResumeLayout(False)
        Me.SX2ProgGroupBox.Panel.PerformLayout()
        CType(Me.SX2ProgGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SX2ProgGroupBox.ResumeLayout(False)
        CType(Me.DCCProgGroupBox.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DCCProgGroupBox.Panel.ResumeLayout(False)
        Me.DCCProgGroupBox.Panel.PerformLayout()
        CType(Me.DCCProgGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DCCProgGroupBox.ResumeLayout(False)
        CType(Me.DataFormatComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents NameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SaveChangesButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelEditButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DecoderDataSet As DecoderDataSet
    Friend WithEvents TableAdapterManager As DecoderTableAdapterManager
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ManufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SX2CheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX1CheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DCCCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX2ProgGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents SX1ProgGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents DCCProgGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents DCCRegCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DCCPOMCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DCCCVCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX2CVCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX2PACheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX1CVCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX1PACheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX1EXTCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SX1STDCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SUSICheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DataFormatComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents RevisionNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents VersionNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ProductIDNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ReloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
End Namespace
