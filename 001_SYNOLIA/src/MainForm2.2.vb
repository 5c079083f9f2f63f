Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

        ' Create Components
        Me._components = New System.ComponentModel.Container()
        Dim B1 As New AC.ExtendedRenderer.Navigator.OutlookBarButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
        Dim B2 As New AC.ExtendedRenderer.Navigator.OutlookBarButton
        Dim B3 As New AC.ExtendedRenderer.Navigator.OutlookBarButton
        Dim B4 As New AC.ExtendedRenderer.Navigator.OutlookBarButton
        Dim B5 As New AC.ExtendedRenderer.Navigator.OutlookBarButton
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel02 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabel01 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer()
        Me.SplitContainer = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.PrimaryPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.NavigatorTabControl = New AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl(Me._components)
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.OutlookBar = New AC.ExtendedRenderer.Navigator.OutlookBar()
        Me.HeaderMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.ButtonSpecAny = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HeaderGroupMain = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.SecondNavigatorTabControl = New AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl(Me._components)
        Me.ThirdTabPage = New System.Windows.Forms.TabPage()
        Me.HeaderGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.SizeChangedPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FlowPanel01 = New System.Windows.Forms.FlowLayoutPanel()
        Me.HeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.SizeChangedPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FlowPanel02 = New System.Windows.Forms.FlowLayoutPanel()
        Me.HeaderGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.Panel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FourthTabPage = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage01 = New System.Windows.Forms.TabPage()
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ToolButton01 = New System.Windows.Forms.ToolStripButton()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckedMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolButton02 = New System.Windows.Forms.ToolStripButton()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckedMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckedMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckedMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckedMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckedMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator01 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClickMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtraComponent = New StatusPanel()
        Me.SettingsComponent = New ActionPanel()
        Me.TileHost = New SettingsPage()
        Me.ManagerComponent = New DeviceTestPanel()
        Me.BindingComponent = New SwitchBoardControl()
        Me.DataComponent = New LocoTable()
        Me.ViewHost = New DecoderManagerControl()
        Me.ContentHost = New SettingsView()
        Me.StateComponent = New DecoderStatusControl()

        ' Turn off components while we assemble
        Me.StatusBar.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        CType(Me.SplitContainer.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.PrimaryPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrimaryPanel.SuspendLayout()
        Me.NavigatorTabControl.SuspendLayout()
        Me.FirstTabPage.SuspendLayout()
        Me.SecondTabPage.SuspendLayout()
        CType(Me.HeaderGroupMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGroupMain.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderGroupMain.Panel.SuspendLayout()
        Me.HeaderGroupMain.SuspendLayout()
        Me.SecondNavigatorTabControl.SuspendLayout()
        Me.ThirdTabPage.SuspendLayout()
        CType(Me.HeaderGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderGroup3.Panel.SuspendLayout()
        Me.HeaderGroup3.SuspendLayout()
        CType(Me.SizeChangedPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SizeChangedPanel2.SuspendLayout()
        CType(Me.HeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderGroup2.Panel.SuspendLayout()
        Me.HeaderGroup2.SuspendLayout()
        CType(Me.SizeChangedPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SizeChangedPanel1.SuspendLayout()
        Me.FlowPanel02.SuspendLayout()
        CType(Me.HeaderGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGroup4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderGroup4.Panel.SuspendLayout()
        Me.HeaderGroup4.SuspendLayout()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.FourthTabPage.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage01.SuspendLayout()
        Me.MainMenuStrip.SuspendLayout()

        Me.SuspendLayout()

        ' 
        ' StatusBar
        ' 
        Me.StatusBar.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel02, Me.StatusLabel01})
        Me.StatusBar.Location = New System.Drawing.Point(0, 540)
        Me.StatusBar.Name = StringResources.LookupString(1433194893)
        Me.StatusBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusBar.Size = New System.Drawing.Size(1008, 22)
        Me.StatusBar.TabIndex = 7
        Me.StatusBar.Text = StringResources.LookupString(1433194893)
        ' 
        ' StatusLabel02
        ' 
        Me.StatusLabel02.Name = StringResources.LookupString(1433194906)
        Me.StatusLabel02.Size = New System.Drawing.Size(872, 17)
        Me.StatusLabel02.Spring = True
        ' 
        ' StatusLabel01
        ' 
        Me.StatusLabel01.Name = StringResources.LookupString(1433195113)
        Me.StatusLabel01.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.StatusLabel01.Size = New System.Drawing.Size(121, 17)
        Me.StatusLabel01.Text = StringResources.LookupString(1433195121)
        ' 
        ' RefreshTimer
        ' 
        Me.RefreshTimer.Interval = 300
        ' 
        ' ToolStripContainer
        ' 
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.SplitContainer)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.StateComponent)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(1008, 513)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Name = StringResources.LookupString(1433195093)
        Me.ToolStripContainer.Size = New System.Drawing.Size(1008, 540)
        Me.ToolStripContainer.TabIndex = 6
        Me.ToolStripContainer.Text = StringResources.LookupString(1433195093)
        ' 
        ' ToolStripContainer.TopToolStripPanel
        ' 
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.MainMenuStrip)
        ' 
        ' SplitContainer
        ' 
        Me.SplitContainer.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer.Location = New System.Drawing.Point(0, 59)
        Me.SplitContainer.Name = StringResources.LookupString(1433195067)
        ' 
        ' SplitContainer.Panel1
        ' 
        Me.SplitContainer.Panel1.Controls.Add(Me.PrimaryPanel)
        ' 
        ' SplitContainer.Panel2
        ' 
        Me.SplitContainer.Panel2.Controls.Add(Me.HeaderGroupMain)
        Me.SplitContainer.Size = New System.Drawing.Size(1008, 454)
        Me.SplitContainer.SplitterDistance = 156
        Me.SplitContainer.SplitterWidth = 0
        Me.SplitContainer.TabIndex = 1
        ' 
        ' PrimaryPanel
        ' 
        Me.PrimaryPanel.Controls.Add(Me.NavigatorTabControl)
        Me.PrimaryPanel.Controls.Add(Me.OutlookBar)
        Me.PrimaryPanel.Controls.Add(Me.HeaderMain)
        Me.PrimaryPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrimaryPanel.Location = New System.Drawing.Point(0, 0)
        Me.PrimaryPanel.Name = StringResources.LookupString(1433195035)
        Me.PrimaryPanel.Size = New System.Drawing.Size(156, 454)
        Me.PrimaryPanel.TabIndex = 0
        ' 
        ' NavigatorTabControl
        ' 
        Me.NavigatorTabControl.Controls.Add(Me.FirstTabPage)
        Me.NavigatorTabControl.Controls.Add(Me.SecondTabPage)
        Me.NavigatorTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigatorTabControl.DrawBorder = True
        Me.NavigatorTabControl.Location = New System.Drawing.Point(0, 30)
        Me.NavigatorTabControl.Name = StringResources.LookupString(1433195236)
        Me.NavigatorTabControl.SelectedIndex = 0
        Me.NavigatorTabControl.Size = New System.Drawing.Size(156, 224)
        Me.NavigatorTabControl.TabIndex = 10
        ' 
        ' FirstTabPage
        ' 
        Me.FirstTabPage.AutoScroll = True
        Me.FirstTabPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FirstTabPage.Controls.Add(Me.ExtraComponent)
        Me.FirstTabPage.Location = New System.Drawing.Point(4, 14)
        Me.FirstTabPage.Name = StringResources.LookupString(1433195206)
        Me.FirstTabPage.Size = New System.Drawing.Size(148, 206)
        Me.FirstTabPage.TabIndex = 0
        Me.FirstTabPage.Text = StringResources.LookupString(1433195206)
        Me.FirstTabPage.UseVisualStyleBackColor = True
        ' 
        ' SecondTabPage
        ' 
        Me.SecondTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.SecondTabPage.Controls.Add(Me.SettingsComponent)
        Me.SecondTabPage.Location = New System.Drawing.Point(4, 14)
        Me.SecondTabPage.Name = StringResources.LookupString(1433195222)
        Me.SecondTabPage.Size = New System.Drawing.Size(148, 206)
        Me.SecondTabPage.TabIndex = 1
        Me.SecondTabPage.Text = StringResources.LookupString(1433195222)
        Me.SecondTabPage.UseVisualStyleBackColor = True
        ' 
        ' OutlookBar
        ' 
        Me.OutlookBar.ButtonColorHoveringBottom = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.OutlookBar.ButtonColorHoveringTop = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OutlookBar.ButtonColorPassiveBottom = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.OutlookBar.ButtonColorPassiveTop = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.OutlookBar.ButtonColorSelectedAndHoveringBottom = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.OutlookBar.ButtonColorSelectedAndHoveringTop = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.OutlookBar.ButtonColorSelectedBottom = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OutlookBar.ButtonColorSelectedTop = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.OutlookBar.ButtonHeight = 35
        B1.BuddyPage1 = StringResources.LookupString(1433195206)
        B1.BuddyPage2 = StringResources.LookupString(1433195174)
        B1.Image = CType((CType(resources.GetObject(StringResources.LookupString(1433195190)), System.Drawing.Icon)), System.Drawing.Icon)
        B1.Selected = True
        B1.Tag1 = StringResources.LookupString(1433195160)
        B1.Tag2 = StringResources.LookupString(1433195160)
        B1.Text = StringResources.LookupString(1433195160)
        B2.BuddyPage1 = StringResources.LookupString(1433195206)
        B2.BuddyPage2 = StringResources.LookupString(1433195370)
        B2.Image = CType((CType(resources.GetObject(StringResources.LookupString(1433195386)), System.Drawing.Icon)), System.Drawing.Icon)
        B2.Tag1 = Nothing
        B2.Tag2 = Nothing
        B2.Text = StringResources.LookupString(1433155542)
        B3.BuddyPage1 = StringResources.LookupString(1433195206)
        B3.BuddyPage2 = StringResources.LookupString(1433195356)
        B3.Image = CType((CType(resources.GetObject(StringResources.LookupString(1433195308)), System.Drawing.Icon)), System.Drawing.Icon)
        B3.Tag1 = Nothing
        B3.Tag2 = Nothing
        B3.Text = StringResources.LookupString(1433194761)
        B4.BuddyPage1 = StringResources.LookupString(1433195206)
        B4.BuddyPage2 = StringResources.LookupString(1433195278)
        B4.Image = CType((CType(resources.GetObject(StringResources.LookupString(1433195294)), System.Drawing.Icon)), System.Drawing.Icon)
        B4.Tag1 = Nothing
        B4.Tag2 = Nothing
        B4.Text = StringResources.LookupString(1433195488)
        B5.BuddyPage1 = StringResources.LookupString(1433195206)
        B5.BuddyPage2 = StringResources.LookupString(1433195466)
        B5.Image = CType((CType(resources.GetObject(StringResources.LookupString(1433195482)), System.Drawing.Icon)), System.Drawing.Icon)
        B5.Tag1 = Nothing
        B5.Tag2 = Nothing
        B5.Text = StringResources.LookupString(1433195452)
        Me.OutlookBar.Buttons.Add(B1)
        Me.OutlookBar.Buttons.Add(B2)
        Me.OutlookBar.Buttons.Add(B3)
        Me.OutlookBar.Buttons.Add(B4)
        Me.OutlookBar.Buttons.Add(B5)
        Me.OutlookBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OutlookBar.DrawBorders = True
        Me.OutlookBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.OutlookBar.ForeColorSelected = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.OutlookBar.Location = New System.Drawing.Point(0, 254)
        Me.OutlookBar.MinimumSize = New System.Drawing.Size(16, 40)
        Me.OutlookBar.Name = StringResources.LookupString(1433195401)
        Me.OutlookBar.OutlookBarLineColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.OutlookBar.RemoveTopBorder = True
        Me.OutlookBar.Renderer = CType(2, AC.ExtendedRenderer.Navigator.Renderer)
        Me.OutlookBar.Size = New System.Drawing.Size(156, 200)
        Me.OutlookBar.TabIndex = 11
        Me.OutlookBar.Text = StringResources.LookupString(1433195401)
        ' 
        ' HeaderMain
        ' 
        Me.HeaderMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny})
        Me.HeaderMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderMain.Location = New System.Drawing.Point(0, 0)
        Me.HeaderMain.Name = StringResources.LookupString(1433195415)
        Me.HeaderMain.Size = New System.Drawing.Size(156, 30)
        Me.HeaderMain.StateNormal.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.HeaderMain.TabIndex = 13
        Me.HeaderMain.Values.Description = String.Empty
        Me.HeaderMain.Values.Heading = StringResources.LookupString(1433195642)
        Me.HeaderMain.Values.Image = Nothing
        ' 
        ' ButtonSpecAny
        ' 
        Me.ButtonSpecAny.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
        Me.ButtonSpecAny.UniqueName = StringResources.LookupString(1433195595)
        ' 
        ' HeaderGroupMain
        ' 
        Me.HeaderGroupMain.AutoSize = True
        Me.HeaderGroupMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup3})
        Me.HeaderGroupMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderGroupMain.HeaderVisibleSecondary = False
        Me.HeaderGroupMain.Location = New System.Drawing.Point(0, 0)
        Me.HeaderGroupMain.Name = StringResources.LookupString(1433195556)
        ' 
        ' HeaderGroupMain.Panel
        ' 
        Me.HeaderGroupMain.Panel.Controls.Add(Me.SecondNavigatorTabControl)
        Me.HeaderGroupMain.Size = New System.Drawing.Size(852, 454)
        Me.HeaderGroupMain.TabIndex = 1
        Me.HeaderGroupMain.ValuesPrimary.Heading = StringResources.LookupString(1433195531)
        Me.HeaderGroupMain.ValuesPrimary.Image = Nothing
        ' 
        ' ButtonSpecHeaderGroup3
        ' 
        Me.ButtonSpecHeaderGroup3.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.ButtonSpecHeaderGroup3.UniqueName = StringResources.LookupString(1433195522)
        Me.ButtonSpecHeaderGroup3.Visible = False
        ' 
        ' SecondNavigatorTabControl
        ' 
        Me.SecondNavigatorTabControl.Controls.Add(Me.ThirdTabPage)
        Me.SecondNavigatorTabControl.Controls.Add(Me.FourthTabPage)
        Me.SecondNavigatorTabControl.Controls.Add(Me.TabPage8)
        Me.SecondNavigatorTabControl.Controls.Add(Me.TabPage7)
        Me.SecondNavigatorTabControl.Controls.Add(Me.TabPage01)
        Me.SecondNavigatorTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondNavigatorTabControl.DrawBorder = False
        Me.SecondNavigatorTabControl.Location = New System.Drawing.Point(0, 0)
        Me.SecondNavigatorTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.SecondNavigatorTabControl.Name = StringResources.LookupString(1433195771)
        Me.SecondNavigatorTabControl.SelectedIndex = 0
        Me.SecondNavigatorTabControl.Size = New System.Drawing.Size(850, 422)
        Me.SecondNavigatorTabControl.TabIndex = 0
        ' 
        ' ThirdTabPage
        ' 
        Me.ThirdTabPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ThirdTabPage.Controls.Add(Me.HeaderGroup3)
        Me.ThirdTabPage.Controls.Add(Me.HeaderGroup2)
        Me.ThirdTabPage.Controls.Add(Me.HeaderGroup4)
        Me.ThirdTabPage.Location = New System.Drawing.Point(4, 14)
        Me.ThirdTabPage.Margin = New System.Windows.Forms.Padding(0)
        Me.ThirdTabPage.Name = StringResources.LookupString(1433195174)
        Me.ThirdTabPage.Size = New System.Drawing.Size(842, 404)
        Me.ThirdTabPage.TabIndex = 0
        Me.ThirdTabPage.Text = StringResources.LookupString(1433195174)
        Me.ThirdTabPage.UseVisualStyleBackColor = True
        ' 
        ' HeaderGroup3
        ' 
        Me.HeaderGroup3.AutoSize = True
        Me.HeaderGroup3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup2})
        Me.HeaderGroup3.DataBindings.Add(New System.Windows.Forms.Binding(StringResources.LookupString(1433195741), My.MySettings.Default, StringResources.LookupString(1433195695), True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HeaderGroup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderGroup3.HeaderVisibleSecondary = False
        Me.HeaderGroup3.Location = New System.Drawing.Point(0, 483)
        Me.HeaderGroup3.Name = StringResources.LookupString(1433195704)
        ' 
        ' HeaderGroup3.Panel
        ' 
        Me.HeaderGroup3.Panel.Controls.Add(Me.SizeChangedPanel2)
        Me.HeaderGroup3.Size = New System.Drawing.Size(842, 0)
        Me.HeaderGroup3.TabIndex = 3
        Me.HeaderGroup3.ValuesPrimary.Heading = StringResources.LookupString(1433195678)
        Me.HeaderGroup3.ValuesPrimary.Image = Nothing
        Me.HeaderGroup3.Visible = My.MySettings.Default.LocoboardVisible
        ' 
        ' ButtonSpecHeaderGroup2
        ' 
        Me.ButtonSpecHeaderGroup2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.ButtonSpecHeaderGroup2.UniqueName = StringResources.LookupString(1433195887)
        Me.ButtonSpecHeaderGroup2.Visible = False
        ' 
        ' SizeChangedPanel2
        ' 
        Me.SizeChangedPanel2.AutoSize = True
        Me.SizeChangedPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SizeChangedPanel2.Controls.Add(Me.FlowPanel01)
        Me.SizeChangedPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SizeChangedPanel2.Location = New System.Drawing.Point(0, 0)
        Me.SizeChangedPanel2.Name = StringResources.LookupString(1433183161)
        Me.SizeChangedPanel2.Size = New System.Drawing.Size(840, 0)
        Me.SizeChangedPanel2.TabIndex = 4
        ' 
        ' FlowPanel01
        ' 
        Me.FlowPanel01.AutoSize = True
        Me.FlowPanel01.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowPanel01.BackColor = System.Drawing.Color.Transparent
        Me.FlowPanel01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanel01.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanel01.Name = StringResources.LookupString(1433195848)
        Me.FlowPanel01.Size = New System.Drawing.Size(840, 0)
        Me.FlowPanel01.TabIndex = 0
        ' 
        ' HeaderGroup2
        ' 
        Me.HeaderGroup2.AutoSize = True
        Me.HeaderGroup2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1})
        Me.HeaderGroup2.DataBindings.Add(New System.Windows.Forms.Binding(StringResources.LookupString(1433195741), My.MySettings.Default, StringResources.LookupString(1433195820), True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HeaderGroup2.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderGroup2.HeaderVisibleSecondary = False
        Me.HeaderGroup2.Location = New System.Drawing.Point(0, 345)
        Me.HeaderGroup2.Name = StringResources.LookupString(1433195827)
        ' 
        ' HeaderGroup2.Panel
        ' 
        Me.HeaderGroup2.Panel.Controls.Add(Me.SizeChangedPanel1)
        Me.HeaderGroup2.Size = New System.Drawing.Size(842, 138)
        Me.HeaderGroup2.TabIndex = 2
        Me.HeaderGroup2.ValuesPrimary.Heading = StringResources.LookupString(1433195801)
        Me.HeaderGroup2.ValuesPrimary.Image = Nothing
        Me.HeaderGroup2.Visible = My.MySettings.Default.SwitchboardVisible
        ' 
        ' ButtonSpecHeaderGroup1
        ' 
        Me.ButtonSpecHeaderGroup1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.ButtonSpecHeaderGroup1.UniqueName = StringResources.LookupString(1433196008)
        ' 
        ' SizeChangedPanel1
        ' 
        Me.SizeChangedPanel1.AutoSize = True
        Me.SizeChangedPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SizeChangedPanel1.Controls.Add(Me.FlowPanel02)
        Me.SizeChangedPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SizeChangedPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SizeChangedPanel1.Name = StringResources.LookupString(1433171140)
        Me.SizeChangedPanel1.Size = New System.Drawing.Size(840, 107)
        Me.SizeChangedPanel1.TabIndex = 0
        ' 
        ' FlowPanel02
        ' 
        Me.FlowPanel02.AutoSize = True
        Me.FlowPanel02.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowPanel02.BackColor = System.Drawing.Color.Transparent
        Me.FlowPanel02.Controls.Add(Me.TileHost)
        Me.FlowPanel02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanel02.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanel02.Name = StringResources.LookupString(1433195969)
        Me.FlowPanel02.Size = New System.Drawing.Size(840, 107)
        Me.FlowPanel02.TabIndex = 21
        ' 
        ' HeaderGroup4
        ' 
        Me.HeaderGroup4.AutoSize = True
        Me.HeaderGroup4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.HeaderGroup4.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup4})
        Me.HeaderGroup4.DataBindings.Add(New System.Windows.Forms.Binding(StringResources.LookupString(1433195741), My.MySettings.Default, StringResources.LookupString(1433195946), True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HeaderGroup4.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderGroup4.HeaderVisibleSecondary = False
        Me.HeaderGroup4.Location = New System.Drawing.Point(0, 0)
        Me.HeaderGroup4.Name = StringResources.LookupString(1433195957)
        ' 
        ' HeaderGroup4.Panel
        ' 
        Me.HeaderGroup4.Panel.Controls.Add(Me.Panel3)
        Me.HeaderGroup4.Size = New System.Drawing.Size(842, 345)
        Me.HeaderGroup4.TabIndex = 4
        Me.HeaderGroup4.ValuesPrimary.Heading = StringResources.LookupString(1433195931)
        Me.HeaderGroup4.ValuesPrimary.Image = Nothing
        Me.HeaderGroup4.Visible = My.MySettings.Default.MonitorVisible
        ' 
        ' ButtonSpecHeaderGroup4
        ' 
        Me.ButtonSpecHeaderGroup4.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.ButtonSpecHeaderGroup4.UniqueName = StringResources.LookupString(1433195887)
        ' 
        ' Panel3
        ' 
        Me.Panel3.AutoSize = True
        Me.Panel3.Controls.Add(Me.ManagerComponent)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.MinimumSize = New System.Drawing.Size(0, 314)
        Me.Panel3.Name = StringResources.LookupString(1433182752)
        Me.Panel3.Size = New System.Drawing.Size(840, 314)
        Me.Panel3.TabIndex = 4
        ' 
        ' FourthTabPage
        ' 
        Me.FourthTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.FourthTabPage.Controls.Add(Me.BindingComponent)
        Me.FourthTabPage.Location = New System.Drawing.Point(4, 14)
        Me.FourthTabPage.Margin = New System.Windows.Forms.Padding(0)
        Me.FourthTabPage.Name = StringResources.LookupString(1433195370)
        Me.FourthTabPage.Size = New System.Drawing.Size(842, 404)
        Me.FourthTabPage.TabIndex = 1
        Me.FourthTabPage.Text = StringResources.LookupString(1433195370)
        Me.FourthTabPage.UseVisualStyleBackColor = True
        ' 
        ' TabPage8
        ' 
        Me.TabPage8.Controls.Add(Me.DataComponent)
        Me.TabPage8.Location = New System.Drawing.Point(4, 14)
        Me.TabPage8.Name = StringResources.LookupString(1433195356)
        Me.TabPage8.Size = New System.Drawing.Size(842, 404)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = StringResources.LookupString(1433195356)
        Me.TabPage8.UseVisualStyleBackColor = True
        ' 
        ' TabPage7
        ' 
        Me.TabPage7.Controls.Add(Me.ViewHost)
        Me.TabPage7.Location = New System.Drawing.Point(4, 14)
        Me.TabPage7.Name = StringResources.LookupString(1433195278)
        Me.TabPage7.Size = New System.Drawing.Size(842, 404)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = StringResources.LookupString(1433195278)
        Me.TabPage7.UseVisualStyleBackColor = True
        ' 
        ' TabPage01
        ' 
        Me.TabPage01.Controls.Add(Me.ContentHost)
        Me.TabPage01.Location = New System.Drawing.Point(4, 14)
        Me.TabPage01.Name = StringResources.LookupString(1433195466)
        Me.TabPage01.Size = New System.Drawing.Size(842, 404)
        Me.TabPage01.TabIndex = 4
        Me.TabPage01.Text = StringResources.LookupString(1433195466)
        Me.TabPage01.UseVisualStyleBackColor = True
        ' 
        ' MainMenuStrip
        ' 
        Me.MainMenuStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.MainMenuStrip.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButton01, Me.FileMenuItem, Me.ToolButton02, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem7})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = StringResources.LookupString(1433196137)
        Me.MainMenuStrip.Size = New System.Drawing.Size(1008, 27)
        Me.MainMenuStrip.TabIndex = 5
        Me.MainMenuStrip.Text = StringResources.LookupString(1433196137)
        ' 
        ' ToolButton01
        ' 
        Me.ToolButton01.AutoSize = False
        Me.ToolButton01.Enabled = False
        Me.ToolButton01.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolButton01.Image = ImageResources2.GetBitmap20()
        Me.ToolButton01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolButton01.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolButton01.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolButton01.Name = StringResources.LookupString(1433196153)
        Me.ToolButton01.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolButton01.Size = New System.Drawing.Size(66, 20)
        Me.ToolButton01.Text = StringResources.LookupString(1433171035)
        Me.ToolButton01.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolButton01.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        ' 
        ' FileMenuItem
        ' 
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem21, Me.MenuItem07, Me.CheckedMenuItem5, Me.MenuItem11, Me.MenuItem09, Me.ClickMenuItem17, Me.MenuItem23, Me.ClickMenuItem1})
        Me.FileMenuItem.Name = StringResources.LookupString(1433196126)
        Me.FileMenuItem.Size = New System.Drawing.Size(57, 23)
        Me.FileMenuItem.Text = StringResources.LookupString(1433196066)
        ' 
        ' MenuItem21
        ' 
        Me.MenuItem21.Name = StringResources.LookupString(1433196085)
        Me.MenuItem21.Size = New System.Drawing.Size(228, 22)
        Me.MenuItem21.Text = StringResources.LookupString(1433196056)
        ' 
        ' MenuItem07
        ' 
        Me.MenuItem07.Enabled = False
        Me.MenuItem07.Name = StringResources.LookupString(1433196286)
        Me.MenuItem07.Size = New System.Drawing.Size(228, 22)
        Me.MenuItem07.Text = StringResources.LookupString(1433196250)
        Me.MenuItem07.Visible = False
        ' 
        ' CheckedMenuItem5
        ' 
        Me.CheckedMenuItem5.CheckOnClick = True
        Me.CheckedMenuItem5.Name = StringResources.LookupString(1433196195)
        Me.CheckedMenuItem5.Size = New System.Drawing.Size(228, 22)
        Me.CheckedMenuItem5.Text = StringResources.LookupString(1433196161)
        ' 
        ' MenuItem11
        ' 
        Me.MenuItem11.Enabled = False
        Me.MenuItem11.Name = StringResources.LookupString(1433196391)
        Me.MenuItem11.Size = New System.Drawing.Size(228, 22)
        Me.MenuItem11.Text = StringResources.LookupString(1433196361)
        ' 
        ' MenuItem09
        ' 
        Me.MenuItem09.Name = StringResources.LookupString(1433196375)
        Me.MenuItem09.Size = New System.Drawing.Size(228, 22)
        Me.MenuItem09.Text = StringResources.LookupString(1433196301)
        Me.MenuItem09.Visible = False
        ' 
        ' ClickMenuItem17
        ' 
        Me.ClickMenuItem17.Enabled = False
        Me.ClickMenuItem17.Name = StringResources.LookupString(1433196309)
        Me.ClickMenuItem17.Size = New System.Drawing.Size(228, 22)
        Me.ClickMenuItem17.Text = StringResources.LookupString(1433196533)
        Me.ClickMenuItem17.Visible = False
        ' 
        ' MenuItem23
        ' 
        Me.MenuItem23.Name = StringResources.LookupString(1433196483)
        Me.MenuItem23.Size = New System.Drawing.Size(228, 22)
        Me.MenuItem23.Text = StringResources.LookupString(1433196475)
        ' 
        ' ClickMenuItem1
        ' 
        Me.ClickMenuItem1.Name = StringResources.LookupString(1433196442)
        Me.ClickMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.ClickMenuItem1.Text = StringResources.LookupString(1433196669)
        ' 
        ' ToolButton02
        ' 
        Me.ToolButton02.AutoSize = False
        Me.ToolButton02.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.ToolButton02.Image = ImageResources2.GetBitmap20()
        Me.ToolButton02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolButton02.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolButton02.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolButton02.Name = StringResources.LookupString(1433196623)
        Me.ToolButton02.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolButton02.Size = New System.Drawing.Size(82, 20)
        Me.ToolButton02.Text = StringResources.LookupString(1433171507)
        Me.ToolButton02.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolButton02.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        ' 
        ' MenuItem2
        ' 
        Me.MenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem26, Me.ClickMenuItem3, Me.MenuItem8})
        Me.MenuItem2.Name = StringResources.LookupString(1433196626)
        Me.MenuItem2.Size = New System.Drawing.Size(76, 23)
        Me.MenuItem2.Text = StringResources.LookupString(1433196593)
        ' 
        ' MenuItem26
        ' 
        Me.MenuItem26.Name = StringResources.LookupString(1433196545)
        Me.MenuItem26.Size = New System.Drawing.Size(224, 22)
        Me.MenuItem26.Text = StringResources.LookupString(1433196799)
        ' 
        ' ClickMenuItem3
        ' 
        Me.ClickMenuItem3.Name = StringResources.LookupString(1433196750)
        Me.ClickMenuItem3.Size = New System.Drawing.Size(224, 22)
        Me.ClickMenuItem3.Text = StringResources.LookupString(1433196711)
        ' 
        ' MenuItem8
        ' 
        Me.MenuItem8.Name = StringResources.LookupString(1433196685)
        Me.MenuItem8.Size = New System.Drawing.Size(224, 22)
        Me.MenuItem8.Text = StringResources.LookupString(1433196924)
        Me.MenuItem8.Visible = False
        ' 
        ' MenuItem3
        ' 
        Me.MenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClickMenuItem4, Me.ClickMenuItem5, Me.ClickMenuItem6, Me.ClickMenuItem7, Me.MenuItem20, Me.ClickMenuItem16, Me.MenuItem10})
        Me.MenuItem3.Name = StringResources.LookupString(1433196888)
        Me.MenuItem3.Size = New System.Drawing.Size(90, 23)
        Me.MenuItem3.Text = StringResources.LookupString(1433196851)
        ' 
        ' ClickMenuItem4
        ' 
        Me.ClickMenuItem4.Name = StringResources.LookupString(1433196831)
        Me.ClickMenuItem4.Size = New System.Drawing.Size(210, 22)
        Me.ClickMenuItem4.Text = StringResources.LookupString(1433197053)
        ' 
        ' ClickMenuItem5
        ' 
        Me.ClickMenuItem5.Name = StringResources.LookupString(1433197001)
        Me.ClickMenuItem5.Size = New System.Drawing.Size(210, 22)
        Me.ClickMenuItem5.Text = StringResources.LookupString(1433196968)
        ' 
        ' ClickMenuItem6
        ' 
        Me.ClickMenuItem6.Name = StringResources.LookupString(1433196981)
        Me.ClickMenuItem6.Size = New System.Drawing.Size(210, 22)
        Me.ClickMenuItem6.Text = StringResources.LookupString(1433197158)
        ' 
        ' ClickMenuItem7
        ' 
        Me.ClickMenuItem7.Name = StringResources.LookupString(1433197124)
        Me.ClickMenuItem7.Size = New System.Drawing.Size(210, 22)
        Me.ClickMenuItem7.Text = StringResources.LookupString(1433197110)
        ' 
        ' MenuItem20
        ' 
        Me.MenuItem20.Name = StringResources.LookupString(1433197077)
        Me.MenuItem20.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem20.Text = StringResources.LookupString(1433197297)
        ' 
        ' ClickMenuItem16
        ' 
        Me.ClickMenuItem16.Name = StringResources.LookupString(1433197274)
        Me.ClickMenuItem16.Size = New System.Drawing.Size(210, 22)
        Me.ClickMenuItem16.Text = StringResources.LookupString(1433197235)
        ' 
        ' MenuItem10
        ' 
        Me.MenuItem10.Name = StringResources.LookupString(1433197209)
        Me.MenuItem10.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem10.Text = StringResources.LookupString(1433197432)
        ' 
        ' MenuItem4
        ' 
        Me.MenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem5, Me.CheckedMenuItem6, Me.Separator1, Me.CheckedMenuItem1, Me.Separator2, Me.MenuItem6, Me.Separator01, Me.MenuItem06, Me.MenuItem08, Me.MenuItem24})
        Me.MenuItem4.Name = StringResources.LookupString(1433197380)
        Me.MenuItem4.Size = New System.Drawing.Size(59, 23)
        Me.MenuItem4.Text = StringResources.LookupString(1433197351)
        ' 
        ' MenuItem5
        ' 
        Me.MenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem02, Me.MenuItem04, Me.MenuItem03, Me.ClickMenuItem8, Me.ClickMenuItem9, Me.ClickMenuItem10, Me.ClickMenuItem11, Me.ClickMenuItem12, Me.ClickMenuItem13, Me.ClickMenuItem14, Me.ClickMenuItem15, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19})
        Me.MenuItem5.Name = StringResources.LookupString(1433197369)
        Me.MenuItem5.Size = New System.Drawing.Size(240, 22)
        Me.MenuItem5.Text = StringResources.LookupString(1433197339)
        ' 
        ' MenuItem02
        ' 
        Me.MenuItem02.Name = StringResources.LookupString(1433197546)
        Me.MenuItem02.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem02.Text = StringResources.LookupString(1433197508)
        ' 
        ' MenuItem04
        ' 
        Me.MenuItem04.Name = StringResources.LookupString(1433197485)
        Me.MenuItem04.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem04.Text = StringResources.LookupString(1433197445)
        ' 
        ' MenuItem03
        ' 
        Me.MenuItem03.Name = StringResources.LookupString(1433197676)
        Me.MenuItem03.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem03.Text = StringResources.LookupString(1433197635)
        ' 
        ' ClickMenuItem8
        ' 
        Me.ClickMenuItem8.Name = StringResources.LookupString(1433197609)
        Me.ClickMenuItem8.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem8.Text = StringResources.LookupString(1433197571)
        ' 
        ' ClickMenuItem9
        ' 
        Me.ClickMenuItem9.Name = StringResources.LookupString(1433197804)
        Me.ClickMenuItem9.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem9.Text = StringResources.LookupString(1433197764)
        ' 
        ' ClickMenuItem10
        ' 
        Me.ClickMenuItem10.Name = StringResources.LookupString(1433197739)
        Me.ClickMenuItem10.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem10.Text = StringResources.LookupString(1433197698)
        ' 
        ' ClickMenuItem11
        ' 
        Me.ClickMenuItem11.Name = StringResources.LookupString(1433197928)
        Me.ClickMenuItem11.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem11.Text = StringResources.LookupString(1433197894)
        ' 
        ' ClickMenuItem12
        ' 
        Me.ClickMenuItem12.Name = StringResources.LookupString(1433197908)
        Me.ClickMenuItem12.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem12.Text = StringResources.LookupString(1433196066)
        ' 
        ' ClickMenuItem13
        ' 
        Me.ClickMenuItem13.Name = StringResources.LookupString(1433197878)
        Me.ClickMenuItem13.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem13.Text = StringResources.LookupString(1433197843)
        ' 
        ' ClickMenuItem14
        ' 
        Me.ClickMenuItem14.Name = StringResources.LookupString(1433198048)
        Me.ClickMenuItem14.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem14.Text = StringResources.LookupString(1433198043)
        ' 
        ' ClickMenuItem15
        ' 
        Me.ClickMenuItem15.Name = StringResources.LookupString(1433197990)
        Me.ClickMenuItem15.Size = New System.Drawing.Size(179, 22)
        Me.ClickMenuItem15.Text = StringResources.LookupString(1433197953)
        ' 
        ' MenuItem12
        ' 
        Me.MenuItem12.Name = StringResources.LookupString(1433198188)
        Me.MenuItem12.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem12.Text = StringResources.LookupString(1433198156)
        ' 
        ' MenuItem13
        ' 
        Me.MenuItem13.Name = StringResources.LookupString(1433198172)
        Me.MenuItem13.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem13.Text = StringResources.LookupString(1433198141)
        ' 
        ' MenuItem14
        ' 
        Me.MenuItem14.Name = StringResources.LookupString(1433198095)
        Me.MenuItem14.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem14.Text = StringResources.LookupString(1433198097)
        ' 
        ' MenuItem15
        ' 
        Me.MenuItem15.Name = StringResources.LookupString(1433198308)
        Me.MenuItem15.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem15.Text = StringResources.LookupString(1433198279)
        ' 
        ' MenuItem16
        ' 
        Me.MenuItem16.Name = StringResources.LookupString(1433198299)
        Me.MenuItem16.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem16.Text = StringResources.LookupString(1433198270)
        ' 
        ' MenuItem17
        ' 
        Me.MenuItem17.Name = StringResources.LookupString(1433198258)
        Me.MenuItem17.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem17.Text = StringResources.LookupString(1433198229)
        ' 
        ' MenuItem18
        ' 
        Me.MenuItem18.Name = StringResources.LookupString(1433198441)
        Me.MenuItem18.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem18.Text = StringResources.LookupString(1433198411)
        ' 
        ' MenuItem19
        ' 
        Me.MenuItem19.Name = StringResources.LookupString(1433198430)
        Me.MenuItem19.Size = New System.Drawing.Size(179, 22)
        Me.MenuItem19.Text = StringResources.LookupString(1433198399)
        ' 
        ' CheckedMenuItem6
        ' 
        Me.CheckedMenuItem6.Checked = My.MySettings.Default.GlobalAllowFormChrome
        Me.CheckedMenuItem6.CheckOnClick = True
        Me.CheckedMenuItem6.Name = StringResources.LookupString(1433198385)
        Me.CheckedMenuItem6.Size = New System.Drawing.Size(240, 22)
        Me.CheckedMenuItem6.Text = StringResources.LookupString(1433198564)
        ' 
        ' Separator1
        ' 
        Me.Separator1.Name = StringResources.LookupString(1433198530)
        Me.Separator1.Size = New System.Drawing.Size(237, 6)
        ' 
        ' CheckedMenuItem1
        ' 
        Me.CheckedMenuItem1.Checked = My.MySettings.Default.CentralHeaderVisible
        Me.CheckedMenuItem1.CheckOnClick = True
        Me.CheckedMenuItem1.Name = StringResources.LookupString(1433198504)
        Me.CheckedMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.CheckedMenuItem1.Text = StringResources.LookupString(1433198471)
        ' 
        ' Separator2
        ' 
        Me.Separator2.Name = StringResources.LookupString(1433190502)
        Me.Separator2.Size = New System.Drawing.Size(237, 6)
        ' 
        ' MenuItem6
        ' 
        Me.MenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckedMenuItem2, Me.CheckedMenuItem3, Me.CheckedMenuItem4})
        Me.MenuItem6.Name = StringResources.LookupString(1433190476)
        Me.MenuItem6.Size = New System.Drawing.Size(240, 22)
        Me.MenuItem6.Text = StringResources.LookupString(1433195160)
        ' 
        ' CheckedMenuItem2
        ' 
        Me.CheckedMenuItem2.Checked = My.MySettings.Default.MonitorVisible
        Me.CheckedMenuItem2.CheckOnClick = True
        Me.CheckedMenuItem2.Name = StringResources.LookupString(1433190445)
        Me.CheckedMenuItem2.Size = New System.Drawing.Size(177, 22)
        Me.CheckedMenuItem2.Text = StringResources.LookupString(1433190406)
        ' 
        ' CheckedMenuItem3
        ' 
        Me.CheckedMenuItem3.Checked = My.MySettings.Default.SwitchboardVisible
        Me.CheckedMenuItem3.CheckOnClick = True
        Me.CheckedMenuItem3.Name = StringResources.LookupString(1433190639)
        Me.CheckedMenuItem3.Size = New System.Drawing.Size(177, 22)
        Me.CheckedMenuItem3.Text = StringResources.LookupString(1433190597)
        ' 
        ' CheckedMenuItem4
        ' 
        Me.CheckedMenuItem4.Checked = My.MySettings.Default.LocoboardVisible
        Me.CheckedMenuItem4.CheckOnClick = True
        Me.CheckedMenuItem4.Name = StringResources.LookupString(1433190571)
        Me.CheckedMenuItem4.Size = New System.Drawing.Size(177, 22)
        Me.CheckedMenuItem4.Text = StringResources.LookupString(1433190531)
        ' 
        ' Separator01
        ' 
        Me.Separator01.Name = StringResources.LookupString(1433190763)
        Me.Separator01.Size = New System.Drawing.Size(237, 6)
        ' 
        ' MenuItem06
        ' 
        Me.MenuItem06.Checked = My.MySettings.Default.LocoAlphaSorting
        Me.MenuItem06.CheckOnClick = True
        Me.MenuItem06.Name = StringResources.LookupString(1433190769)
        Me.MenuItem06.Size = New System.Drawing.Size(240, 22)
        Me.MenuItem06.Text = StringResources.LookupString(1433190715)
        ' 
        ' MenuItem08
        ' 
        Me.MenuItem08.Name = StringResources.LookupString(1433190676)
        Me.MenuItem08.Size = New System.Drawing.Size(240, 22)
        Me.MenuItem08.Text = StringResources.LookupString(1433146312)
        ' 
        ' MenuItem24
        ' 
        Me.MenuItem24.Name = StringResources.LookupString(1433190859)
        Me.MenuItem24.Size = New System.Drawing.Size(240, 22)
        Me.MenuItem24.Text = StringResources.LookupString(1433190825)
        ' 
        ' MenuItem7
        ' 
        Me.MenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClickMenuItem18, Me.MenuItem25, Me.MenuItem27, Me.MenuItem05})
        Me.MenuItem7.Name = StringResources.LookupString(1433190837)
        Me.MenuItem7.Size = New System.Drawing.Size(44, 23)
        Me.MenuItem7.Text = StringResources.LookupString(1433190812)
        ' 
        ' ClickMenuItem18
        ' 
        Me.ClickMenuItem18.Name = StringResources.LookupString(1433190800)
        Me.ClickMenuItem18.Size = New System.Drawing.Size(202, 22)
        Me.ClickMenuItem18.Text = StringResources.LookupString(1433191027)
        ' 
        ' MenuItem25
        ' 
        Me.MenuItem25.Name = StringResources.LookupString(1433190981)
        Me.MenuItem25.Size = New System.Drawing.Size(202, 22)
        Me.MenuItem25.Text = StringResources.LookupString(1433190947)
        ' 
        ' MenuItem27
        ' 
        Me.MenuItem27.Name = StringResources.LookupString(1433190921)
        Me.MenuItem27.Size = New System.Drawing.Size(202, 22)
        Me.MenuItem27.Text = StringResources.LookupString(1433191140)
        ' 
        ' MenuItem05
        ' 
        Me.MenuItem05.Name = StringResources.LookupString(1433191116)
        Me.MenuItem05.Size = New System.Drawing.Size(202, 22)
        Me.MenuItem05.Text = StringResources.LookupString(1433191103)
        ' 
        ' ExtraComponent
        ' 
        Me.ExtraComponent.AutoSize = True
        Me.ExtraComponent.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExtraComponent.Location = New System.Drawing.Point(0, 0)
        Me.ExtraComponent.Name = StringResources.LookupString(1433191071)
        Me.ExtraComponent.Size = New System.Drawing.Size(131, 478)
        Me.ExtraComponent.TabIndex = 0
        ' 
        ' SettingsComponent
        ' 
        Me.SettingsComponent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SettingsComponent.Location = New System.Drawing.Point(0, 0)
        Me.SettingsComponent.Name = StringResources.LookupString(1433191272)
        Me.SettingsComponent.Size = New System.Drawing.Size(148, 206)
        Me.SettingsComponent.TabIndex = 0
        ' 
        ' TileHost
        ' 
        Me.TileHost.SetClassId(1)
        Me.TileHost.SetClientNode(0)
        Me.TileHost.BackColor = System.Drawing.Color.Transparent
        Me.TileHost.CausesValidation = False
        Me.TileHost.Location = New System.Drawing.Point(0, 0)
        Me.TileHost.Margin = New System.Windows.Forms.Padding(0)
        Me.TileHost.Name = StringResources.LookupString(1433191282)
        Me.TileHost.Size = New System.Drawing.Size(132, 107)
        Me.TileHost.TabIndex = 12
        ' 
        ' ManagerComponent
        ' 
        Me.ManagerComponent.SetMode(0)
        Me.ManagerComponent.CausesValidation = False
        Me.ManagerComponent.Location = New System.Drawing.Point(0, 0)
        Me.ManagerComponent.SetTestMode(False)
        Me.ManagerComponent.Name = StringResources.LookupString(1433191233)
        Me.ManagerComponent.Size = New System.Drawing.Size(946, 311)
        Me.ManagerComponent.TabIndex = 1
        ' 
        ' BindingComponent
        ' 
        Me.BindingComponent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BindingComponent.Location = New System.Drawing.Point(0, 0)
        Me.BindingComponent.Name = StringResources.LookupString(1433191211)
        Me.BindingComponent.Size = New System.Drawing.Size(842, 404)
        Me.BindingComponent.TabIndex = 0
        ' 
        ' DataComponent
        ' 
        Me.DataComponent.AutoSize = True
        Me.DataComponent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataComponent.Location = New System.Drawing.Point(0, 0)
        Me.DataComponent.Name = StringResources.LookupString(1433191223)
        Me.DataComponent.Size = New System.Drawing.Size(842, 404)
        Me.DataComponent.TabIndex = 6
        ' 
        ' ViewHost
        ' 
        Me.ViewHost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewHost.Location = New System.Drawing.Point(0, 0)
        Me.ViewHost.Name = StringResources.LookupString(1433191173)
        Me.ViewHost.Size = New System.Drawing.Size(842, 404)
        Me.ViewHost.TabIndex = 0
        ' 
        ' ContentHost
        ' 
        Me.ContentHost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentHost.Location = New System.Drawing.Point(0, 0)
        Me.ContentHost.Name = StringResources.LookupString(1433191403)
        Me.ContentHost.Size = New System.Drawing.Size(842, 404)
        Me.ContentHost.TabIndex = 0
        ' 
        ' StateComponent
        ' 
        Me.StateComponent.Dock = System.Windows.Forms.DockStyle.Top
        Me.StateComponent.Location = New System.Drawing.Point(0, 0)
        Me.StateComponent.Name = StringResources.LookupString(1433191408)
        Me.StateComponent.Size = New System.Drawing.Size(1008, 59)
        Me.StateComponent.TabIndex = 5
        ' 
        ' MainForm2
        ' 
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(1008, 562)
        Me.Controls.Add(Me.ToolStripContainer)
        Me.Controls.Add(Me.StatusBar)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Icon = CType(resources.GetObject(StringResources.LookupString(1433146345)), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(50, 50)
        Me.Name = StringResources.LookupString(1433191380)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Header.Content.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text = StringResources.LookupString(1433172829)
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ResumeLayout(False)
        Me.ToolStripContainer.PerformLayout()
        CType(Me.SplitContainer.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.Panel2.PerformLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.PrimaryPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimaryPanel.ResumeLayout(False)
        Me.PrimaryPanel.PerformLayout()
        Me.NavigatorTabControl.ResumeLayout(False)
        Me.FirstTabPage.ResumeLayout(False)
        Me.FirstTabPage.PerformLayout()
        Me.SecondTabPage.ResumeLayout(False)
        CType(Me.HeaderGroupMain.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroupMain.Panel.ResumeLayout(False)
        CType(Me.HeaderGroupMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroupMain.ResumeLayout(False)
        Me.SecondNavigatorTabControl.ResumeLayout(False)
        Me.ThirdTabPage.ResumeLayout(False)
        Me.ThirdTabPage.PerformLayout()
        CType(Me.HeaderGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroup3.Panel.ResumeLayout(False)
        Me.HeaderGroup3.Panel.PerformLayout()
        CType(Me.HeaderGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroup3.ResumeLayout(False)
        CType(Me.SizeChangedPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SizeChangedPanel2.ResumeLayout(False)
        Me.SizeChangedPanel2.PerformLayout()
        CType(Me.HeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroup2.Panel.ResumeLayout(False)
        Me.HeaderGroup2.Panel.PerformLayout()
        CType(Me.HeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroup2.ResumeLayout(False)
        CType(Me.SizeChangedPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SizeChangedPanel1.ResumeLayout(False)
        Me.SizeChangedPanel1.PerformLayout()
        Me.FlowPanel02.ResumeLayout(False)
        CType(Me.HeaderGroup4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroup4.Panel.ResumeLayout(False)
        Me.HeaderGroup4.Panel.PerformLayout()
        CType(Me.HeaderGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroup4.ResumeLayout(False)
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.FourthTabPage.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage01.ResumeLayout(False)
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
