<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DecoderManagerControl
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
        Me.components = New System.ComponentModel.Container
        Me.DccCheckButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.Sx1CheckButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.Sx2CheckButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.CheckSet = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.InfoButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DetectButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GuidTextBox = New System.Windows.Forms.TextBox
        Me.DecoderTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ManufacturersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DecoderData = New SYNOLIA.DecoderDataSet
        Me.ExportButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ImportButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DeleteDecoderButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.EditDecoderButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CopyFromTemplateButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TypeComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.ManufacturerComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TypeLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ManufacturerLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NavigatorTabs = New AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl(Me.components)
        Me.DccTabPage = New System.Windows.Forms.TabPage
        Me.DccProgramControl = New SYNOLIA.KDCCProgramControlNew
        Me.Sx1TabPage = New System.Windows.Forms.TabPage
        Me.Sx1ProgramControl = New BitFlagEditor
        Me.LocoControl = New DashboardPanel
        Me.DecoderToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ParamCommonNamesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ParamDisplayTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ParamGroupsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ImportDecoderDialog = New System.Windows.Forms.OpenFileDialog
        Me.ExportDecoderDialog = New System.Windows.Forms.SaveFileDialog
        Me.ParamTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ParamBitTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LoadDecoderTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.CheckSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.DecoderTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManufacturersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecoderData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManufacturerComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigatorTabs.SuspendLayout()
        Me.DccTabPage.SuspendLayout()
        Me.Sx1TabPage.SuspendLayout()
        CType(Me.ParamCommonNamesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParamDisplayTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParamGroupsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParamTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParamBitTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoadDecoderTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DccCheckButton
        '
        Me.DccCheckButton.Checked = True
        Me.DccCheckButton.Location = New System.Drawing.Point(580, 3)
        Me.DccCheckButton.Name = "DccCheckButton"
        Me.DccCheckButton.Size = New System.Drawing.Size(51, 23)
        Me.DccCheckButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DccCheckButton.StateCommon.Border.Rounding = 1
        Me.DccCheckButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DccCheckButton.TabIndex = 7
        Me.DccCheckButton.Values.Text = "DCC"
        '
        'Sx1CheckButton
        '
        Me.Sx1CheckButton.Location = New System.Drawing.Point(694, 3)
        Me.Sx1CheckButton.Name = "Sx1CheckButton"
        Me.Sx1CheckButton.Size = New System.Drawing.Size(51, 23)
        Me.Sx1CheckButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Sx1CheckButton.StateCommon.Border.Rounding = 1
        Me.Sx1CheckButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sx1CheckButton.TabIndex = 9
        Me.Sx1CheckButton.Values.Text = "SX1"
        '
        'Sx2CheckButton
        '
        Me.Sx2CheckButton.Location = New System.Drawing.Point(637, 3)
        Me.Sx2CheckButton.Name = "Sx2CheckButton"
        Me.Sx2CheckButton.Size = New System.Drawing.Size(51, 23)
        Me.Sx2CheckButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Sx2CheckButton.StateCommon.Border.Rounding = 1
        Me.Sx2CheckButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sx2CheckButton.TabIndex = 8
        Me.Sx2CheckButton.Values.Text = "SX2"
        '
        'CheckSet
        '
        Me.CheckSet.CheckButtons.Add(Me.DccCheckButton)
        Me.CheckSet.CheckButtons.Add(Me.Sx2CheckButton)
        Me.CheckSet.CheckButtons.Add(Me.Sx1CheckButton)
        Me.CheckSet.CheckedButton = Me.DccCheckButton
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.InfoButton)
        Me.MainPanel.Controls.Add(Me.DetectButton)
        Me.MainPanel.Controls.Add(Me.GuidTextBox)
        Me.MainPanel.Controls.Add(Me.ExportButton)
        Me.MainPanel.Controls.Add(Me.ImportButton)
        Me.MainPanel.Controls.Add(Me.DeleteDecoderButton)
        Me.MainPanel.Controls.Add(Me.EditDecoderButton)
        Me.MainPanel.Controls.Add(Me.CopyFromTemplateButton)
        Me.MainPanel.Controls.Add(Me.TypeComboBox)
        Me.MainPanel.Controls.Add(Me.ManufacturerComboBox)
        Me.MainPanel.Controls.Add(Me.TypeLabel)
        Me.MainPanel.Controls.Add(Me.ManufacturerLabel)
        Me.MainPanel.Controls.Add(Me.NavigatorTabs)
        Me.MainPanel.Controls.Add(Me.LocoControl)
        Me.MainPanel.Controls.Add(Me.DccCheckButton)
        Me.MainPanel.Controls.Add(Me.Sx2CheckButton)
        Me.MainPanel.Controls.Add(Me.Sx1CheckButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1089, 750)
        Me.MainPanel.TabIndex = 13
        '
        'InfoButton
        '
        Me.InfoButton.Location = New System.Drawing.Point(545, 29)
        Me.InfoButton.Name = "InfoButton"
        Me.InfoButton.Size = New System.Drawing.Size(29, 23)
        Me.InfoButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.InfoButton.StateCommon.Border.Rounding = 1
        Me.InfoButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoButton.TabIndex = 87
        Me.DecoderToolTip.SetToolTip(Me.InfoButton, "Informationen über die Codierung des Decoders")
        Me.InfoButton.Values.Text = StringResources.LookupString(1433176426)
        '
        'DetectButton
        '
        Me.DetectButton.Location = New System.Drawing.Point(80, 29)
        Me.DetectButton.Name = "DetectButton"
        Me.DetectButton.Size = New System.Drawing.Size(206, 23)
        Me.DetectButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DetectButton.StateCommon.Border.Rounding = 1
        Me.DetectButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectButton.TabIndex = 86
        Me.DetectButton.Values.Text = "Detect"
        '
        'GuidTextBox
        '
        Me.GuidTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DecoderTableBindingSource, "DecoderTypeId", True))
        Me.GuidTextBox.Enabled = False
        Me.GuidTextBox.Location = New System.Drawing.Point(580, 29)
        Me.GuidTextBox.Name = "GuidTextBox"
        Me.GuidTextBox.Size = New System.Drawing.Size(221, 20)
        Me.GuidTextBox.TabIndex = 85
        Me.GuidTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.GuidTextBox.Visible = False
        '
        'DecoderTableBindingSource
        '
        Me.DecoderTableBindingSource.DataMember = StringResources.LookupString(1433156242)
        Me.DecoderTableBindingSource.DataSource = Me.ManufacturersBindingSource
        '
        'ManufacturersBindingSource
        '
        Me.ManufacturersBindingSource.DataMember = "Manufacturers"
        Me.ManufacturersBindingSource.DataSource = Me.DecoderData
        '
        'DecoderData
        '
        Me.DecoderData.DataSetName = "DecoderDataSet"
        Me.DecoderData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(414, 29)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(29, 23)
        Me.ExportButton.StateCommon.Back.Image = ImageResources2.GetBitmap34()
        Me.ExportButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.ExportButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ExportButton.StateCommon.Border.Rounding = 1
        Me.ExportButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.TabIndex = 84
        Me.DecoderToolTip.SetToolTip(Me.ExportButton, "Decoderdaten exportieren")
        Me.ExportButton.Values.Text = ""
        Me.ExportButton.Visible = False
        '
        'ImportButton
        '
        Me.ImportButton.Location = New System.Drawing.Point(379, 29)
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(29, 23)
        Me.ImportButton.StateCommon.Back.Image = ImageResources2.GetBitmap1()
        Me.ImportButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.ImportButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ImportButton.StateCommon.Border.Rounding = 1
        Me.ImportButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportButton.TabIndex = 83
        Me.DecoderToolTip.SetToolTip(Me.ImportButton, "Programmdatei laden")
        Me.ImportButton.Values.Text = ""
        '
        'DeleteDecoderButton
        '
        Me.DeleteDecoderButton.Location = New System.Drawing.Point(484, 29)
        Me.DeleteDecoderButton.Name = "DeleteDecoderButton"
        Me.DeleteDecoderButton.Size = New System.Drawing.Size(29, 23)
        Me.DeleteDecoderButton.StateCommon.Back.Image = ImageResources2.GetBitmap29()
        Me.DeleteDecoderButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.DeleteDecoderButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DeleteDecoderButton.StateCommon.Border.Rounding = 1
        Me.DeleteDecoderButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteDecoderButton.TabIndex = 82
        Me.DecoderToolTip.SetToolTip(Me.DeleteDecoderButton, StringResources.LookupString(1433176519))
        Me.DeleteDecoderButton.Values.Text = ""
        Me.DeleteDecoderButton.Visible = False
        '
        'EditDecoderButton
        '
        Me.EditDecoderButton.Location = New System.Drawing.Point(449, 29)
        Me.EditDecoderButton.Name = "EditDecoderButton"
        Me.EditDecoderButton.Size = New System.Drawing.Size(29, 23)
        Me.EditDecoderButton.StateCommon.Back.Image = ImageResources2.GetBitmap37()
        Me.EditDecoderButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.EditDecoderButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.EditDecoderButton.StateCommon.Border.Rounding = 1
        Me.EditDecoderButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditDecoderButton.TabIndex = 81
        Me.DecoderToolTip.SetToolTip(Me.EditDecoderButton, StringResources.LookupString(1433176505))
        Me.EditDecoderButton.Values.Text = ""
        Me.EditDecoderButton.Visible = False
        '
        'CopyFromTemplateButton
        '
        Me.CopyFromTemplateButton.Location = New System.Drawing.Point(344, 29)
        Me.CopyFromTemplateButton.Name = "CopyFromTemplateButton"
        Me.CopyFromTemplateButton.Size = New System.Drawing.Size(29, 23)
        Me.CopyFromTemplateButton.StateCommon.Back.Image = ImageResources2.GetBitmap3()
        Me.CopyFromTemplateButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.CopyFromTemplateButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CopyFromTemplateButton.StateCommon.Border.Rounding = 1
        Me.CopyFromTemplateButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyFromTemplateButton.TabIndex = 80
        Me.DecoderToolTip.SetToolTip(Me.CopyFromTemplateButton, StringResources.LookupString(1433165437))
        Me.CopyFromTemplateButton.Values.Text = ""
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DataSource = Me.DecoderTableBindingSource
        Me.TypeComboBox.DisplayMember = "Name"
        Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeComboBox.DropDownWidth = 185
        Me.TypeComboBox.Location = New System.Drawing.Point(344, 3)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(230, 24)
        Me.TypeComboBox.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeComboBox.TabIndex = 17
        Me.TypeComboBox.ValueMember = "DecoderTypeId"
        '
        'ManufacturerComboBox
        '
        Me.ManufacturerComboBox.DataSource = Me.ManufacturersBindingSource
        Me.ManufacturerComboBox.DisplayMember = "Name"
        Me.ManufacturerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ManufacturerComboBox.DropDownWidth = 197
        Me.ManufacturerComboBox.Location = New System.Drawing.Point(80, 3)
        Me.ManufacturerComboBox.Name = "ManufacturerComboBox"
        Me.ManufacturerComboBox.Size = New System.Drawing.Size(206, 24)
        Me.ManufacturerComboBox.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManufacturerComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManufacturerComboBox.TabIndex = 16
        Me.ManufacturerComboBox.ValueMember = "ManufacturerId"
        '
        'TypeLabel
        '
        Me.TypeLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.TypeLabel.Location = New System.Drawing.Point(308, 4)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(32, 20)
        Me.TypeLabel.TabIndex = 15
        Me.TypeLabel.Values.Text = "Typ:"
        '
        'ManufacturerLabel
        '
        Me.ManufacturerLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.ManufacturerLabel.Location = New System.Drawing.Point(4, 4)
        Me.ManufacturerLabel.Name = "ManufacturerLabel"
        Me.ManufacturerLabel.Size = New System.Drawing.Size(67, 20)
        Me.ManufacturerLabel.TabIndex = 14
        Me.ManufacturerLabel.Values.Text = "Hersteller:"
        '
        'NavigatorTabs
        '
        Me.NavigatorTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NavigatorTabs.Controls.Add(Me.DccTabPage)
        Me.NavigatorTabs.Controls.Add(Me.Sx1TabPage)
        Me.NavigatorTabs.DrawBorder = False
        Me.NavigatorTabs.Enabled = False
        Me.NavigatorTabs.Location = New System.Drawing.Point(3, 44)
        Me.NavigatorTabs.Name = "NavigatorTabs"
        Me.NavigatorTabs.SelectedIndex = 0
        Me.NavigatorTabs.Size = New System.Drawing.Size(817, 706)
        Me.NavigatorTabs.TabIndex = 13
        '
        'DccTabPage
        '
        Me.DccTabPage.Controls.Add(Me.DccProgramControl)
        Me.DccTabPage.Location = New System.Drawing.Point(4, 14)
        Me.DccTabPage.Name = "DCC"
        Me.DccTabPage.Size = New System.Drawing.Size(809, 688)
        Me.DccTabPage.TabIndex = 1
        Me.DccTabPage.Text = StringResources.LookupString(1433176616)
        Me.DccTabPage.UseVisualStyleBackColor = True
        '
        'DccProgramControl
        '
        Me.DccProgramControl.AutoSize = True
        Me.DccProgramControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DccProgramControl.Location = New System.Drawing.Point(0, 0)
        Me.DccProgramControl.Name = "DccProgramControl"
        Me.DccProgramControl.Size = New System.Drawing.Size(809, 688)
        Me.DccProgramControl.TabIndex = 7
        '
        'Sx1TabPage
        '
        Me.Sx1TabPage.Controls.Add(Me.Sx1ProgramControl)
        Me.Sx1TabPage.Location = New System.Drawing.Point(4, 14)
        Me.Sx1TabPage.Name = "SX1"
        Me.Sx1TabPage.Size = New System.Drawing.Size(809, 688)
        Me.Sx1TabPage.TabIndex = 0
        Me.Sx1TabPage.Text = "SX1"
        Me.Sx1TabPage.UseVisualStyleBackColor = True
        '
        'Sx1ProgramControl
        '
        Me.Sx1ProgramControl.AutoSize = True
        Me.Sx1ProgramControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sx1ProgramControl.Location = New System.Drawing.Point(0, 0)
        Me.Sx1ProgramControl.Name = "Sx1ProgramControl"
        Me.Sx1ProgramControl.Size = New System.Drawing.Size(809, 688)
        Me.Sx1ProgramControl.TabIndex = 0
        '
        'LocoControl
        '
        Me.LocoControl.CausesValidation = False
        Me.LocoControl.Location = New System.Drawing.Point(822, 4)
        Me.LocoControl.SetSelectedValue(0)
        Me.LocoControl.Margin = New System.Windows.Forms.Padding(0)
        Me.LocoControl.Name = "LocoControl"
        Me.LocoControl.SetIsFlagged(True)
        Me.LocoControl.SetOwnerId(999)
        Me.LocoControl.Size = New System.Drawing.Size(205, 333)
        Me.LocoControl.TabIndex = 12
        '
        'ParamCommonNamesBindingSource
        '
        Me.ParamCommonNamesBindingSource.DataMember = "ParamCommonNames"
        Me.ParamCommonNamesBindingSource.DataSource = Me.DecoderData
        '
        'ParamDisplayTypesBindingSource
        '
        Me.ParamDisplayTypesBindingSource.DataMember = "ParamDisplayTypes"
        Me.ParamDisplayTypesBindingSource.DataSource = Me.DecoderData
        '
        'ParamGroupsBindingSource
        '
        Me.ParamGroupsBindingSource.DataMember = "ParamGroups"
        Me.ParamGroupsBindingSource.DataSource = Me.DecoderData
        '
        'ImportDecoderDialog
        '
        Me.ImportDecoderDialog.DefaultExt = "*.dec"
        Me.ImportDecoderDialog.Filter = "Decodermerkmale|*.dec"
        Me.ImportDecoderDialog.SupportMultiDottedExtensions = True
        Me.ImportDecoderDialog.Title = "Programmdatei laden"
        '
        'ExportDecoderDialog
        '
        Me.ExportDecoderDialog.DefaultExt = "*.dec"
        Me.ExportDecoderDialog.Filter = "Decodermerkmale|*.dec"
        Me.ExportDecoderDialog.Title = "Decoderdaten exportieren"
        '
        'ParamTableBindingSource
        '
        Me.ParamTableBindingSource.DataMember = StringResources.LookupString(1433156430)
        Me.ParamTableBindingSource.DataSource = Me.DecoderTableBindingSource
        '
        'ParamBitTableBindingSource
        '
        Me.ParamBitTableBindingSource.DataMember = StringResources.LookupString(1433156807)
        Me.ParamBitTableBindingSource.DataSource = Me.ParamTableBindingSource
        '
        'LoadDecoderTableBindingSource
        '
        Me.LoadDecoderTableBindingSource.DataMember = "Decoder"
        Me.LoadDecoderTableBindingSource.DataSource = Me.DecoderData
        '
        'DecoderManagerControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MainPanel)
        Me.Name = "DecoderManagerControl"
        Me.Size = New System.Drawing.Size(1089, 750)
        CType(Me.CheckSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.DecoderTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManufacturersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecoderData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManufacturerComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigatorTabs.ResumeLayout(False)
        Me.DccTabPage.ResumeLayout(False)
        Me.DccTabPage.PerformLayout()
        Me.Sx1TabPage.ResumeLayout(False)
        Me.Sx1TabPage.PerformLayout()
        CType(Me.ParamCommonNamesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParamDisplayTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParamGroupsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParamTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParamBitTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoadDecoderTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DccCheckButton As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents Sx1CheckButton As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents Sx2CheckButton As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckSet As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents NavigatorTabs As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
    Friend WithEvents Sx1TabPage As System.Windows.Forms.TabPage
    Friend WithEvents DccTabPage As System.Windows.Forms.TabPage
    Friend WithEvents DccProgramControl As SYNOLIA.KDCCProgramControlNew
    Friend WithEvents Sx1ProgramControl As BitFlagEditor
    Friend WithEvents LocoControl As DashboardPanel
    Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ManufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DecoderData As SYNOLIA.DecoderDataSet
    Friend WithEvents TypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ManufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents TypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ManufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CopyFromTemplateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents EditDecoderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DeleteDecoderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DecoderToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ExportButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ImportButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ImportDecoderDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ExportDecoderDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ParamTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GuidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DetectButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents InfoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LoadDecoderTableBindingSource As System.Windows.Forms.BindingSource
End Class
