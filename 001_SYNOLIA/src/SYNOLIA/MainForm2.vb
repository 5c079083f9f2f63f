' Builds and tears down the main window. ShowMainView calls ApplyWindowSettings, which restores
' the title, header visibility, indicator states and two tile panels from stored settings, and
' then applies menu and collapse state on top of that. On load the form subscribes seven
' BelrebexDevice callbacks and a resize handler, and on closing it removes them and stops
' RefreshTimer. ApplyWindowSettings fills _slots with DashboardPanel tiles and adds them to
' FlowPanel01. LayoutTiles reads _slots(0) and indexes FlowPanel01.Controls by slot number, so it
' depends on that setup having run first.
Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend Sub ShowMainView()
        ApplyWindowSettings()
        UpdatePaletteMenuChecks()
        GetCheckedMenuItem5.Checked = True
        MenuItem07.Visible = True
        Dim arg As String
        If My.Application.CommandLineArgs.Count > 0 Then
            For Each arg In My.Application.CommandLineArgs
                Dim upperArg As String = UCase(arg)
                ' Each argument is upper-cased before it is compared with the resource string, and
                ' any single match makes MenuItem09 visible.
                If upperArg = StringResources.LookupString(1433191356) Then
                    MenuItem09.Visible = True
                End If
            Next
        End If
        ' Collapsing is done by clicking the header button. It comes after ApplyWindowSettings, so
        ' the expanded splitter distance and header height have already been recorded.
        If ProjectSettings.GetSettings().SystemPanelCollapsed Then
            GetButtonSpecAny.PerformClick()
        End If
    End Sub

    Private Sub ApplyWindowSettings()
        Dim licenseSuffix As String = String.Empty
        ' A demo key adds a suffix to the title and hides GetCheckedMenuItem5. ShowMainView later
        ' checks that item but leaves its visibility alone.
        If Activation.KeyKind = Activation.LicenseKind.Demo Then
            licenseSuffix = StringResources.LookupString(1433191303)
            GetCheckedMenuItem5.Visible = False
        End If
        Dim tileHeight, slotArea, tileWidth, maxArea As Integer
        Dim currentScreen As System.Windows.Forms.Screen
        Dim i, tileIndex As Integer
        Me.Text = String.Format(StringResources.LookupString(1433191534), CStr(My.Application.Info.Version.Major), CStr(My.Application.Info.Version.Minor), licenseSuffix, Startup.ProfileStorage.GetCachedProfileName())
        ' These are read before any collapse, so they hold the expanded layout to restore later.
        _expandedSplitterDistance = GetSplitContainer.SplitterDistance
        _expandedHeight = GetHeaderMain.Height
        GetCheckedMenuItem1.Checked = ProjectSettings.GetSettings().CentralHeaderVisible
        GetStateComponent.Visible = ProjectSettings.GetSettings().CentralHeaderVisible
        GetHeaderGroup4.Visible = ProjectSettings.GetSettings().MonitorVisible
        GetHeaderGroup2.Visible = ProjectSettings.GetSettings().SwitchboardVisible
        GetHeaderGroup3.Visible = ProjectSettings.GetSettings().LocoboardVisible
        StatusIndicator.SetActive(CBool(SettingsStore.ReadValue(StringResources.LookupString(1433191495), CStr(False))))
        ' CByte throws OverflowException if the stored level is outside 0 to 255.
        StatusIndicator.SetLevel(CByte(CInt(SettingsStore.ReadValue(StringResources.LookupString(1433191506), StringResources.LookupString(1433146302)))))
        GetBindingComponent.InnerIndicator.SetActive(CBool(SettingsStore.ReadValue(StringResources.LookupString(1433191487), CStr(False))))
        GetBindingComponent.InnerIndicator.SetLevel(CByte(CInt(SettingsStore.ReadValue(StringResources.LookupString(1433191428), StringResources.LookupString(1433170168)))))
        GetOutlookBar.Buttons(0).Selected = True
        GetHeaderGroupMain.ValuesPrimary.Heading = GetOutlookBar.SelectedButton.ToString()
        ' Each indicator starts in its False state until the device callbacks registered in
        ' OnFormLoad report otherwise.
        UpdateStatusSafe(False)
        UpdateSyncEnabledSafe(False)
        UpdateNetworkInfoSafe(False)
        UpdateServiceEnabledSafe(False)
        ' This panel only measures tile size. The ReDim below discards it.
        _slots(0) = New DashboardPanel()
        tileHeight = _slots(0).Height
        tileWidth = _slots(0).Width
        slotArea = tileHeight * tileWidth
        maxArea = 0
        For Each currentScreen In System.Windows.Forms.Screen.AllScreens
            If maxArea < currentScreen.Bounds.Height * currentScreen.Bounds.Width Then
                maxArea = currentScreen.Bounds.Height * currentScreen.Bounds.Width
            End If
        Next
        ' Allocates enough tiles to cover the largest screen. For example, 1920x1080 is 2073600
        ' pixels; with 200x150 tiles (30000) the ceiling of 69.12 is 70. The ReDim then creates
        ' indices 0 to 70, which is 71 tiles. _currentIndex stays the last valid index.
        _currentIndex = CInt(Math.Ceiling(maxArea / slotArea))
        ReDim _slots(_currentIndex)
        For i = 0 To _currentIndex
            _slots(i) = New DashboardPanel()
            ' Owner ids are 1-based, one above each slot index.
            _slots(i).SetOwnerId(i + 1)
            _slots(i).Initialize()
        Next
        FlowPanel01.Controls.AddRange(_slots)
        TileHost.SetTileType(CByte(SettingsStore.ReadValue(StringResources.LookupString(1433191659), StringResources.LookupString(1433170168))))
        TileHost.SetTileValue(CInt(SettingsStore.ReadValue(StringResources.LookupString(1433191672), StringResources.LookupString(1433170168))))
        ' Thirteen tiles (2 to 14) are created. Each one builds its setting keys and its control
        ' name from a fixed prefix plus the index.
        For tileIndex = 2 To 14
            AddTile(CByte(SettingsStore.ReadValue(StringResources.LookupString(1433191626) & CStr(tileIndex), StringResources.LookupString(1433170168))), CInt(SettingsStore.ReadValue(StringResources.LookupString(1433191640) & CStr(tileIndex), StringResources.LookupString(1433146302))), StringResources.LookupString(1433191595) & CStr(tileIndex))
        Next
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every handler added to BelrebexDevice here is removed in OnFormClosing. Keep both lists in
        ' step, or the device keeps calling into a closed form.
        DeviceProtocol.BelrebexDevice.AddCountHandler(AddressOf UpdateStatusSafe)
        DeviceProtocol.BelrebexDevice.AddAlarmHandler(AddressOf UpdateRemoteEnabledSafe)
        DeviceProtocol.BelrebexDevice.AddSessionHandler(AddressOf UpdateSyncEnabledSafe)
        DeviceProtocol.BelrebexDevice.AddVisibleChanged(AddressOf UpdateNetworkInfoSafe)
        DeviceProtocol.BelrebexDevice.AddResultHandler(AddressOf UpdateServiceEnabledSafe)
        DeviceProtocol.BelrebexDevice.AddLevelHandler(AddressOf UpdateIconSafe)
        DeviceProtocol.BelrebexDevice.AddFlagHandler(AddressOf UpdateLogoSafe)
        AddHandler FlowPanel01.SizeChanged, AddressOf OnPanelSizeChanged
        ' Runs once so the initial visibility matches the panel size before any resize.
        LayoutTiles(sender, e)
        LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433191611))
    End Sub

    Private Sub OnPanelSizeChanged(sender As Object, e As EventArgs)
        LayoutTiles(sender, e)
    End Sub

    Private Sub LayoutTiles(sender As Object, e As EventArgs)
        Dim columns, i, tileHeight, tileWidth, visibleCount As Integer
        Dim panelHeight As Integer = FlowPanel01.Height
        Dim panelWidth As Integer = FlowPanel01.Width
        tileHeight = _slots(0).Height
        tileWidth = _slots(0).Width
        ' Worked example: a 650x320 panel with 200x150 tiles gives 3 columns and 2 rows, so 6
        ' visible. Controls 1 to 5 are shown and 6 to _currentIndex are hidden. This relies on
        ' FlowPanel01.Controls holding only the slots, in _slots order.
        columns = panelWidth \ tileWidth
        Dim rows As Integer = panelHeight \ tileHeight
        ' A panel shorter than one tile still shows one row's worth of columns.
        If rows = 0 Then
            visibleCount = columns
        Else
            visibleCount = columns * rows
        End If
        ' Control 0 is never changed here, so the first tile keeps whatever visibility it already
        ' has.
        For i = 1 To visibleCount - 1
            FlowPanel01.Controls(i).Visible = True
        Next
        ' With zero tiles fitting, this keeps the hide loop from starting at index 0.
        If visibleCount = 0 Then
            visibleCount = 1
        End If
        For i = visibleCount To _currentIndex
            FlowPanel01.Controls(i).Visible = False
        Next
    End Sub

    Private Sub AddTile(tileType As Byte, tileValue As Integer, tileName As String)
        Dim tile As New SettingsPage()
        tile.SetTileType(tileType)
        tile.SetTileValue(tileValue)
        tile.Name = tileName
        FlowPanel02.Controls.Add(tile)
    End Sub

    Private Sub OnFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' These removals pair with the subscriptions in OnFormLoad. Removal order does not need to
        ' match subscription order.
        DeviceProtocol.BelrebexDevice.RemoveLevelHandler(AddressOf UpdateIconSafe)
        DeviceProtocol.BelrebexDevice.RemoveFlagHandler(AddressOf UpdateLogoSafe)
        DeviceProtocol.BelrebexDevice.RemoveCountHandler(AddressOf UpdateStatusSafe)
        DeviceProtocol.BelrebexDevice.RemoveAlarmHandler(AddressOf UpdateRemoteEnabledSafe)
        DeviceProtocol.BelrebexDevice.RemoveSessionHandler(AddressOf UpdateSyncEnabledSafe)
        DeviceProtocol.BelrebexDevice.RemoveVisibleChanged(AddressOf UpdateNetworkInfoSafe)
        DeviceProtocol.BelrebexDevice.RemoveResultHandler(AddressOf UpdateServiceEnabledSafe)
        RemoveHandler RefreshTimer.Tick, AddressOf LayoutTiles
        RemoveHandler FlowPanel01.SizeChanged, AddressOf OnPanelSizeChanged
        RefreshTimer.Stop()
        RefreshTimer.Enabled = False
        LogSettings()
    End Sub
End Class
