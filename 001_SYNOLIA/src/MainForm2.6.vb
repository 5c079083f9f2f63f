''' <summary>
''' Joins the pieces of MainForm2: the accessors that the handlers call, and the one place where
''' each menu item and button is joined to its handler.
''' </summary>
Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Called by the constructor right after InitializeComponent.
    ''' </summary>
    Private Sub WireHandlers()
        ' Tool buttons
        AddHandler ToolButton01.Click, AddressOf ToggleServiceClick
        AddHandler ToolButton02.Click, AddressOf ServiceButtonClick
        ' File
        AddHandler MenuItem21.Click, AddressOf ShowInfoDialog
        AddHandler MenuItem07.Click, AddressOf ShowDccTestDialog
        AddHandler CheckedMenuItem5.CheckedChanged, AddressOf StoreQuickOptionChanged
        AddHandler MenuItem11.Click, AddressOf ShowControlPanel
        AddHandler MenuItem09.Click, AddressOf ShowDecoderEditor
        AddHandler ClickMenuItem17.Click, AddressOf ShowKbmDialog
        AddHandler MenuItem23.Click, AddressOf OnCancelClick
        AddHandler ClickMenuItem1.Click, AddressOf OnCloseClick
        ' Tools
        AddHandler MenuItem26.Click, AddressOf ShowFloatingWindow
        AddHandler ClickMenuItem3.Click, AddressOf ShowKlocoDialogTopMost
        AddHandler MenuItem8.Click, AddressOf ShowSecondaryDialog2
        ' Settings
        AddHandler ClickMenuItem4.Click, AddressOf ShowLicenseDialog
        AddHandler ClickMenuItem5.Click, AddressOf ShowConfigDialog
        AddHandler ClickMenuItem6.Click, AddressOf ShowOptionsDialog
        AddHandler ClickMenuItem7.Click, AddressOf ShowSecondaryDialog
        AddHandler MenuItem20.Click, AddressOf ShowDialogAtMousePosition
        AddHandler ClickMenuItem16.Click, AddressOf ShowAndDisposeDialog
        AddHandler MenuItem10.Click, AddressOf ShowProfileManagerDialog
        ' View: themes
        AddHandler MenuItem02.Click, AddressOf SelectPaletteMode5Click
        AddHandler MenuItem04.Click, AddressOf SelectPaletteMode6Click
        AddHandler MenuItem03.Click, AddressOf SelectPaletteMode7Click
        AddHandler ClickMenuItem8.Click, AddressOf SelectPaletteMode2Click
        AddHandler ClickMenuItem9.Click, AddressOf SelectPaletteMode3Click
        AddHandler ClickMenuItem10.Click, AddressOf SelectPaletteMode4Click
        AddHandler ClickMenuItem11.Click, AddressOf SelectPaletteMode1Click
        AddHandler ClickMenuItem12.Click, AddressOf SelectPaletteMode0Click
        AddHandler ClickMenuItem13.Click, AddressOf SelectPaletteMode8Click
        AddHandler ClickMenuItem14.Click, AddressOf SelectPaletteMode9Click
        AddHandler ClickMenuItem15.Click, AddressOf SelectPaletteMode10Click
        AddHandler MenuItem12.Click, AddressOf SelectWindows7PaletteClick
        AddHandler MenuItem13.Click, AddressOf SelectAsphaltPaletteClick
        AddHandler MenuItem14.Click, AddressOf SelectChromePaletteClick
        AddHandler MenuItem15.Click, AddressOf SelectCreamPaletteClick
        AddHandler MenuItem16.Click, AddressOf SelectGreenPaletteClick
        AddHandler MenuItem17.Click, AddressOf SelectHazelPaletteClick
        AddHandler MenuItem18.Click, AddressOf SelectMcLanePaletteClick
        AddHandler MenuItem19.Click, AddressOf SelectPlasticPaletteClick
        ' View
        AddHandler CheckedMenuItem6.CheckedChanged, AddressOf SaveGlobalFormChromeSetting
        AddHandler CheckedMenuItem1.CheckedChanged, AddressOf OnCentralHeaderToggled
        AddHandler CheckedMenuItem2.CheckedChanged, AddressOf ToggleFirstPanelVisibility
        AddHandler CheckedMenuItem3.CheckedChanged, AddressOf ToggleSecondPanelVisibility
        AddHandler CheckedMenuItem4.CheckedChanged, AddressOf ToggleThirdPanelVisibility
        AddHandler MenuItem06.Click, AddressOf ToggleAlphaSorting
        AddHandler MenuItem08.Click, AddressOf TriggerRefresh
        AddHandler MenuItem24.Click, AddressOf OpenDialogAndCloseOnOk
        ' Help
        AddHandler ClickMenuItem18.Click, AddressOf OpenDocumentation
        AddHandler MenuItem25.Click, AddressOf LaunchExternalTool
        AddHandler MenuItem27.Click, AddressOf ShowHelpDialog
        AddHandler MenuItem05.Click, AddressOf OnExitClick
        ' Navigator: the pages F1-F5 and the collapse button of the left panel
        AddHandler OutlookBar.SelectionChanged, AddressOf OnOutlookBarSelectionChanged
        ' Both halves of the collapse are joined here, before ShowMainView may click the button.
        AddHandler ButtonSpecAny.Click, AddressOf HandleToggleSystemPanel
        AddHandler ButtonSpecAny.Click, AddressOf OnNavigatorToggled
        AddHandler RefreshTimer.Tick, AddressOf LayoutTiles
    End Sub

    Friend Function GetBindingComponent() As SwitchBoardControl
        Return BindingComponent
    End Function
    Friend Function GetButtonSpecAny() As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Return ButtonSpecAny
    End Function
    Friend Function GetCheckedMenuItem1() As ToolStripMenuItem
        Return CheckedMenuItem1
    End Function
    Friend Function GetCheckedMenuItem2() As ToolStripMenuItem
        Return CheckedMenuItem2
    End Function
    Friend Function GetCheckedMenuItem3() As ToolStripMenuItem
        Return CheckedMenuItem3
    End Function
    Friend Function GetCheckedMenuItem4() As ToolStripMenuItem
        Return CheckedMenuItem4
    End Function
    Friend Function GetCheckedMenuItem5() As ToolStripMenuItem
        Return CheckedMenuItem5
    End Function
    Friend Function GetClickMenuItem5() As ToolStripMenuItem
        Return ClickMenuItem5
    End Function
    Friend Function GetClickMenuItem6() As ToolStripMenuItem
        Return ClickMenuItem6
    End Function
    Friend Function GetClickMenuItem8() As ToolStripMenuItem
        Return ClickMenuItem8
    End Function
    Friend Function GetClickMenuItem10() As ToolStripMenuItem
        Return ClickMenuItem10
    End Function
    Friend Function GetClickMenuItem11() As ToolStripMenuItem
        Return ClickMenuItem11
    End Function
    Friend Function GetClickMenuItem12() As ToolStripMenuItem
        Return ClickMenuItem12
    End Function
    Friend Function GetClickMenuItem13() As ToolStripMenuItem
        Return ClickMenuItem13
    End Function
    Friend Function GetClickMenuItem14() As ToolStripMenuItem
        Return ClickMenuItem14
    End Function
    Friend Function GetClickMenuItem16() As ToolStripMenuItem
        Return ClickMenuItem16
    End Function
    Friend Function GetClickMenuItem17() As ToolStripMenuItem
        Return ClickMenuItem17
    End Function
    Friend Function GetDataComponent() As LocoTable
        Return DataComponent
    End Function
    Friend Function GetEventRegistry() As DeviceProtocol.BelrebexDevice
        Return belrebexInterface
    End Function
    Friend Function GetFlowPanel02() As FlowLayoutPanel
        Return FlowPanel02
    End Function
    Friend Function GetFormChromeCheck() As ToolStripMenuItem
        Return CheckedMenuItem6
    End Function
    Friend Function GetHazelPaletteMenuItem() As ToolStripMenuItem
        Return MenuItem17
    End Function
    Friend Function GetHeaderGroup2() As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Return HeaderGroup2
    End Function
    Friend Function GetHeaderGroup3() As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Return HeaderGroup3
    End Function
    Friend Function GetHeaderGroup4() As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Return HeaderGroup4
    End Function
    Friend Function GetHeaderGroupMain() As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Return HeaderGroupMain
    End Function
    Friend Function GetHeaderMain() As ComponentFactory.Krypton.Toolkit.KryptonHeader
        Return HeaderMain
    End Function
    Friend Function GetMenuItem02() As ToolStripMenuItem
        Return MenuItem02
    End Function
    Friend Function GetMenuItem03() As ToolStripMenuItem
        Return MenuItem03
    End Function
    Friend Function GetMenuItem04() As ToolStripMenuItem
        Return MenuItem04
    End Function
    Friend Function GetMenuItem05() As ToolStripMenuItem
        Return MenuItem05
    End Function
    Friend Function GetMenuItem06() As ToolStripMenuItem
        Return MenuItem06
    End Function
    Friend Function GetMenuItem07() As ToolStripMenuItem
        Return MenuItem07
    End Function
    Friend Function GetMenuItem11() As ToolStripMenuItem
        Return MenuItem11
    End Function
    Friend Function GetMenuItem12() As ToolStripMenuItem
        Return MenuItem12
    End Function
    Friend Function GetMenuItem13() As ToolStripMenuItem
        Return MenuItem13
    End Function
    Friend Function GetMenuItem14() As ToolStripMenuItem
        Return MenuItem14
    End Function
    Friend Function GetMenuItem15() As ToolStripMenuItem
        Return MenuItem15
    End Function
    Friend Function GetMenuItem16() As ToolStripMenuItem
        Return MenuItem16
    End Function
    Friend Function GetMenuItem18() As ToolStripMenuItem
        Return MenuItem18
    End Function
    Friend Function GetMenuItem19() As ToolStripMenuItem
        Return MenuItem19
    End Function
    Friend Function GetMenuItem20() As ToolStripMenuItem
        Return MenuItem20
    End Function
    Friend Function GetMenuItem21() As ToolStripMenuItem
        Return MenuItem21
    End Function
    Friend Function GetNavigatorTabControl() As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
        Return NavigatorTabControl
    End Function
    Friend Function GetOffice2007SilverMenuItem() As ToolStripMenuItem
        Return ClickMenuItem9
    End Function
    Friend Function GetOutlookBar() As AC.ExtendedRenderer.Navigator.OutlookBar
        Return OutlookBar
    End Function
    Friend Function GetProgrammingLockedMenuItem() As ToolStripMenuItem
        Return ClickMenuItem4
    End Function
    Friend Function GetScheduleMenuItem() As ToolStripMenuItem
        Return MenuItem10
    End Function
    Friend Function GetSecondNavigatorTabControl() As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
        Return SecondNavigatorTabControl
    End Function
    Friend Function GetServiceCheckMenuItem() As ToolStripMenuItem
        Return ClickMenuItem7
    End Function
    Friend Function GetServiceHandle() As DeviceProtocol.ControlGroup
        Return centralUnit
    End Function
    Friend Function GetSparklePurpleMenuItem() As ToolStripMenuItem
        Return ClickMenuItem15
    End Function
    Friend Function GetSplitContainer() As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
        Return SplitContainer
    End Function
    Friend Function GetStateComponent() As DecoderStatusControl
        Return StateComponent
    End Function
    Friend Function GetStateStore() As MainForm3
        Return visualDisplay
    End Function
    Friend Sub SetStateStore(ByVal value As MainForm3)
        visualDisplay = value
    End Sub
    Friend Function GetStatusLabel01() As ToolStripStatusLabel
        Return StatusLabel01
    End Function
    Friend Function GetTestDialog() As SYNOLIA.DCCTestDialog
        Return dccTestDialog
    End Function
    Friend Sub SetTestDialog(ByVal value As SYNOLIA.DCCTestDialog)
        dccTestDialog = value
    End Sub
    Friend Function GetThemeMenuItem() As ToolStripMenuItem
        Return MenuItem5
    End Function
    Friend Function GetToolButton01() As ToolStripButton
        Return ToolButton01
    End Function
    Friend Function GetToolButton02() As ToolStripButton
        Return ToolButton02
    End Function
    Friend Function GetTopLeftPanel() As DeviceTestPanel
        Return ManagerComponent
    End Function
    Friend Function GetViewHost() As DecoderManagerControl
        Return ViewHost
    End Function
    ''' <summary>The window's own settings store, read by ApplyWindowSettings.</summary>
    Private Function SettingsStore() As DecoderDataSetModule.SettingsStore
        Return _controlLink
    End Function
    Friend Function StatusIndicator() As DeviceTestPanel
        Return ManagerComponent
    End Function

End Class

''' <summary>
''' The names under which the main window asks the device session and the central unit for their
''' state; each stands for the device member of the same meaning.
''' </summary>
Friend Module MainForm2DeviceNames
    <System.Runtime.CompilerServices.Extension()> Friend Function IsProgrammerPresent(ByVal device As DeviceProtocol.BelrebexDevice) As Boolean
        Return device.GetIsRunning()
    End Function
    <System.Runtime.CompilerServices.Extension()> Friend Function IsSyncActive(ByVal device As DeviceProtocol.BelrebexDevice) As Boolean
        Return device.GetIsSuspended()
    End Function
    <System.Runtime.CompilerServices.Extension()> Friend Function IsNetworkActive(ByVal device As DeviceProtocol.BelrebexDevice) As Boolean
        Return device.GetIsVisible()
    End Function
    <System.Runtime.CompilerServices.Extension()> Friend Function IsServiceActive(ByVal device As DeviceProtocol.BelrebexDevice) As Boolean
        Return device.GetIsLoaded()
    End Function
    <System.Runtime.CompilerServices.Extension()> Friend Function IsRemoteActive(ByVal device As DeviceProtocol.BelrebexDevice) As Boolean
        Return device.GetIsEnabled()
    End Function
    <System.Runtime.CompilerServices.Extension()> Friend Sub ReloadList(ByVal device As DeviceProtocol.BelrebexDevice)
        device.Refresh()
    End Sub
    <System.Runtime.CompilerServices.Extension()> Friend Sub Activate(ByVal unit As DeviceProtocol.ControlGroup, ByVal delay As Integer)
        unit.StartPollAfterDelay(delay)
    End Sub
    <System.Runtime.CompilerServices.Extension()> Friend Sub Deactivate(ByVal unit As DeviceProtocol.ControlGroup)
        unit.StartBackgroundTask()
    End Sub
End Module
