Partial Public NotInheritable Class CapabilityPickerPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents FirstButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Docked to fill the control and sized to match it at 646 by 384; with AutoScaleMode set to
    ''' None, every child position below is in fixed pixels.
    ''' </summary>
    Friend WithEvents MainPanel As Global.ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ResetButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ApplyButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' The inner panel scrolls automatically, so controls placed below its 208-pixel height stay
    ''' reachable.
    ''' </summary>
    Friend WithEvents DetailsGroup As Global.ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents Label13 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' No data source or items are set on this combo here, so it starts empty; DropDownList stops
    ''' the user from typing a value in.
    ''' </summary>
    Friend WithEvents UnitCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' Holds five fixed items taken from string resources, and DropDownList limits the choice to
    ''' exactly those.
    ''' </summary>
    Friend WithEvents PresetCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' The count accepts 1 to 10239 and starts at 1, so zero is never a valid count.
    ''' </summary>
    Friend WithEvents CountUpDown As Global.ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' The delay starts disabled, with a range of 1 to 9999.
    ''' </summary>
    Friend WithEvents DelayUpDown As Global.ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' This label and TypeCombo both start hidden, so only code that sets Visible shows them.
    ''' </summary>
    Friend WithEvents Label8 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TypeCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' Starts both disabled and hidden, so it must be shown and enabled before the user can toggle
    ''' it.
    ''' </summary>
    Friend WithEvents ActiveCheck As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label9 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label10 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' MaxLength 12 only limits typing; text set from code is not cut to that length.
    ''' </summary>
    Friend WithEvents NameBox As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    ''' <summary>
    ''' Starts hidden, like the other checkbox in DetailsGroup.
    ''' </summary>
    Friend WithEvents AutoCheck As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label11 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label12 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Holds the binding-driven combos and the read-only size fields, and scrolls the same way
    ''' DetailsGroup does.
    ''' </summary>
    Friend WithEvents OptionsGroup As Global.ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    ''' <summary>
    ''' Starts hidden, and uses the same DisplayMember and ValueMember as FormatCombo, so both show
    ''' and return the same columns of the decoder table.
    ''' </summary>
    Friend WithEvents ListCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' This uses the same DataSet and DataMember as DecoderBindingSource but keeps its own current
    ''' row, so ListCombo and FormatCombo select independently.
    ''' </summary>
    Friend WithEvents ListBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Five binding sources point straight at this DataSet: ListBindingSource,
    ''' DecoderBindingSource, ChannelBindingSource, FormatBindingSource and
    ''' PresetSourceBindingSource. The DataSet serializes with its schema included.
    ''' </summary>
    Friend WithEvents DecoderData As SYNOLIA.DecoderDataSet
    Friend WithEvents EnableCheck As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' Bound to DecoderBindingSource, so picking an item moves that source's current row and,
    ''' through RangeBindingSource, changes what SizeCombo lists.
    ''' </summary>
    Friend WithEvents FormatCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents DecoderBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Holds three fixed resource strings rather than a data source, so ChannelBindingSource does
    ''' not feed it.
    ''' </summary>
    Friend WithEvents ChannelCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label1 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Read-only, like HeightBox and OffsetBox, so only code can change their text.
    ''' </summary>
    Friend WithEvents WidthBox As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    ''' <summary>
    ''' Shares its DisplayMember with FormatCombo but uses a different ValueMember, so SelectedValue
    ''' here comes from another column.
    ''' </summary>
    Friend WithEvents SizeCombo As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' This source hangs off DecoderBindingSource, not DecoderData, and UnitBindingSource hangs off
    ''' this one. Moving the decoder row refilters SizeCombo and every source further down the
    ''' chain.
    ''' </summary>
    Friend WithEvents RangeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label4 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HeightBox As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label5 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OffsetBox As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label6 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Anchored top and right, so it keeps its distance from the right edge if the control is
    ''' resized; it starts hidden.
    ''' </summary>
    Friend WithEvents TitleLabel As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents StatusLabel As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Uses the same colour for StartColor and EndColor.
    ''' </summary>
    Friend WithEvents ProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents FourthButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' The only button that starts hidden.
    ''' </summary>
    Friend WithEvents ThirdButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SecondButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FilterBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' FilterBindingSource, SourceBindingSource and PresetBindingSource all bind to this DataSet,
    ''' each through its own DataMember.
    ''' </summary>
    Friend WithEvents BelrebexData As SYNOLIA.BELREBEXDataDataSet
    ''' <summary>
    ''' All three workers report progress and accept cancellation, but a cancel only stops work if
    ''' DoWork polls CancellationPending.
    ''' </summary>
    Friend WithEvents Worker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SecondWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThirdWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' This adapter clears its table before each fill, so a fill replaces rows instead of adding to
    ''' them. ConfigModel and ColorInfo behave the same way.
    ''' </summary>
    Friend WithEvents DataLoader As LocoDecoderAdapter
    ''' <summary>
    ''' Only the decoder adapter is set, so a save through this manager writes that table alone:
    ''' inserts first, then updates, then deletes. No backup copy of the DataSet is kept.
    ''' </summary>
    Friend WithEvents FilterModel As TableAdapterManager3
    Friend WithEvents SourceBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ConfigModel As LocoUserDataTableAdapter
    Friend WithEvents PresetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ColorInfo As LocoValueAdapter
    Friend WithEvents UnitBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Sits at the end of the chain that runs DecoderBindingSource, RangeBindingSource,
    ''' UnitBindingSource and then this source; no control in this layout binds to it or to
    ''' UnitBindingSource.
    ''' </summary>
    Friend WithEvents TypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ChannelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FormatBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PresetSourceBindingSource As System.Windows.Forms.BindingSource

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.FirstButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ApplyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DetailsGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Label13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.UnitCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.PresetCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.CountUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.DelayUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TypeCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ActiveCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NameBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.AutoCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OptionsGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.ListCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ListBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.DecoderData = New SYNOLIA.DecoderDataSet()
        Me.EnableCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.FormatCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.DecoderBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ChannelCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.WidthBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.SizeCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.RangeBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.HeightBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OffsetBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TitleLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.FourthButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ThirdButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SecondButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FilterBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.BelrebexData = New SYNOLIA.BELREBEXDataDataSet()
        Me.Worker = New System.ComponentModel.BackgroundWorker()
        Me.SecondWorker = New System.ComponentModel.BackgroundWorker()
        Me.ThirdWorker = New System.ComponentModel.BackgroundWorker()
        Me.DataLoader = New LocoDecoderAdapter()
        Me.FilterModel = New TableAdapterManager3()
        Me.SourceBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ConfigModel = New LocoUserDataTableAdapter()
        Me.PresetBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ColorInfo = New LocoValueAdapter()
        Me.UnitBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.TypeBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ChannelBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.FormatBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.PresetSourceBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.DetailsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailsGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsGroup.Panel.SuspendLayout()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.UnitCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptionsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptionsGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.Panel.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        CType(Me.ListCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecoderData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormatCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecoderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RangeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelrebexData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SourceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormatBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetSourceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.FirstButton.Location = New System.Drawing.Point(3, 311)
        Me.FirstButton.Name = StringResources.LookupString(1433173654)
        Me.FirstButton.Size = New System.Drawing.Size(313, 30)
        Me.FirstButton.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.FirstButton.StateCommon.Border.Rounding = 1
        Me.FirstButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstButton.TabIndex = 22
        Me.FirstButton.Values.Text = StringResources.LookupString(1433173884)
        Me.MainPanel.Controls.Add(Me.ResetButton)
        Me.MainPanel.Controls.Add(Me.ApplyButton)
        Me.MainPanel.Controls.Add(Me.DetailsGroup)
        Me.MainPanel.Controls.Add(Me.OptionsGroup)
        Me.MainPanel.Controls.Add(Me.TitleLabel)
        Me.MainPanel.Controls.Add(Me.StatusLabel)
        Me.MainPanel.Controls.Add(Me.ProgressBar)
        Me.MainPanel.Controls.Add(Me.FourthButton)
        Me.MainPanel.Controls.Add(Me.ThirdButton)
        Me.MainPanel.Controls.Add(Me.SecondButton)
        Me.MainPanel.Controls.Add(Me.FirstButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = StringResources.LookupString(1433171140)
        Me.MainPanel.Size = New System.Drawing.Size(646, 384)
        Me.MainPanel.TabIndex = 0
        Me.ResetButton.Location = New System.Drawing.Point(322, 347)
        Me.ResetButton.Name = StringResources.LookupString(1433145509)
        Me.ResetButton.Size = New System.Drawing.Size(320, 30)
        Me.ResetButton.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.ResetButton.StateCommon.Border.Rounding = 1
        Me.ResetButton.TabIndex = 68
        Me.ResetButton.Values.Text = StringResources.LookupString(1433173829)
        Me.ApplyButton.Location = New System.Drawing.Point(3, 275)
        Me.ApplyButton.Name = StringResources.LookupString(1433173820)
        Me.ApplyButton.Size = New System.Drawing.Size(313, 30)
        Me.ApplyButton.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.ApplyButton.StateCommon.Border.Rounding = 1
        Me.ApplyButton.TabIndex = 67
        Me.ApplyButton.Values.Text = StringResources.LookupString(1433173769)
        Me.DetailsGroup.Location = New System.Drawing.Point(322, 4)
        Me.DetailsGroup.Name = StringResources.LookupString(1433173776)
        Me.DetailsGroup.Panel.AutoScroll = True
        Me.DetailsGroup.Panel.Controls.Add(Me.Label13)
        Me.DetailsGroup.Panel.Controls.Add(Me.UnitCombo)
        Me.DetailsGroup.Panel.Controls.Add(Me.PresetCombo)
        Me.DetailsGroup.Panel.Controls.Add(Me.CountUpDown)
        Me.DetailsGroup.Panel.Controls.Add(Me.DelayUpDown)
        Me.DetailsGroup.Panel.Controls.Add(Me.Label8)
        Me.DetailsGroup.Panel.Controls.Add(Me.TypeCombo)
        Me.DetailsGroup.Panel.Controls.Add(Me.ActiveCheck)
        Me.DetailsGroup.Panel.Controls.Add(Me.Label9)
        Me.DetailsGroup.Panel.Controls.Add(Me.Label10)
        Me.DetailsGroup.Panel.Controls.Add(Me.NameBox)
        Me.DetailsGroup.Panel.Controls.Add(Me.AutoCheck)
        Me.DetailsGroup.Panel.Controls.Add(Me.Label11)
        Me.DetailsGroup.Panel.Controls.Add(Me.Label12)
        Me.DetailsGroup.Size = New System.Drawing.Size(320, 208)
        Me.DetailsGroup.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.DetailsGroup.StateCommon.Border.Rounding = 1
        Me.DetailsGroup.TabIndex = 66
        Me.DetailsGroup.Text = StringResources.LookupString(1433174007)
        Me.DetailsGroup.Values.Heading = StringResources.LookupString(1433174007)
        Me.Label13.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label13.Location = New System.Drawing.Point(3, 30)
        Me.Label13.Name = StringResources.LookupString(1433146368)
        Me.Label13.Size = New System.Drawing.Size(51, 20)
        Me.Label13.TabIndex = 51
        Me.Label13.Values.Text = StringResources.LookupString(1433173983)
        Me.UnitCombo.AlwaysActive = False
        Me.UnitCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.UnitCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.UnitCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UnitCombo.DropDownWidth = 68
        Me.UnitCombo.Location = New System.Drawing.Point(232, 76)
        Me.UnitCombo.Name = StringResources.LookupString(1433173969)
        Me.UnitCombo.Size = New System.Drawing.Size(68, 20)
        Me.UnitCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.UnitCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.UnitCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitCombo.TabIndex = 26
        Me.PresetCombo.AlwaysActive = False
        Me.PresetCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PresetCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.PresetCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PresetCombo.DropDownWidth = 156
        Me.PresetCombo.Items.AddRange(New Object() {StringResources.LookupString(1433173920), StringResources.LookupString(1433173902), StringResources.LookupString(1433173916), StringResources.LookupString(1433165922), StringResources.LookupString(1433165896)})
        Me.PresetCombo.Location = New System.Drawing.Point(70, 76)
        Me.PresetCombo.Name = StringResources.LookupString(1433165908)
        Me.PresetCombo.Size = New System.Drawing.Size(156, 20)
        Me.PresetCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.PresetCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.PresetCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCombo.TabIndex = 25
        Me.CountUpDown.Location = New System.Drawing.Point(3, 74)
        Me.CountUpDown.Maximum = New Decimal(New Integer() {10239, 0, 0, 0})
        Me.CountUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CountUpDown.Name = StringResources.LookupString(1433165887)
        Me.CountUpDown.Size = New System.Drawing.Size(61, 22)
        Me.CountUpDown.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.CountUpDown.StateCommon.Border.Rounding = 1
        Me.CountUpDown.TabIndex = 24
        Me.CountUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CountUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DelayUpDown.Enabled = False
        Me.DelayUpDown.Location = New System.Drawing.Point(70, 28)
        Me.DelayUpDown.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.DelayUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DelayUpDown.Name = StringResources.LookupString(1433165828)
        Me.DelayUpDown.Size = New System.Drawing.Size(61, 22)
        Me.DelayUpDown.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.DelayUpDown.StateCommon.Border.Rounding = 1
        Me.DelayUpDown.TabIndex = 50
        Me.DelayUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DelayUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label8.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label8.Location = New System.Drawing.Point(129, 103)
        Me.Label8.Name = StringResources.LookupString(1433166058)
        Me.Label8.Size = New System.Drawing.Size(97, 20)
        Me.Label8.TabIndex = 49
        Me.Label8.Values.Text = StringResources.LookupString(1433166070)
        Me.Label8.Visible = False
        Me.TypeCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.TypeCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.TypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeCombo.DropDownWidth = 68
        Me.TypeCombo.Location = New System.Drawing.Point(232, 102)
        Me.TypeCombo.Name = StringResources.LookupString(1433166017)
        Me.TypeCombo.Size = New System.Drawing.Size(68, 20)
        Me.TypeCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.TypeCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.TypeCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCombo.TabIndex = 48
        Me.TypeCombo.Visible = False
        Me.ActiveCheck.Enabled = False
        Me.ActiveCheck.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.ActiveCheck.Location = New System.Drawing.Point(3, 150)
        Me.ActiveCheck.Name = StringResources.LookupString(1433165994)
        Me.ActiveCheck.Size = New System.Drawing.Size(236, 20)
        Me.ActiveCheck.TabIndex = 47
        Me.ActiveCheck.Text = StringResources.LookupString(1433166007)
        Me.ActiveCheck.Values.Text = StringResources.LookupString(1433166007)
        Me.ActiveCheck.Visible = False
        Me.Label9.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label9.Location = New System.Drawing.Point(3, 56)
        Me.Label9.Name = StringResources.LookupString(1433166188)
        Me.Label9.Size = New System.Drawing.Size(53, 20)
        Me.Label9.TabIndex = 23
        Me.Label9.Values.Text = StringResources.LookupString(1433155608)
        Me.Label10.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label10.Location = New System.Drawing.Point(3, 3)
        Me.Label10.Name = StringResources.LookupString(1433166199)
        Me.Label10.Size = New System.Drawing.Size(43, 20)
        Me.Label10.TabIndex = 46
        Me.Label10.Values.Text = StringResources.LookupString(1433155292)
        Me.NameBox.Location = New System.Drawing.Point(70, 3)
        Me.NameBox.MaxLength = 12
        Me.NameBox.Name = StringResources.LookupString(1433166147)
        Me.NameBox.Size = New System.Drawing.Size(156, 19)
        Me.NameBox.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.NameBox.StateCommon.Border.Rounding = 1
        Me.NameBox.StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameBox.TabIndex = 45
        Me.AutoCheck.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.AutoCheck.Location = New System.Drawing.Point(3, 127)
        Me.AutoCheck.Name = StringResources.LookupString(1433166125)
        Me.AutoCheck.Size = New System.Drawing.Size(121, 20)
        Me.AutoCheck.TabIndex = 27
        Me.AutoCheck.Text = StringResources.LookupString(1433166137)
        Me.AutoCheck.Values.Text = StringResources.LookupString(1433166137)
        Me.AutoCheck.Visible = False
        Me.Label11.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label11.Location = New System.Drawing.Point(232, 56)
        Me.Label11.Name = StringResources.LookupString(1433166081)
        Me.Label11.Size = New System.Drawing.Size(68, 20)
        Me.Label11.TabIndex = 29
        Me.Label11.Values.Text = StringResources.LookupString(1433166316)
        Me.Label12.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label12.Location = New System.Drawing.Point(70, 56)
        Me.Label12.Name = StringResources.LookupString(1433166331)
        Me.Label12.Size = New System.Drawing.Size(80, 20)
        Me.Label12.TabIndex = 28
        Me.Label12.Values.Text = StringResources.LookupString(1433166278)
        Me.OptionsGroup.Location = New System.Drawing.Point(3, 4)
        Me.OptionsGroup.Name = StringResources.LookupString(1433166292)
        Me.OptionsGroup.Panel.AutoScroll = True
        Me.OptionsGroup.Panel.Controls.Add(Me.ListCombo)
        Me.OptionsGroup.Panel.Controls.Add(Me.EnableCheck)
        Me.OptionsGroup.Panel.Controls.Add(Me.FormatCombo)
        Me.OptionsGroup.Panel.Controls.Add(Me.ChannelCombo)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label1)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label2)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label3)
        Me.OptionsGroup.Panel.Controls.Add(Me.OffsetBox)
        Me.OptionsGroup.Panel.Controls.Add(Me.SizeCombo)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label4)
        Me.OptionsGroup.Panel.Controls.Add(Me.HeightBox)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label5)
        Me.OptionsGroup.Panel.Controls.Add(Me.WidthBox)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label6)
        Me.OptionsGroup.Panel.Controls.Add(Me.Label7)
        Me.OptionsGroup.Size = New System.Drawing.Size(313, 208)
        Me.OptionsGroup.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.OptionsGroup.StateCommon.Border.Rounding = 1
        Me.OptionsGroup.TabIndex = 65
        Me.OptionsGroup.Text = StringResources.LookupString(1433166241)
        Me.OptionsGroup.Values.Heading = StringResources.LookupString(1433166241)
        Me.ListCombo.AlwaysActive = False
        Me.ListCombo.DataSource = Me.ListBindingSource
        Me.ListCombo.DisplayMember = StringResources.LookupString(1433155292)
        Me.ListCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.ListCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.ListCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListCombo.DropDownWidth = 166
        Me.ListCombo.Location = New System.Drawing.Point(105, 123)
        Me.ListCombo.Name = StringResources.LookupString(1433166223)
        Me.ListCombo.Size = New System.Drawing.Size(185, 20)
        Me.ListCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.ListCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.ListCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCombo.TabIndex = 52
        Me.ListCombo.ValueMember = StringResources.LookupString(1433156550)
        Me.ListCombo.Visible = False
        Me.ListBindingSource.DataMember = StringResources.LookupString(1433156602)
        Me.ListBindingSource.DataSource = Me.DecoderData
        Me.DecoderData.DataSetName = StringResources.LookupString(1433157432)
        Me.DecoderData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.EnableCheck.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.EnableCheck.Location = New System.Drawing.Point(191, 94)
        Me.EnableCheck.Name = StringResources.LookupString(1433166227)
        Me.EnableCheck.Size = New System.Drawing.Size(82, 20)
        Me.EnableCheck.TabIndex = 51
        Me.EnableCheck.Text = StringResources.LookupString(1433166432)
        Me.EnableCheck.Values.Text = StringResources.LookupString(1433166432)
        Me.FormatCombo.AlwaysActive = False
        Me.FormatCombo.DataSource = Me.DecoderBindingSource
        Me.FormatCombo.DisplayMember = StringResources.LookupString(1433155292)
        Me.FormatCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.FormatCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.FormatCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FormatCombo.DropDownWidth = 166
        Me.FormatCombo.Location = New System.Drawing.Point(105, 35)
        Me.FormatCombo.Name = StringResources.LookupString(1433166448)
        Me.FormatCombo.Size = New System.Drawing.Size(185, 20)
        Me.FormatCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.FormatCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.FormatCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatCombo.TabIndex = 50
        Me.FormatCombo.ValueMember = StringResources.LookupString(1433156550)
        Me.DecoderBindingSource.DataMember = StringResources.LookupString(1433156602)
        Me.DecoderBindingSource.DataSource = Me.DecoderData
        Me.ChannelCombo.AlwaysActive = False
        Me.ChannelCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.ChannelCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.ChannelCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChannelCombo.DropDownWidth = 166
        Me.ChannelCombo.Items.AddRange(New Object() {StringResources.LookupString(1433166421), StringResources.LookupString(1433166375), StringResources.LookupString(1433166393)})
        Me.ChannelCombo.Location = New System.Drawing.Point(105, 94)
        Me.ChannelCombo.Name = StringResources.LookupString(1433166347)
        Me.ChannelCombo.Size = New System.Drawing.Size(80, 20)
        Me.ChannelCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.ChannelCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.ChannelCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChannelCombo.TabIndex = 49
        Me.Label1.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label1.Location = New System.Drawing.Point(13, 38)
        Me.Label1.Name = StringResources.LookupString(1433145361)
        Me.Label1.Size = New System.Drawing.Size(63, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Values.Text = StringResources.LookupString(1433166360)
        Me.Label2.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label2.Location = New System.Drawing.Point(13, 9)
        Me.Label2.Name = StringResources.LookupString(1433171985)
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 48
        Me.Label2.Values.Text = StringResources.LookupString(1433155302)
        Me.Label3.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label3.Location = New System.Drawing.Point(177, 67)
        Me.Label3.Name = StringResources.LookupString(1433145395)
        Me.Label3.Size = New System.Drawing.Size(51, 20)
        Me.Label3.TabIndex = 32
        Me.Label3.Values.Text = StringResources.LookupString(1433160174)
        Me.OffsetBox.Location = New System.Drawing.Point(105, 153)
        Me.OffsetBox.Name = StringResources.LookupString(1433166567)
        Me.OffsetBox.ReadOnly = True
        Me.OffsetBox.Size = New System.Drawing.Size(56, 19)
        Me.OffsetBox.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.OffsetBox.StateCommon.Border.Rounding = 1
        Me.OffsetBox.StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffsetBox.TabIndex = 44
        Me.OffsetBox.Visible = False
        Me.SizeCombo.AlwaysActive = False
        Me.SizeCombo.DataSource = Me.RangeBindingSource
        Me.SizeCombo.DisplayMember = StringResources.LookupString(1433155292)
        Me.SizeCombo.DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.SizeCombo.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.SizeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeCombo.DropDownWidth = 166
        Me.SizeCombo.Location = New System.Drawing.Point(105, 5)
        Me.SizeCombo.Name = StringResources.LookupString(1433166577)
        Me.SizeCombo.Size = New System.Drawing.Size(185, 20)
        Me.SizeCombo.StateCommon.ComboBox.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.SizeCombo.StateCommon.ComboBox.Border.Rounding = 1
        Me.SizeCombo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SizeCombo.TabIndex = 47
        Me.SizeCombo.ValueMember = StringResources.LookupString(1433156091)
        Me.RangeBindingSource.DataMember = StringResources.LookupString(1433156242)
        Me.RangeBindingSource.DataSource = Me.DecoderBindingSource
        Me.Label4.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label4.Location = New System.Drawing.Point(13, 67)
        Me.Label4.Name = StringResources.LookupString(1433166555)
        Me.Label4.Size = New System.Drawing.Size(67, 20)
        Me.Label4.TabIndex = 33
        Me.Label4.Values.Text = StringResources.LookupString(1433166504)
        Me.HeightBox.Location = New System.Drawing.Point(105, 65)
        Me.HeightBox.Name = StringResources.LookupString(1433166518)
        Me.HeightBox.ReadOnly = True
        Me.HeightBox.Size = New System.Drawing.Size(56, 19)
        Me.HeightBox.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.HeightBox.StateCommon.Border.Rounding = 1
        Me.HeightBox.StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeightBox.TabIndex = 39
        Me.Label5.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label5.Location = New System.Drawing.Point(13, 152)
        Me.Label5.Name = StringResources.LookupString(1433166465)
        Me.Label5.Size = New System.Drawing.Size(81, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Values.Text = StringResources.LookupString(1433166701)
        Me.Label5.Visible = False
        Me.WidthBox.Location = New System.Drawing.Point(234, 65)
        Me.WidthBox.Name = StringResources.LookupString(1433145384)
        Me.WidthBox.ReadOnly = True
        Me.WidthBox.Size = New System.Drawing.Size(56, 19)
        Me.WidthBox.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.WidthBox.StateCommon.Border.Rounding = 1
        Me.WidthBox.StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WidthBox.TabIndex = 40
        Me.Label6.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label6.Location = New System.Drawing.Point(13, 94)
        Me.Label6.Name = StringResources.LookupString(1433172394)
        Me.Label6.Size = New System.Drawing.Size(82, 20)
        Me.Label6.TabIndex = 34
        Me.Label6.Values.Text = StringResources.LookupString(1433166714)
        Me.Label7.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.Label7.Location = New System.Drawing.Point(13, 123)
        Me.Label7.Name = StringResources.LookupString(1433166664)
        Me.Label7.Size = New System.Drawing.Size(93, 20)
        Me.Label7.TabIndex = 35
        Me.Label7.Values.Text = StringResources.LookupString(1433166639)
        Me.Label7.Visible = False
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.TitleLabel.Location = New System.Drawing.Point(615, 253)
        Me.TitleLabel.Name = StringResources.LookupString(1433166649)
        Me.TitleLabel.Size = New System.Drawing.Size(27, 16)
        Me.TitleLabel.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.TabIndex = 64
        Me.TitleLabel.Values.Text = StringResources.LookupString(1433166596)
        Me.TitleLabel.Visible = False
        Me.StatusLabel.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.StatusLabel.Location = New System.Drawing.Point(3, 253)
        Me.StatusLabel.Name = StringResources.LookupString(1433166619)
        Me.StatusLabel.Size = New System.Drawing.Size(45, 16)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 63
        Me.StatusLabel.Values.Text = StringResources.LookupString(1433145488)
        Me.ProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBar.EndColor = System.Drawing.Color.FromArgb(247, 224, 135)
        Me.ProgressBar.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.ProgressBar.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.ProgressBar.Location = New System.Drawing.Point(3, 218)
        Me.ProgressBar.Name = StringResources.LookupString(1433166822)
        Me.ProgressBar.Size = New System.Drawing.Size(639, 29)
        Me.ProgressBar.StartColor = System.Drawing.Color.FromArgb(247, 224, 135)
        Me.ProgressBar.TabIndex = 62
        Me.FourthButton.Location = New System.Drawing.Point(322, 275)
        Me.FourthButton.Name = StringResources.LookupString(1433166835)
        Me.FourthButton.Size = New System.Drawing.Size(320, 30)
        Me.FourthButton.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.FourthButton.StateCommon.Border.Rounding = 1
        Me.FourthButton.TabIndex = 58
        Me.FourthButton.Values.Text = StringResources.LookupString(1433166814)
        Me.ThirdButton.Location = New System.Drawing.Point(3, 347)
        Me.ThirdButton.Name = StringResources.LookupString(1433166755)
        Me.ThirdButton.Size = New System.Drawing.Size(313, 30)
        Me.ThirdButton.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.ThirdButton.StateCommon.Border.Rounding = 1
        Me.ThirdButton.TabIndex = 56
        Me.ThirdButton.Values.Text = StringResources.LookupString(1433166733)
        Me.ThirdButton.Visible = False
        Me.SecondButton.Location = New System.Drawing.Point(322, 311)
        Me.SecondButton.Name = StringResources.LookupString(1433166740)
        Me.SecondButton.Size = New System.Drawing.Size(320, 30)
        Me.SecondButton.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
        Me.SecondButton.StateCommon.Border.Rounding = 1
        Me.SecondButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondButton.TabIndex = 51
        Me.SecondButton.Values.Text = StringResources.LookupString(1433166971)
        Me.FilterBindingSource.DataMember = StringResources.LookupString(1433166887)
        Me.FilterBindingSource.DataSource = Me.BelrebexData
        Me.BelrebexData.DataSetName = StringResources.LookupString(1433171300)
        Me.BelrebexData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.Worker.WorkerReportsProgress = True
        Me.Worker.WorkerSupportsCancellation = True
        Me.SecondWorker.WorkerReportsProgress = True
        Me.SecondWorker.WorkerSupportsCancellation = True
        Me.ThirdWorker.WorkerReportsProgress = True
        Me.ThirdWorker.WorkerSupportsCancellation = True
        Me.DataLoader.ClearBeforeFill = True
        Me.FilterModel.BackupDataSetBeforeUpdate = False
        Me.FilterModel.TableAdapter1 = Nothing
        Me.FilterModel.TableAdapter2 = Nothing
        Me.FilterModel.TableAdapter3 = Nothing
        Me.FilterModel.TableAdapter4 = Nothing
        Me.FilterModel.TableAdapter5 = Nothing
        Me.FilterModel.LocoDecoderTableAdapter = Me.DataLoader
        Me.FilterModel.TableAdapter6 = Nothing
        Me.FilterModel.TableAdapter7 = Nothing
        Me.FilterModel.TableAdapter8 = Nothing
        Me.FilterModel.TableAdapter9 = Nothing
        Me.FilterModel.TableAdapter10 = Nothing
        Me.FilterModel.TableAdapter11 = Nothing
        Me.FilterModel.TableAdapter12 = Nothing
        Me.FilterModel.TableAdapter13 = Nothing
        Me.FilterModel.UpdateOrder = TableAdapterManager3.AdapterUpdateOrder.InsertUpdateDelete
        Me.SourceBindingSource.DataMember = StringResources.LookupString(1433166901)
        Me.SourceBindingSource.DataSource = Me.BelrebexData
        Me.ConfigModel.ClearBeforeFill = True
        Me.PresetBindingSource.DataMember = StringResources.LookupString(1433166850)
        Me.PresetBindingSource.DataSource = Me.BelrebexData
        Me.ColorInfo.ClearBeforeFill = True
        Me.UnitBindingSource.DataMember = StringResources.LookupString(1433156430)
        Me.UnitBindingSource.DataSource = Me.RangeBindingSource
        Me.TypeBindingSource.DataMember = StringResources.LookupString(1433156807)
        Me.TypeBindingSource.DataSource = Me.UnitBindingSource
        Me.ChannelBindingSource.DataMember = StringResources.LookupString(1433156773)
        Me.ChannelBindingSource.DataSource = Me.DecoderData
        Me.FormatBindingSource.DataMember = StringResources.LookupString(1433156936)
        Me.FormatBindingSource.DataSource = Me.DecoderData
        Me.PresetSourceBindingSource.DataMember = StringResources.LookupString(1433157095)
        Me.PresetSourceBindingSource.DataSource = Me.DecoderData
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MainPanel)
        Me.Name = StringResources.LookupString(1433166866)
        Me.Size = New System.Drawing.Size(646, 384)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.DetailsGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsGroup.Panel.ResumeLayout(False)
        Me.DetailsGroup.Panel.PerformLayout()
        CType(Me.DetailsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsGroup.ResumeLayout(False)
        CType(Me.UnitCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptionsGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.Panel.ResumeLayout(False)
        Me.OptionsGroup.Panel.PerformLayout()
        CType(Me.OptionsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        CType(Me.ListCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecoderData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormatCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecoderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RangeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelrebexData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SourceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormatBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetSourceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
