Partial Public NotInheritable Class DataEntryControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeLayout()
        ' _components must exist before the BindingSources below, because each of them is
        ' constructed with it.
        Me._components = New System.ComponentModel.Container()
        ' Every object is constructed here first and passed to its Set method. No property is
        ' assigned until the BeginInit block further down, and nothing later in this method builds
        ' a control. Each Get call below therefore depends on the object handed to the matching
        ' Set call in this block.
        Me.SetInfoLabelOne(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetInfoLabelTwo(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetEnableOptionCheckBox(New ComponentFactory.Krypton.Toolkit.KryptonCheckBox())
        Me.SetPrimaryComboBox(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        Me.SetSecondaryComboBox(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        Me.SetValueNumeric(New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown())
        Me.SetTitleLabel(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetActionButtonOne(New ComponentFactory.Krypton.Toolkit.KryptonButton())
        Me.SetContentPanel(New ComponentFactory.Krypton.Toolkit.KryptonPanel())
        Me.SetProgressLabel(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetStatusLabel(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        ' ProgressIndicator comes from the AC.ExtendedRenderer toolkit, not from
        ' ComponentFactory.Krypton like its neighbours. StartColor and EndColor, set further down,
        ' are members of that type.
        Me.SetProgressIndicator(New AC.ExtendedRenderer.Toolkit.KryptonProgressBar())
        ' Despite its name, DataSource holds a DashboardPanel control, not a data object. It is
        ' added to ContentPanel's Controls and placed with Location and Size like the buttons.
        Me.SetDataSource(New DashboardPanel())
        Me.SetClickButtonFour(New ComponentFactory.Krypton.Toolkit.KryptonButton())
        Me.SetClickButtonFive(New ComponentFactory.Krypton.Toolkit.KryptonButton())
        Me.SetClickButtonThree(New ComponentFactory.Krypton.Toolkit.KryptonButton())
        Me.SetClickButtonOne(New ComponentFactory.Krypton.Toolkit.KryptonButton())
        Me.SetDetailsGroup(New ComponentFactory.Krypton.Toolkit.KryptonGroupBox())
        Me.SetRegionLabel(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetCountNumeric(New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown())
        Me.SetAmLabel(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetRegionComboBox(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        Me.SetOptionCheckBox(New ComponentFactory.Krypton.Toolkit.KryptonCheckBox())
        Me.SetFieldLabelOne(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetInputTextOne(New ComponentFactory.Krypton.Toolkit.KryptonTextBox())
        Me.SetSummaryGroup(New ComponentFactory.Krypton.Toolkit.KryptonGroupBox())
        Me.SetRegionSelect(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        ' A BindingSource constructed with the container is added to it and is disposed when the
        ' container is. This holds for every BindingSource built with _components below.
        Me.SetSusiManufacturersSource(New System.Windows.Forms.BindingSource(Me._components))
        ' DecoderData backs most lists on this control. Five BindingSources take it directly as
        ' DataSource: SusiManufacturersSource, PageBindingSource and the three Param sources.
        ' DecoderBindingSource, CleanBindingSource and SpareBindingSource reach it only through
        ' PageBindingSource.
        Me.SetDecoderData(New SYNOLIA.DecoderDataSet())
        Me.SetRegionCheckBox(New ComponentFactory.Krypton.Toolkit.KryptonCheckBox())
        Me.SetChoiceComboBox(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        Me.SetPageBindingSource(New System.Windows.Forms.BindingSource(Me._components))
        Me.SetSelectComboBox(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        Me.SetFieldLabelSeven(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetSummaryLabel(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetFieldLabelSix(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetInputTextTwo(New ComponentFactory.Krypton.Toolkit.KryptonTextBox())
        Me.SetItemComboBox(New ComponentFactory.Krypton.Toolkit.KryptonComboBox())
        Me.SetDecoderBindingSource(New System.Windows.Forms.BindingSource(Me._components))
        Me.SetFieldLabelFive(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetInputTextFour(New ComponentFactory.Krypton.Toolkit.KryptonTextBox())
        Me.SetFieldLabelTwo(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetInputTextThree(New ComponentFactory.Krypton.Toolkit.KryptonTextBox())
        Me.SetFieldLabelFour(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetFieldLabelThree(New ComponentFactory.Krypton.Toolkit.KryptonLabel())
        Me.SetClickButtonTwo(New ComponentFactory.Krypton.Toolkit.KryptonButton())
        Me.SetBelrebexBindingSource(New System.Windows.Forms.BindingSource(Me._components))
        ' BelrebexData is a second, separate dataset. Only BelrebexBindingSource and
        ' MeBindingSource read it, so nothing bound to DecoderData sees its rows.
        Me.SetBelrebexData(New SYNOLIA.BELREBEXDataDataSet())
        ' The workers, datasets and adapters are created without the container, so disposing the
        ' container does not dispose them.
        Me.SetLoadWorker(New System.ComponentModel.BackgroundWorker())
        ' LoadWorker, SaveWorker, ExportWorker and ImportWorker all receive the same two settings
        ' below: progress reporting on and cancellation on. That sets them apart from
        ' RefreshWorker and CleanWorker.
        Me.SetSaveWorker(New System.ComponentModel.BackgroundWorker())
        Me.SetExportWorker(New System.ComponentModel.BackgroundWorker())
        Me.SetImportWorker(New System.ComponentModel.BackgroundWorker())
        ' ArSource is built before MeSource because MeSource receives this same instance through
        ' SetLocoDecoderAdapter further down.
        Me.SetArSource(New LocoDecoderAdapter())
        Me.SetMeSource(New TableAdapterManager3())
        Me.SetMeBindingSource(New System.Windows.Forms.BindingSource(Me._components))
        ' AmSource is configured below only with SetClearBeforeFill. Unlike ArSource, this method
        ' never hands it to MeSource.
        Me.SetAmSource(New LocoUserDataTableAdapter())
        ' RefreshWorker and CleanWorker get only WorkerReportsProgress below.
        ' WorkerSupportsCancellation stays False, so calling CancelAsync on either throws
        ' InvalidOperationException.
        Me.SetRefreshWorker(New System.ComponentModel.BackgroundWorker())
        Me.SetCleanWorker(New System.ComponentModel.BackgroundWorker())
        Me.SetCleanBindingSource(New System.Windows.Forms.BindingSource(Me._components))
        ' The three Param sources bind straight to DecoderData, each to its own DataMember. No
        ' control in this method uses any of them as a DataSource.
        Me.SetParamBitTableSource(New System.Windows.Forms.BindingSource(Me._components))
        Me.SetParamCommonNamesSource(New System.Windows.Forms.BindingSource(Me._components))
        Me.SetParamDisplayTypesSource(New System.Windows.Forms.BindingSource(Me._components))
        Me.SetParamGroupsSource(New System.Windows.Forms.BindingSource(Me._components))
        ' Every BeginInit and SuspendLayout from here down is paired with an EndInit or
        ' ResumeLayout at the end of this method. Until the matching call runs, a component stays
        ' in its initializing state and a binding source does not bind. Removing a control from
        ' one list means removing its pair from the other.
        CType(Me.GetPrimaryComboBox(), System.ComponentModel.ISupportInitialize).BeginInit()
        ' Each CType to ISupportInitialize is checked at run time. An object that does not
        ' implement the interface throws InvalidCastException here, before any of its properties
        ' are set.
        CType(Me.GetSecondaryComboBox(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetContentPanel(), System.ComponentModel.ISupportInitialize).BeginInit()
        ' BeginInit and SuspendLayout do separate jobs. The first defers initialization work; the
        ' second holds back layout passes, so the many Controls.Add, Location and Size changes
        ' below do not each trigger a layout.
        Me.GetContentPanel().SuspendLayout()
        CType(Me.GetDetailsGroup(), System.ComponentModel.ISupportInitialize).BeginInit()
        ' The group's inner Panel has its own BeginInit and SuspendLayout, separate from the group
        ' itself.
        CType(Me.GetDetailsGroup().Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetDetailsGroup().Panel.SuspendLayout()
        Me.GetDetailsGroup().SuspendLayout()
        CType(Me.GetRegionComboBox(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetSummaryGroup(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetSummaryGroup().Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetSummaryGroup().Panel.SuspendLayout()
        Me.GetSummaryGroup().SuspendLayout()
        CType(Me.GetRegionSelect(), System.ComponentModel.ISupportInitialize).BeginInit()
        ' The BindingSources and datasets join the same BeginInit/EndInit bracket as the controls.
        ' Their EndInit calls come near the end, after every DataSource, DataMember and Filter has
        ' been assigned.
        CType(Me.GetSusiManufacturersSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetDecoderData(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetChoiceComboBox(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetPageBindingSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetSelectComboBox(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetItemComboBox(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetDecoderBindingSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetBelrebexBindingSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetBelrebexData(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetMeBindingSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetCleanBindingSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetSpareBindingSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetParamCommonNamesSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetParamDisplayTypesSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetParamGroupsSource(), System.ComponentModel.ISupportInitialize).BeginInit()
        ' The control's own layout is suspended last and resumed last, so no layout of the whole
        ' control runs while children are placed.
        Me.SuspendLayout()
        '
        'InfoLabelOne
        '
        Me.GetInfoLabelOne().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' InfoLabelOne is a child of DetailsGroup.Panel, so (232, 56) is measured inside that
        ' panel. It heads the x 232 column. Its bottom edge, 56 + 20 = 76, is exactly the y of
        ' PrimaryComboBox, which has the same 68-pixel width, so the label sits directly on top of
        ' the box.
        Me.GetInfoLabelOne().Location = New System.Drawing.Point(232, 56)
        ' Name comes from a lookup call rather than a literal. Anything that finds controls by
        ' Name depends on the value returned for that key.
        Me.GetInfoLabelOne().Name = StringResources.LookupString(1433166081)
        Me.GetInfoLabelOne().Size = New System.Drawing.Size(68, 20)
        ' Tab order inside a container follows ascending TabIndex. Among DetailsGroup.Panel's
        ' children, ValueNumeric (24), SecondaryComboBox (25) and PrimaryComboBox (26) come before
        ' InputTextOne (45), even though InputTextOne sits at the top of the panel. Renumbering
        ' any of these values reorders that sequence.
        Me.GetInfoLabelOne().TabIndex = 29
        ' Values.Text is what the Krypton label draws. Name only identifies the control and does
        ' not appear on screen.
        Me.GetInfoLabelOne().Values.Text = StringResources.LookupString(1433166316)
        '
        'InfoLabelTwo
        '
        Me.GetInfoLabelTwo().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' InfoLabelTwo heads the x 70 column the same way: it ends at y 76, where
        ' SecondaryComboBox starts. The same column also holds InputTextOne at y 3 and
        ' CountNumeric at y 28.
        Me.GetInfoLabelTwo().Location = New System.Drawing.Point(70, 56)
        Me.GetInfoLabelTwo().Name = StringResources.LookupString(1433166331)
        Me.GetInfoLabelTwo().Size = New System.Drawing.Size(80, 20)
        Me.GetInfoLabelTwo().TabIndex = 28
        Me.GetInfoLabelTwo().Values.Text = StringResources.LookupString(1433166278)
        '
        'EnableOptionCheckBox
        '
        Me.GetEnableOptionCheckBox().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' EnableOptionCheckBox at y 127 and OptionCheckBox at y 150 stack at x 3. 127 + 20 = 147
        ' leaves a 3-pixel gap between them.
        Me.GetEnableOptionCheckBox().Location = New System.Drawing.Point(3, 127)
        Me.GetEnableOptionCheckBox().Name = StringResources.LookupString(1433166125)
        Me.GetEnableOptionCheckBox().Size = New System.Drawing.Size(121, 20)
        Me.GetEnableOptionCheckBox().TabIndex = 27
        Me.GetEnableOptionCheckBox().Text = StringResources.LookupString(1433166137)
        Me.GetEnableOptionCheckBox().Values.Text = StringResources.LookupString(1433166137)
        ' Starts hidden. Text and Values.Text get the same lookup.
        Me.GetEnableOptionCheckBox().Visible = False
        '
        'PrimaryComboBox
        '
        Me.GetPrimaryComboBox().AlwaysActive = False
        ' DropBackStyle is set by casting the integer 34 to PaletteBackStyle rather than by naming
        ' a member. Every combo box in this method uses the same cast, so all of them share one
        ' drop-down background.
        Me.GetPrimaryComboBox().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetPrimaryComboBox().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        ' DropDownList accepts only listed entries, never typed text. This box gets neither items
        ' nor a DataSource in this method, so it starts empty with SelectedIndex -1.
        Me.GetPrimaryComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' DropDownWidth 68 equals the box width set below, so the open list lines up with both
        ' edges of the box.
        Me.GetPrimaryComboBox().DropDownWidth = 68
        Me.GetPrimaryComboBox().Location = New System.Drawing.Point(232, 76)
        Me.GetPrimaryComboBox().Name = StringResources.LookupString(1433173969)
        Me.GetPrimaryComboBox().Size = New System.Drawing.Size(68, 20)
        ' Or-ing Top, Bottom, Left and Right turns on all four border edges, and Rounding 1 on the
        ' next line gives barely rounded corners. The same pair is repeated on every combo box,
        ' numeric box, text box, button and group in this method.
        Me.GetPrimaryComboBox().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetPrimaryComboBox().StateCommon.ComboBox.Border.Rounding = 1
        ' The font face comes from lookup key 1433145411. Every font set in this method uses that
        ' key except the progress bar's, so one lookup value sets the face across the control.
        ' 9.75 is in points, and the final byte 0 is the GDI character set argument.
        Me.GetPrimaryComboBox().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetPrimaryComboBox().TabIndex = 26
        '
        'SecondaryComboBox
        '
        Me.GetSecondaryComboBox().AlwaysActive = False
        Me.GetSecondaryComboBox().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetSecondaryComboBox().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.GetSecondaryComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' DropDownWidth 156 again matches the width set below, so the list opens flush with the
        ' box.
        Me.GetSecondaryComboBox().DropDownWidth = 156
        ' Items keep the order of this array: index 0 is the first lookup and index 4 the last.
        ' Any use of SelectedIndex depends on this order, and adding or reordering entries shifts
        ' those indexes.
        Me.GetSecondaryComboBox().Items.AddRange(New Object() {StringResources.LookupString(1433173920), StringResources.LookupString(1433173902), StringResources.LookupString(1433173916), StringResources.LookupString(1433165922), StringResources.LookupString(1433165896)})
        ' (70, 76) places this box directly under InfoLabelTwo, which spans y 56 to 76 in the same
        ' column.
        Me.GetSecondaryComboBox().Location = New System.Drawing.Point(70, 76)
        Me.GetSecondaryComboBox().Name = StringResources.LookupString(1433165908)
        Me.GetSecondaryComboBox().Size = New System.Drawing.Size(156, 20)
        Me.GetSecondaryComboBox().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetSecondaryComboBox().StateCommon.ComboBox.Border.Rounding = 1
        Me.GetSecondaryComboBox().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetSecondaryComboBox().TabIndex = 25
        '
        'ValueNumeric
        '
        Me.GetValueNumeric().Location = New System.Drawing.Point(3, 74)
        ' A Decimal built from {lo, mid, hi, flags} with mid, hi and flags all zero is just the
        ' low word. That gives 10239 here and 1 on the next line, with scale 0 and a positive
        ' sign.
        Me.GetValueNumeric().Maximum = New Decimal(New Integer() {10239, 0, 0, 0})
        Me.GetValueNumeric().Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.GetValueNumeric().Name = StringResources.LookupString(1433165887)
        Me.GetValueNumeric().Size = New System.Drawing.Size(61, 22)
        Me.GetValueNumeric().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetValueNumeric().StateCommon.Border.Rounding = 1
        Me.GetValueNumeric().TabIndex = 24
        ' TextAlign Center only positions the digits inside the box. It has no bearing on the
        ' accepted range.
        Me.GetValueNumeric().TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' Value is set after Minimum and Maximum. A Value outside the range in force at the moment
        ' of assignment raises ArgumentOutOfRangeException, so a new default must lie within 1 to
        ' 10239 and stay after the range lines.
        Me.GetValueNumeric().Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TitleLabel
        '
        Me.GetTitleLabel().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' TitleLabel is the x 3 member of the y 56 row, alongside InfoLabelTwo at x 70 and
        ' InfoLabelOne at x 232.
        Me.GetTitleLabel().Location = New System.Drawing.Point(3, 56)
        Me.GetTitleLabel().Name = StringResources.LookupString(1433166188)
        Me.GetTitleLabel().Size = New System.Drawing.Size(53, 20)
        Me.GetTitleLabel().TabIndex = 23
        Me.GetTitleLabel().Values.Text = StringResources.LookupString(1433155608)
        '
        'ActionButtonOne
        '
        Me.GetActionButtonOne().Location = New System.Drawing.Point(3, 350)
        Me.GetActionButtonOne().Name = StringResources.LookupString(1433173654)
        Me.GetActionButtonOne().Size = New System.Drawing.Size(313, 30)
        Me.GetActionButtonOne().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetActionButtonOne().StateCommon.Border.Rounding = 1
        Me.GetActionButtonOne().StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' TabIndex 22 is the lowest among ContentPanel's children, whose other values run from 49
        ' to 64. Tab therefore reaches this bottom-left button before either group or any other
        ' button.
        Me.GetActionButtonOne().TabIndex = 22
        Me.GetActionButtonOne().Values.Text = StringResources.LookupString(1433173884)
        '
        'ContentPanel
        '
        Me.GetContentPanel().Controls.Add(Me.GetProgressLabel())
        Me.GetContentPanel().Controls.Add(Me.GetStatusLabel())
        Me.GetContentPanel().Controls.Add(Me.GetProgressIndicator())
        ' Controls added here are children of the panel, so their Locations are relative to the
        ' panel, not to the control.
        Me.GetContentPanel().Controls.Add(Me.GetDataSource())
        ' The buttons form rows 30 pixels high with 6-pixel gaps. The top row is at y 278; 278 +
        ' 30 + 6 gives the middle row at 314, and 314 + 30 + 6 gives the bottom row at 350. Moving
        ' one button vertically breaks this spacing for its row.
        Me.GetContentPanel().Controls.Add(Me.GetClickButtonFour())
        Me.GetContentPanel().Controls.Add(Me.GetClickButtonFive())
        Me.GetContentPanel().Controls.Add(Me.GetClickButtonThree())
        Me.GetContentPanel().Controls.Add(Me.GetClickButtonOne())
        Me.GetContentPanel().Controls.Add(Me.GetDetailsGroup())
        Me.GetContentPanel().Controls.Add(Me.GetSummaryGroup())
        Me.GetContentPanel().Controls.Add(Me.GetClickButtonTwo())
        Me.GetContentPanel().Controls.Add(Me.GetActionButtonOne())
        ' Dock Fill makes the panel follow the control's size. The 854 x 403 below only matches
        ' the control's initial size.
        Me.GetContentPanel().Dock = System.Windows.Forms.DockStyle.Fill
        ' Dock Fill overrides this Location as well as the Size. TabIndex 0 matters little,
        ' because ContentPanel is the control's only direct child.
        Me.GetContentPanel().Location = New System.Drawing.Point(0, 0)
        Me.GetContentPanel().Name = StringResources.LookupString(1433171140)
        Me.GetContentPanel().Size = New System.Drawing.Size(854, 403)
        Me.GetContentPanel().TabIndex = 0
        '
        'ProgressLabel
        '
        Me.GetProgressLabel().Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetProgressLabel().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' Same y as StatusLabel: both sit 6 pixels below the progress bar, which ends at 218 + 29
        ' = 247.
        Me.GetProgressLabel().Location = New System.Drawing.Point(611, 253)
        Me.GetProgressLabel().Name = StringResources.LookupString(1433166649)
        Me.GetProgressLabel().Size = New System.Drawing.Size(27, 16)
        Me.GetProgressLabel().StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetProgressLabel().TabIndex = 64
        Me.GetProgressLabel().Values.Text = StringResources.LookupString(1433166596)
        ' Hidden at start. Nothing in this method shows it.
        Me.GetProgressLabel().Visible = False
        '
        'StatusLabel
        '
        Me.GetStatusLabel().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' StatusLabel keeps default anchoring, so on resize it stays at x 3 while ProgressLabel
        ' moves with the right edge.
        Me.GetStatusLabel().Location = New System.Drawing.Point(3, 253)
        Me.GetStatusLabel().Name = StringResources.LookupString(1433166619)
        Me.GetStatusLabel().Size = New System.Drawing.Size(45, 16)
        Me.GetStatusLabel().StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetStatusLabel().TabIndex = 63
        Me.GetStatusLabel().Values.Text = StringResources.LookupString(1433145488)
        '
        'ProgressIndicator
        '
        Me.GetProgressIndicator().BackColor = System.Drawing.Color.Transparent
        ' StartColor below repeats these values (247, 224, 135), so both ends of the bar share one
        ' color.
        Me.GetProgressIndicator().EndColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(135, Byte), Integer))
        ' A different lookup key from every other font here supplies this face. The two-argument
        ' Font constructor gives a 9-point Regular font measured in points.
        Me.GetProgressIndicator().Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        ' The three-argument FromArgb builds an opaque color. The nested CType calls only turn
        ' each literal into an Integer, and each value must stay within 0 to 255 or FromArgb
        ' throws ArgumentException.
        Me.GetProgressIndicator().ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        ' The bar spans x 3 to 642 (3 + 639), the full width of both groups. It sits at y 218,
        ' just under their bottom edge at 212 (4 + 208).
        Me.GetProgressIndicator().Location = New System.Drawing.Point(3, 218)
        Me.GetProgressIndicator().Name = StringResources.LookupString(1433166822)
        Me.GetProgressIndicator().Size = New System.Drawing.Size(639, 29)
        Me.GetProgressIndicator().StartColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.GetProgressIndicator().TabIndex = 62
        '
        'DataSource
        '
        Me.GetDataSource().CausesValidation = False
        ' The side panel runs from x 648 to 853 (648 + 205), against a control width of 854.
        ' ClickButtonOne uses the same x and width.
        Me.GetDataSource().Location = New System.Drawing.Point(648, 14)
        Me.GetDataSource().SetSelectedValue(0)
        ' Margin is read by layout engines such as FlowLayoutPanel or TableLayoutPanel. With the
        ' fixed Locations used in ContentPanel, it does not move this panel.
        Me.GetDataSource().Margin = New System.Windows.Forms.Padding(0)
        Me.GetDataSource().Name = StringResources.LookupString(1433146134)
        Me.GetDataSource().SetIsFlagged(False)
        Me.GetDataSource().SetOwnerId(998)
        ' Height 333 from y 14 ends at 347, just above ClickButtonOne at y 350.
        Me.GetDataSource().Size = New System.Drawing.Size(205, 333)
        ' TabIndex 61 puts the side panel after every button in Tab order, ahead only of the
        ' progress bar (62) and the two status labels (63 and 64).
        Me.GetDataSource().TabIndex = 61
        '
        'ClickButtonFour
        '
        Me.GetClickButtonFour().Location = New System.Drawing.Point(322, 278)
        Me.GetClickButtonFour().Name = StringResources.LookupString(1433186809)
        Me.GetClickButtonFour().Size = New System.Drawing.Size(320, 30)
        Me.GetClickButtonFour().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetClickButtonFour().StateCommon.Border.Rounding = 1
        ' After ActionButtonOne (22) and the two groups (49 and 50), Tab visits the bottom row
        ' first with ClickButtonTwo (51) and ClickButtonOne (52). It then takes the middle row,
        ' ClickButtonThree (56) and ClickButtonFive (58), and ends the buttons with this top-row
        ' button at 59.
        Me.GetClickButtonFour().TabIndex = 59
        Me.GetClickButtonFour().Values.Text = StringResources.LookupString(1433186756)
        '
        'ClickButtonFive
        '
        Me.GetClickButtonFive().Location = New System.Drawing.Point(322, 314)
        Me.GetClickButtonFive().Name = StringResources.LookupString(1433166835)
        Me.GetClickButtonFive().Size = New System.Drawing.Size(320, 30)
        Me.GetClickButtonFive().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetClickButtonFive().StateCommon.Border.Rounding = 1
        Me.GetClickButtonFive().TabIndex = 58
        Me.GetClickButtonFive().Values.Text = StringResources.LookupString(1433186728)
        '
        'ClickButtonThree
        '
        Me.GetClickButtonThree().Location = New System.Drawing.Point(3, 314)
        Me.GetClickButtonThree().Name = StringResources.LookupString(1433166755)
        Me.GetClickButtonThree().Size = New System.Drawing.Size(313, 30)
        Me.GetClickButtonThree().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetClickButtonThree().StateCommon.Border.Rounding = 1
        Me.GetClickButtonThree().TabIndex = 56
        Me.GetClickButtonThree().Values.Text = StringResources.LookupString(1433166733)
        '
        'ClickButtonOne
        '
        Me.GetClickButtonOne().Location = New System.Drawing.Point(648, 350)
        Me.GetClickButtonOne().Name = StringResources.LookupString(1433181024)
        Me.GetClickButtonOne().Size = New System.Drawing.Size(205, 30)
        Me.GetClickButtonOne().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetClickButtonOne().StateCommon.Border.Rounding = 1
        ' ShortText styles the button's Values.Text, and LongText styles its extra text. Both get
        ' the same bold 8.25-point face, so the two lines match if extra text is set later.
        Me.GetClickButtonOne().StateCommon.Content.LongText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetClickButtonOne().StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetClickButtonOne().TabIndex = 52
        Me.GetClickButtonOne().Values.Text = StringResources.LookupString(1433171035)
        '
        'DetailsGroup
        '
        Me.GetDetailsGroup().Location = New System.Drawing.Point(322, 4)
        Me.GetDetailsGroup().Name = StringResources.LookupString(1433173776)
        '
        'DetailsGroup.Panel
        '
        Me.GetDetailsGroup().Panel.AutoScroll = True
        ' Children go into the group's Panel, not the group itself, so every Location below is
        ' measured inside that inner panel. The header area is not included.
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetPrimaryComboBox())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetValueNumeric())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetSecondaryComboBox())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetRegionLabel())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetCountNumeric())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetAmLabel())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetRegionComboBox())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetOptionCheckBox())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetTitleLabel())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetFieldLabelOne())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetInputTextOne())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetEnableOptionCheckBox())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetInfoLabelOne())
        Me.GetDetailsGroup().Panel.Controls.Add(Me.GetInfoLabelTwo())
        ' 320 wide from x 322 ends at 642, the same right edge as the progress bar and the right
        ' button column.
        Me.GetDetailsGroup().Size = New System.Drawing.Size(320, 208)
        Me.GetDetailsGroup().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetDetailsGroup().StateCommon.Border.Rounding = 1
        ' TabIndex 50 places DetailsGroup right after SummaryGroup (49). Focus therefore visits
        ' the left group's fields before the right group's.
        Me.GetDetailsGroup().TabIndex = 50
        ' Text and Values.Heading get the same lookup. Change both together when changing the
        ' caption.
        Me.GetDetailsGroup().Text = StringResources.LookupString(1433174007)
        Me.GetDetailsGroup().Values.Heading = StringResources.LookupString(1433174007)
        '
        'RegionLabel
        '
        Me.GetRegionLabel().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' RegionLabel labels the y 28 row, whose input is CountNumeric at x 70. That row sits one
        ' step below FieldLabelOne and InputTextOne at y 2 to 3.
        Me.GetRegionLabel().Location = New System.Drawing.Point(3, 28)
        Me.GetRegionLabel().Name = StringResources.LookupString(1433146368)
        Me.GetRegionLabel().Size = New System.Drawing.Size(51, 20)
        Me.GetRegionLabel().TabIndex = 53
        Me.GetRegionLabel().Values.Text = StringResources.LookupString(1433173983)
        '
        'CountNumeric
        '
        Me.GetCountNumeric().Enabled = False
        Me.GetCountNumeric().Location = New System.Drawing.Point(70, 28)
        ' Range is 1 to 9999 and the field starts at 1. With Enabled False above, the user cannot
        ' change it while that flag stays False.
        Me.GetCountNumeric().Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.GetCountNumeric().Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.GetCountNumeric().Name = StringResources.LookupString(1433165828)
        Me.GetCountNumeric().Size = New System.Drawing.Size(61, 22)
        Me.GetCountNumeric().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetCountNumeric().StateCommon.Border.Rounding = 1
        Me.GetCountNumeric().TabIndex = 52
        Me.GetCountNumeric().TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GetCountNumeric().Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AmLabel
        '
        Me.GetAmLabel().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.GetAmLabel().Location = New System.Drawing.Point(129, 103)
        Me.GetAmLabel().Name = StringResources.LookupString(1433166058)
        Me.GetAmLabel().Size = New System.Drawing.Size(97, 20)
        Me.GetAmLabel().TabIndex = 49
        Me.GetAmLabel().Values.Text = StringResources.LookupString(1433166070)
        Me.GetAmLabel().Visible = False
        '
        'RegionComboBox
        '
        Me.GetRegionComboBox().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetRegionComboBox().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.GetRegionComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetRegionComboBox().DropDownWidth = 68
        Me.GetRegionComboBox().Location = New System.Drawing.Point(232, 102)
        Me.GetRegionComboBox().Name = StringResources.LookupString(1433166017)
        Me.GetRegionComboBox().Size = New System.Drawing.Size(68, 20)
        Me.GetRegionComboBox().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetRegionComboBox().StateCommon.ComboBox.Border.Rounding = 1
        Me.GetRegionComboBox().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetRegionComboBox().TabIndex = 48
        Me.GetRegionComboBox().Visible = False
        '
        'OptionCheckBox
        '
        Me.GetOptionCheckBox().Enabled = False
        Me.GetOptionCheckBox().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.GetOptionCheckBox().Location = New System.Drawing.Point(3, 150)
        Me.GetOptionCheckBox().Name = StringResources.LookupString(1433165994)
        Me.GetOptionCheckBox().Size = New System.Drawing.Size(236, 20)
        Me.GetOptionCheckBox().TabIndex = 47
        Me.GetOptionCheckBox().Text = StringResources.LookupString(1433166007)
        Me.GetOptionCheckBox().Values.Text = StringResources.LookupString(1433166007)
        Me.GetOptionCheckBox().Visible = False
        '
        'FieldLabelOne
        '
        Me.GetFieldLabelOne().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.GetFieldLabelOne().Location = New System.Drawing.Point(3, 2)
        Me.GetFieldLabelOne().Name = StringResources.LookupString(1433166199)
        Me.GetFieldLabelOne().Size = New System.Drawing.Size(43, 20)
        Me.GetFieldLabelOne().TabIndex = 46
        Me.GetFieldLabelOne().Values.Text = StringResources.LookupString(1433155292)
        '
        'InputTextOne
        '
        Me.GetInputTextOne().Location = New System.Drawing.Point(70, 3)
        ' MaxLength caps typed or pasted text at 12 characters. Text assigned from code is not cut
        ' to this length.
        Me.GetInputTextOne().MaxLength = 12
        Me.GetInputTextOne().Name = StringResources.LookupString(1433166147)
        Me.GetInputTextOne().Size = New System.Drawing.Size(156, 19)
        Me.GetInputTextOne().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetInputTextOne().StateCommon.Border.Rounding = 1
        Me.GetInputTextOne().StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetInputTextOne().TabIndex = 45
        '
        'SummaryGroup
        '
        Me.GetSummaryGroup().Location = New System.Drawing.Point(3, 4)
        Me.GetSummaryGroup().Name = StringResources.LookupString(1433166292)
        '
        'SummaryGroup.Panel
        '
        Me.GetSummaryGroup().Panel.AutoScroll = True
        ' Of the fifteen children added here, seven start visible: ItemComboBox, SummaryLabel,
        ' ChoiceComboBox, FieldLabelSeven, SelectComboBox, FieldLabelFour and RegionCheckBox. The
        ' other eight are set Visible False below. Labels sit in the x 13 column and inputs in the
        ' x 105 column.
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetRegionSelect())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetRegionCheckBox())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetChoiceComboBox())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetSelectComboBox())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetFieldLabelSeven())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetSummaryLabel())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetFieldLabelSix())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetInputTextTwo())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetItemComboBox())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetFieldLabelFive())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetInputTextFour())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetFieldLabelTwo())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetInputTextThree())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetFieldLabelFour())
        Me.GetSummaryGroup().Panel.Controls.Add(Me.GetFieldLabelThree())
        ' 313 wide from x 3 ends at 316, leaving a 6-pixel gap before DetailsGroup at x 322.
        Me.GetSummaryGroup().Size = New System.Drawing.Size(313, 208)
        Me.GetSummaryGroup().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetSummaryGroup().StateCommon.Border.Rounding = 1
        Me.GetSummaryGroup().TabIndex = 49
        Me.GetSummaryGroup().Text = StringResources.LookupString(1433166241)
        Me.GetSummaryGroup().Values.Heading = StringResources.LookupString(1433166241)
        '
        'RegionSelect
        '
        Me.GetRegionSelect().AlwaysActive = False
        ' RegionSelect and SusiManufacturersSource are both still in their initializing state.
        ' DataSource, DisplayMember and ValueMember take full effect only after the EndInit calls
        ' at the end of the method.
        Me.GetRegionSelect().DataSource = Me.GetSusiManufacturersSource()
        ' DisplayMember and ValueMember use the same lookup key, so SelectedValue equals the shown
        ' text. With the filter leaving no rows, nothing is selected and SelectedValue is Nothing.
        Me.GetRegionSelect().DisplayMember = StringResources.LookupString(1433156550)
        Me.GetRegionSelect().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetRegionSelect().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.GetRegionSelect().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetRegionSelect().DropDownWidth = 166
        ' RegionSelect at (105, 123) lines up with FieldLabelThree at (13, 123). Both start
        ' hidden, while the y 94 row above them stays visible.
        Me.GetRegionSelect().Location = New System.Drawing.Point(105, 123)
        Me.GetRegionSelect().Name = StringResources.LookupString(1433166223)
        Me.GetRegionSelect().Size = New System.Drawing.Size(185, 20)
        Me.GetRegionSelect().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetRegionSelect().StateCommon.ComboBox.Border.Rounding = 1
        Me.GetRegionSelect().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetRegionSelect().TabIndex = 52
        Me.GetRegionSelect().ValueMember = StringResources.LookupString(1433156550)
        Me.GetRegionSelect().Visible = False
        '
        'SusiManufacturersSource
        '
        Me.GetSusiManufacturersSource().DataMember = StringResources.LookupString(1433156602)
        Me.GetSusiManufacturersSource().DataSource = Me.GetDecoderData()
        ' The filter applies to this source only. PageBindingSource reads the same DataMember of
        ' DecoderData without a filter, so ChoiceComboBox sees every row while RegionSelect sees
        ' only matching rows. Each BindingSource keeps its own position, so picking in one list
        ' does not move the other.
        Me.GetSusiManufacturersSource().Filter = StringResources.LookupString(1433167460)
        '
        'DecoderData
        '
        Me.GetDecoderData().DataSetName = StringResources.LookupString(1433157432)
        ' With IncludeSchema, serializing this dataset writes its full schema along with the data.
        Me.GetDecoderData().SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RegionCheckBox
        '
        Me.GetRegionCheckBox().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' RegionCheckBox starts at x 191, 6 pixels after SelectComboBox ends at 105 + 80 = 185, on
        ' the same y 94 row.
        Me.GetRegionCheckBox().Location = New System.Drawing.Point(191, 94)
        Me.GetRegionCheckBox().Name = StringResources.LookupString(1433166227)
        Me.GetRegionCheckBox().Size = New System.Drawing.Size(82, 20)
        Me.GetRegionCheckBox().TabIndex = 51
        Me.GetRegionCheckBox().Text = StringResources.LookupString(1433166432)
        Me.GetRegionCheckBox().Values.Text = StringResources.LookupString(1433166432)
        '
        'ChoiceComboBox
        '
        Me.GetChoiceComboBox().AlwaysActive = False
        ' A combo box bound to a BindingSource shares its position. Picking an entry here moves
        ' PageBindingSource's current item, which is the row the DecoderBindingSource chain
        ' follows.
        Me.GetChoiceComboBox().DataSource = Me.GetPageBindingSource()
        ' ItemComboBox uses the same DisplayMember key. Each box shows a column of that name from
        ' its own list.
        Me.GetChoiceComboBox().DisplayMember = StringResources.LookupString(1433155292)
        Me.GetChoiceComboBox().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetChoiceComboBox().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.GetChoiceComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetChoiceComboBox().DropDownWidth = 166
        Me.GetChoiceComboBox().Location = New System.Drawing.Point(105, 35)
        Me.GetChoiceComboBox().Name = StringResources.LookupString(1433166448)
        Me.GetChoiceComboBox().Size = New System.Drawing.Size(185, 20)
        Me.GetChoiceComboBox().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetChoiceComboBox().StateCommon.ComboBox.Border.Rounding = 1
        Me.GetChoiceComboBox().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetChoiceComboBox().TabIndex = 50
        ' ValueMember differs from DisplayMember, so SelectedValue carries a different column from
        ' the one shown. It is the same key used for both members of RegionSelect.
        Me.GetChoiceComboBox().ValueMember = StringResources.LookupString(1433156550)
        '
        'PageBindingSource
        '
        Me.GetPageBindingSource().DataMember = StringResources.LookupString(1433156602)
        Me.GetPageBindingSource().DataSource = Me.GetDecoderData()
        '
        'SelectComboBox
        '
        Me.GetSelectComboBox().AlwaysActive = False
        Me.GetSelectComboBox().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetSelectComboBox().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.GetSelectComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetSelectComboBox().DropDownWidth = 166
        ' Same rule as the five fixed items above: these three keep array order, and SelectedIndex
        ' 0 to 2 maps to them in that order.
        Me.GetSelectComboBox().Items.AddRange(New Object() {StringResources.LookupString(1433166421), StringResources.LookupString(1433166375), StringResources.LookupString(1433166393)})
        ' At (105, 94) and 80 wide, the box ends at 185 and leaves room for RegionCheckBox on the
        ' same row.
        Me.GetSelectComboBox().Location = New System.Drawing.Point(105, 94)
        Me.GetSelectComboBox().Name = StringResources.LookupString(1433166347)
        Me.GetSelectComboBox().Size = New System.Drawing.Size(80, 20)
        Me.GetSelectComboBox().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetSelectComboBox().StateCommon.ComboBox.Border.Rounding = 1
        Me.GetSelectComboBox().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetSelectComboBox().TabIndex = 49
        '
        'FieldLabelSeven
        '
        Me.GetFieldLabelSeven().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' FieldLabelSeven at (13, 38) labels ChoiceComboBox at (105, 35). It is the only visible
        ' label in SummaryGroup besides SummaryLabel and FieldLabelFour.
        Me.GetFieldLabelSeven().Location = New System.Drawing.Point(13, 38)
        Me.GetFieldLabelSeven().Name = StringResources.LookupString(1433145361)
        Me.GetFieldLabelSeven().Size = New System.Drawing.Size(63, 20)
        Me.GetFieldLabelSeven().TabIndex = 31
        Me.GetFieldLabelSeven().Values.Text = StringResources.LookupString(1433166360)
        '
        'SummaryLabel
        '
        Me.GetSummaryLabel().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' SummaryLabel at (13, 9) labels ItemComboBox at (105, 5), the top row of SummaryGroup.
        Me.GetSummaryLabel().Location = New System.Drawing.Point(13, 9)
        Me.GetSummaryLabel().Name = StringResources.LookupString(1433171985)
        Me.GetSummaryLabel().Size = New System.Drawing.Size(30, 20)
        Me.GetSummaryLabel().TabIndex = 48
        Me.GetSummaryLabel().Values.Text = StringResources.LookupString(1433155302)
        '
        'FieldLabelSix
        '
        Me.GetFieldLabelSix().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' FieldLabelSix ends at 177 + 51 = 228, 6 pixels before InputTextThree at x 234 on the
        ' same row. Both start hidden.
        Me.GetFieldLabelSix().Location = New System.Drawing.Point(177, 67)
        Me.GetFieldLabelSix().Name = StringResources.LookupString(1433145395)
        Me.GetFieldLabelSix().Size = New System.Drawing.Size(51, 20)
        Me.GetFieldLabelSix().TabIndex = 32
        Me.GetFieldLabelSix().Values.Text = StringResources.LookupString(1433160174)
        Me.GetFieldLabelSix().Visible = False
        '
        'InputTextTwo
        '
        Me.GetInputTextTwo().Location = New System.Drawing.Point(105, 153)
        Me.GetInputTextTwo().Name = StringResources.LookupString(1433166567)
        ' ReadOnly lets the user read but not edit, and the box starts hidden. The same holds for
        ' InputTextFour and InputTextThree.
        Me.GetInputTextTwo().ReadOnly = True
        Me.GetInputTextTwo().Size = New System.Drawing.Size(56, 19)
        Me.GetInputTextTwo().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetInputTextTwo().StateCommon.Border.Rounding = 1
        Me.GetInputTextTwo().StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetInputTextTwo().TabIndex = 44
        Me.GetInputTextTwo().Visible = False
        '
        'ItemComboBox
        '
        Me.GetItemComboBox().AlwaysActive = False
        ' Bound to DecoderBindingSource, ItemComboBox moves that source's current item when the
        ' user picks an entry. CleanBindingSource, and through it SpareBindingSource, follow that
        ' item.
        Me.GetItemComboBox().DataSource = Me.GetDecoderBindingSource()
        Me.GetItemComboBox().DisplayMember = StringResources.LookupString(1433155292)
        Me.GetItemComboBox().DropBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetItemComboBox().DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.GetItemComboBox().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetItemComboBox().DropDownWidth = 166
        Me.GetItemComboBox().Location = New System.Drawing.Point(105, 5)
        Me.GetItemComboBox().Name = StringResources.LookupString(1433166577)
        Me.GetItemComboBox().Size = New System.Drawing.Size(185, 20)
        Me.GetItemComboBox().StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetItemComboBox().StateCommon.ComboBox.Border.Rounding = 1
        Me.GetItemComboBox().StateCommon.ComboBox.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Within SummaryGroup, Tab reaches ItemComboBox (47), then SelectComboBox (49), then
        ' ChoiceComboBox (50), then RegionCheckBox (51). Focus therefore jumps from the top row to
        ' the y 94 row before going back up to y 35.
        Me.GetItemComboBox().TabIndex = 47
        ' ValueMember differs from DisplayMember, so code reading SelectedValue gets that column,
        ' not the displayed text.
        Me.GetItemComboBox().ValueMember = StringResources.LookupString(1433156091)
        '
        'DecoderBindingSource
        '
        Me.GetDecoderBindingSource().DataMember = StringResources.LookupString(1433156242)
        ' DataSource is another BindingSource, so DataMember is resolved against
        ' PageBindingSource's current item. ItemComboBox therefore lists whatever belongs to the
        ' row selected in ChoiceComboBox, and the list changes whenever that position moves.
        Me.GetDecoderBindingSource().DataSource = Me.GetPageBindingSource()
        '
        'FieldLabelFive
        '
        Me.GetFieldLabelFive().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' FieldLabelFive at (13, 67) pairs with InputTextFour at (105, 65). Both start hidden.
        Me.GetFieldLabelFive().Location = New System.Drawing.Point(13, 67)
        Me.GetFieldLabelFive().Name = StringResources.LookupString(1433166555)
        Me.GetFieldLabelFive().Size = New System.Drawing.Size(67, 20)
        Me.GetFieldLabelFive().TabIndex = 33
        Me.GetFieldLabelFive().Values.Text = StringResources.LookupString(1433166504)
        Me.GetFieldLabelFive().Visible = False
        '
        'InputTextFour
        '
        Me.GetInputTextFour().Location = New System.Drawing.Point(105, 65)
        Me.GetInputTextFour().Name = StringResources.LookupString(1433166518)
        Me.GetInputTextFour().ReadOnly = True
        Me.GetInputTextFour().Size = New System.Drawing.Size(56, 19)
        Me.GetInputTextFour().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetInputTextFour().StateCommon.Border.Rounding = 1
        Me.GetInputTextFour().StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetInputTextFour().TabIndex = 39
        Me.GetInputTextFour().Visible = False
        '
        'FieldLabelTwo
        '
        Me.GetFieldLabelTwo().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.GetFieldLabelTwo().Location = New System.Drawing.Point(13, 152)
        Me.GetFieldLabelTwo().Name = StringResources.LookupString(1433166465)
        Me.GetFieldLabelTwo().Size = New System.Drawing.Size(81, 20)
        Me.GetFieldLabelTwo().TabIndex = 37
        Me.GetFieldLabelTwo().Values.Text = StringResources.LookupString(1433166701)
        Me.GetFieldLabelTwo().Visible = False
        '
        'InputTextThree
        '
        Me.GetInputTextThree().Location = New System.Drawing.Point(234, 65)
        Me.GetInputTextThree().Name = StringResources.LookupString(1433145384)
        Me.GetInputTextThree().ReadOnly = True
        Me.GetInputTextThree().Size = New System.Drawing.Size(56, 19)
        Me.GetInputTextThree().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetInputTextThree().StateCommon.Border.Rounding = 1
        Me.GetInputTextThree().StateCommon.Content.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetInputTextThree().TabIndex = 40
        Me.GetInputTextThree().Visible = False
        '
        'FieldLabelFour
        '
        Me.GetFieldLabelFour().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' FieldLabelFour is the visible label for the y 94 row of SelectComboBox and
        ' RegionCheckBox.
        Me.GetFieldLabelFour().Location = New System.Drawing.Point(13, 94)
        Me.GetFieldLabelFour().Name = StringResources.LookupString(1433172394)
        Me.GetFieldLabelFour().Size = New System.Drawing.Size(82, 20)
        Me.GetFieldLabelFour().TabIndex = 34
        Me.GetFieldLabelFour().Values.Text = StringResources.LookupString(1433166714)
        '
        'FieldLabelThree
        '
        Me.GetFieldLabelThree().LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        ' FieldLabelThree labels RegionSelect on the y 123 row, and both start hidden.
        Me.GetFieldLabelThree().Location = New System.Drawing.Point(13, 123)
        Me.GetFieldLabelThree().Name = StringResources.LookupString(1433166664)
        Me.GetFieldLabelThree().Size = New System.Drawing.Size(93, 20)
        Me.GetFieldLabelThree().TabIndex = 35
        Me.GetFieldLabelThree().Values.Text = StringResources.LookupString(1433166639)
        Me.GetFieldLabelThree().Visible = False
        '
        'ClickButtonTwo
        '
        Me.GetClickButtonTwo().Location = New System.Drawing.Point(322, 350)
        Me.GetClickButtonTwo().Name = StringResources.LookupString(1433166740)
        Me.GetClickButtonTwo().Size = New System.Drawing.Size(320, 30)
        Me.GetClickButtonTwo().StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetClickButtonTwo().StateCommon.Border.Rounding = 1
        Me.GetClickButtonTwo().StateCommon.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetClickButtonTwo().TabIndex = 51
        Me.GetClickButtonTwo().Values.Text = StringResources.LookupString(1433186740)
        '
        'BelrebexBindingSource
        '
        Me.GetBelrebexBindingSource().DataMember = StringResources.LookupString(1433166887)
        Me.GetBelrebexBindingSource().DataSource = Me.GetBelrebexData()
        '
        'BelrebexData
        '
        Me.GetBelrebexData().DataSetName = StringResources.LookupString(1433171300)
        Me.GetBelrebexData().SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'LoadWorker
        '
        Me.GetLoadWorker().WorkerReportsProgress = True
        Me.GetLoadWorker().WorkerSupportsCancellation = True
        '
        'SaveWorker
        '
        Me.GetSaveWorker().WorkerReportsProgress = True
        Me.GetSaveWorker().WorkerSupportsCancellation = True
        '
        'ExportWorker
        '
        Me.GetExportWorker().WorkerReportsProgress = True
        Me.GetExportWorker().WorkerSupportsCancellation = True
        '
        'ImportWorker
        '
        Me.GetImportWorker().WorkerReportsProgress = True
        Me.GetImportWorker().WorkerSupportsCancellation = True
        '
        'ArSource
        '
        Me.GetArSource().SetClearBeforeFill(True)
        '
        'MeSource
        '
        Me.GetMeSource().SetBackupDataSetBeforeUpdate(False)
        ' All numbered adapter slots are set to Nothing. ArSource is the only adapter handed to
        ' MeSource in this method.
        Me.GetMeSource().SetTableAdapter10(Nothing)
        ' Counting the call just above, thirteen numbered slots, 1 to 13, each receive Nothing
        ' here, in shuffled order.
        Me.GetMeSource().SetTableAdapter5(Nothing)
        Me.GetMeSource().SetTableAdapter6(Nothing)
        Me.GetMeSource().SetTableAdapter1(Nothing)
        Me.GetMeSource().SetTableAdapter2(Nothing)
        ' The object passed is the same ArSource configured with SetClearBeforeFill above, not a
        ' copy built for the manager.
        Me.GetMeSource().SetLocoDecoderAdapter(Me.GetArSource())
        Me.GetMeSource().SetTableAdapter11(Nothing)
        Me.GetMeSource().SetTableAdapter13(Nothing)
        Me.GetMeSource().SetTableAdapter12(Nothing)
        Me.GetMeSource().SetTableAdapter3(Nothing)
        Me.GetMeSource().SetTableAdapter7(Nothing)
        Me.GetMeSource().SetTableAdapter8(Nothing)
        Me.GetMeSource().SetTableAdapter9(Nothing)
        Me.GetMeSource().SetTableAdapter4(Nothing)
        Me.GetMeSource().SetUpdateOrder(TableAdapterManager3.AdapterUpdateOrder.InsertUpdateDelete)
        '
        'MeBindingSource
        '
        Me.GetMeBindingSource().DataMember = StringResources.LookupString(1433166901)
        Me.GetMeBindingSource().DataSource = Me.GetBelrebexData()
        '
        'AmSource
        '
        Me.GetAmSource().SetClearBeforeFill(True)
        '
        'RefreshWorker
        '
        Me.GetRefreshWorker().WorkerReportsProgress = True
        '
        'CleanWorker
        '
        Me.GetCleanWorker().WorkerReportsProgress = True
        '
        'CleanBindingSource
        '
        Me.GetCleanBindingSource().DataMember = StringResources.LookupString(1433156430)
        ' Second link of the chain: CleanBindingSource follows the current item of
        ' DecoderBindingSource, which follows PageBindingSource. One change of the top selection
        ' changes all three lists.
        Me.GetCleanBindingSource().DataSource = Me.GetDecoderBindingSource()
        '
        'SpareBindingSource
        '
        Me.GetSpareBindingSource().DataMember = StringResources.LookupString(1433156807)
        ' Third link: SpareBindingSource follows CleanBindingSource's current item. When
        ' CleanBindingSource has no current item, this source has nothing to show.
        Me.GetSpareBindingSource().DataSource = Me.GetCleanBindingSource()
        '
        'ParamCommonNamesSource
        '
        Me.GetParamCommonNamesSource().DataMember = StringResources.LookupString(1433156773)
        ' The Param sources bind to DecoderData directly rather than through PageBindingSource.
        ' Their lists do not follow the ChoiceComboBox selection.
        Me.GetParamCommonNamesSource().DataSource = Me.GetDecoderData()
        '
        'ParamDisplayTypesSource
        '
        Me.GetParamDisplayTypesSource().DataMember = StringResources.LookupString(1433156936)
        Me.GetParamDisplayTypesSource().DataSource = Me.GetDecoderData()
        '
        'ParamGroupsSource
        '
        Me.GetParamGroupsSource().DataMember = StringResources.LookupString(1433157095)
        Me.GetParamGroupsSource().DataSource = Me.GetDecoderData()
        '
        'DataEntryControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        ' With AutoScaleMode None, the dimensions above drive no scaling. Every Location and Size
        ' in this method is used as raw pixels at any system DPI or font size.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        ' ContentPanel is added only after all of its descendants are configured. Everything else
        ' on the control reaches the screen through this one child.
        Me.Controls.Add(Me.GetContentPanel())
        Me.Name = StringResources.LookupString(1433186919)
        ' 854 x 403 matches ContentPanel's design size. With Dock Fill, later resizing of the
        ' control carries the panel and its anchored children along.
        Me.Size = New System.Drawing.Size(854, 403)
        ' The EndInit block begins here and runs in the same order as the BeginInit block above.
        ' The combo boxes finish first, then the panels and groups, then the data components.
        CType(Me.GetPrimaryComboBox(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetSecondaryComboBox(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetContentPanel(), System.ComponentModel.ISupportInitialize).EndInit()
        ' ResumeLayout(False) resumes without a layout pass. PerformLayout then runs one pass
        ' after all children are set.
        Me.GetContentPanel().ResumeLayout(False)
        Me.GetContentPanel().PerformLayout()
        ' The inner panel ends initialization before its group, the reverse of the BeginInit order
        ' above.
        CType(Me.GetDetailsGroup().Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetDetailsGroup().Panel.ResumeLayout(False)
        Me.GetDetailsGroup().Panel.PerformLayout()
        CType(Me.GetDetailsGroup(), System.ComponentModel.ISupportInitialize).EndInit()
        ' Unlike its inner Panel, the group itself gets no PerformLayout call. Its own layout runs
        ' on the next layout request.
        Me.GetDetailsGroup().ResumeLayout(False)
        CType(Me.GetRegionComboBox(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetSummaryGroup().Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetSummaryGroup().Panel.ResumeLayout(False)
        Me.GetSummaryGroup().Panel.PerformLayout()
        CType(Me.GetSummaryGroup(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetSummaryGroup().ResumeLayout(False)
        CType(Me.GetRegionSelect(), System.ComponentModel.ISupportInitialize).EndInit()
        ' DecoderData is a DataSet, which reports when its initialization ends. A BindingSource
        ' whose source is still initializing holds back its own EndInit until that source
        ' finishes. That is why this call can come before DecoderData's EndInit on the next line.
        CType(Me.GetSusiManufacturersSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetDecoderData(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetChoiceComboBox(), System.ComponentModel.ISupportInitialize).EndInit()
        ' DecoderData has already ended its initialization on the line before last, so
        ' PageBindingSource binds at once. ChoiceComboBox has just ended its own initialization
        ' and picks up the list.
        CType(Me.GetPageBindingSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetSelectComboBox(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetItemComboBox(), System.ComponentModel.ISupportInitialize).EndInit()
        ' PageBindingSource has already finished initializing above, so this child binds to a
        ' ready parent. The order could be swapped, because a BindingSource waits for a parent
        ' BindingSource that is still initializing.
        CType(Me.GetDecoderBindingSource(), System.ComponentModel.ISupportInitialize).EndInit()
        ' BelrebexBindingSource ends before BelrebexData, in the same order and with the same
        ' deferral as SusiManufacturersSource and DecoderData above.
        CType(Me.GetBelrebexBindingSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetBelrebexData(), System.ComponentModel.ISupportInitialize).EndInit()
        ' MeBindingSource ends after BelrebexData, so its source is ready when it binds.
        CType(Me.GetMeBindingSource(), System.ComponentModel.ISupportInitialize).EndInit()
        ' CleanBindingSource ends after DecoderBindingSource, so each link of the chain finishes
        ' after the source it follows.
        CType(Me.GetCleanBindingSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetSpareBindingSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetParamCommonNamesSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetParamDisplayTypesSource(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetParamGroupsSource(), System.ComponentModel.ISupportInitialize).EndInit()
        ' Layout resumes without an immediate pass. Unlike the panels above, no PerformLayout
        ' follows here.
        Me.ResumeLayout(False)

    End Sub

End Class
