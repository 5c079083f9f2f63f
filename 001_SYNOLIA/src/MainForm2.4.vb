' Holds the main window's event handlers. They save the layout and theme, switch Krypton palettes,
' collapse and expand the navigator, open dialogs, and refresh toolbar and menu state from other
' threads. Each palette handler sets the global palette on Startup's Krypton manager, copies the
' choice into ProjectSettings, saves it, and then calls UpdatePaletteMenuChecks, which reads that
' state back to tick one theme menu item. Each *Safe method moves its work onto the UI thread
' through Invoke and runs the matching *Ui method, which queries GetEventRegistry or
' GetServiceHandle. LogSettings writes splitter and panel state when the window is minimized, and
' ApplyNavigatorLayout uses _initialized as the navigator's collapsed flag.
Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Builds one key per SettingsPage by removing the fixed substring from the page name and
    ''' adding a prefix. A page named "PanelDropDownEscludoLayoutSuper3" gives the keys
    ''' "LayoutSuperiore3" and "LayoutInferiore3". If a name lacks the substring, the whole name is
    ''' appended. Controls that are not SettingsPage are skipped, and every value is stored as a
    ''' string through CStr.
    ''' </summary>
    Private Sub LogSettings()
        Dim ctrl As Control
        Dim page As SettingsPage
        For Each ctrl In Me.GetFlowPanel02().Controls
            If TypeOf (ctrl) Is SettingsPage Then
                page = New SettingsPage
                page = CType(ctrl, SettingsPage)
                _controlLink.SetSettingValue("LayoutSuperiore" & Replace(page.Name, "PanelDropDownEscludoLayoutSuper", String.Empty), CStr(page.GetUpperLayout()))
                _controlLink.SetSettingValue("LayoutInferiore" & Replace(page.Name, "PanelDropDownEscludoLayoutSuper", String.Empty), CStr(page.GetLowerLayout()))
            End If
        Next
        'Salva i parametri PanelPalinsestoTopLeft
        _controlLink.SetSettingValue("PanelPalinsestoTopLeftSuperiore", CStr(Me.GetTopLeftPanel().GetUpperSetting()))
        ' The top-left and top-center panels use fixed keys, so each has one upper and one lower
        ' value, whatever pages exist in the flow panel.
        _controlLink.SetSettingValue("PanelPalinsestoTopLeftInferiore", CStr(Me.GetTopLeftPanel().GetLowerSetting()))
        'Salva i parametri PanelPalinsestoTopCenter
        _controlLink.SetSettingValue("PanelPalinsestoTopCenterSuperiore", CStr(Me.GetBindingComponent().GetSubPanel().GetUpperSetting()))
        _controlLink.SetSettingValue("PanelPalinsestoTopCenterInferiore", CStr(Me.GetBindingComponent().GetSubPanel().GetLowerSetting()))
        ' Stores the manager's current palette mode as it stands now, so the last applied palette
        ' is saved along with the layout.
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ' The collapsed state is read from the arrow the button spec shows: ArrowRight means
        ' collapsed and ArrowLeft means expanded. Any other Type leaves SystemPanelCollapsed
        ' unchanged.
        Select Case Me.GetButtonSpecAny().Type
            Case ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowRight
                ProjectSettings.GetSettings().SystemPanelCollapsed = True
            Case ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
                ProjectSettings.GetSettings().SystemPanelCollapsed = False
        End Select
        ' ProjectSettings is saved once, after all its fields are set. The _controlLink values
        ' above go only through SetSettingValue.
        ProjectSettings.GetSettings().Save()
    End Sub

    Private Sub OnNavigatorToggled(ByVal sender As Object, ByVal e As EventArgs)
        ' Feeds _initialized in as the current collapsed state and stores the returned new state.
        ' Starting from False, the first toggle collapses the panel and stores True, and the next
        ' toggle expands it and stores False.
        Me._initialized = Me.ApplyNavigatorLayout(Me._initialized)
    End Sub

    Private Sub OnOutlookBarSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim bar As AC.ExtendedRenderer.Navigator.OutlookBar = CType(sender, AC.ExtendedRenderer.Navigator.OutlookBar)
        ' The selected button's BuddyPage2 picks which page of the second tab control is shown,
        ' and the main header then shows that button's ToString text.
        Me.GetSecondNavigatorTabControl().SelectedTab = Me.GetSecondNavigatorTabControl().TabPages(bar.SelectedButton.BuddyPage2)
        Me.GetHeaderGroupMain().ValuesPrimary.Heading = bar.SelectedButton.ToString
    End Sub

    ''' <summary>
    ''' The parameter means the navigator is collapsed right now. True restores the expanded size
    ''' from _expandedSplitterDistance and _expandedHeight and returns False. False shrinks it to a
    ''' 44-pixel strip with a vertical header and returns True. The result is always the new
    ''' collapsed state.
    ''' </summary>
    Private Function ApplyNavigatorLayout(ByVal isCollapsed As Boolean) As Boolean
        Dim result As Boolean
        If (isCollapsed) Then
            ' Both branches fix Panel1, so resizing the form changes only Panel2 and keeps the
            ' navigator width as set here.
            Me.GetSplitContainer().FixedPanel = FixedPanel.Panel1
            Me.GetSplitContainer().SplitterDistance = Me._expandedSplitterDistance
            Me.GetHeaderMain().ButtonSpecs.Item(0).Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
            Me.GetHeaderMain().Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
            Me.GetHeaderMain().AutoSize = True
            Me.GetHeaderMain().Height = Me._expandedHeight
            ' "All And Not Bottom" clears only the Bottom flag from the mask, so the expanded
            ' header draws its top, left and right borders.
            CType(Me.GetHeaderMain().StateNormal, ComponentFactory.Krypton.Toolkit.PaletteTriple).Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All And Not ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
            result = False
        Else
            Me.GetSplitContainer().FixedPanel = FixedPanel.Panel1
            Me.GetSplitContainer().SplitterDistance = 44
            Me.GetHeaderMain().ButtonSpecs.Item(0).Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
            Me.GetHeaderMain().Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
            Me.GetHeaderMain().AutoSize = False
            ' The collapsed header fills the part of Panel1 above the outlook bar. For example, a
            ' 500-pixel Panel1 with a 120-pixel bar gives a height of 380. This is set after
            ' AutoSize is turned off above.
            Me.GetHeaderMain().Height = Me.GetSplitContainer().Panel1.Height - Me.GetOutlookBar().Height
            CType(Me.GetHeaderMain().StateNormal, ComponentFactory.Krypton.Toolkit.PaletteTriple).Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.All
            result = True
        End If
        Return result

    End Function

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Sets Startup.IsRecovering before closing, so code that runs during the close sees it
        ' set. The close and cancel handlers above leave the flag untouched.
        Startup.IsRecovering = True
        Me.Close()
    End Sub

    Private Sub SelectPaletteMode5Click(ByVal sender As Object, ByVal e As EventArgs)
        ' All built-in palette handlers follow the same order: set the manager's mode, copy the
        ' manager's mode into settings, save, and then refresh the ticks. UpdatePaletteMenuChecks
        ' reads the saved settings value, so it must run last.
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode6Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode7Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode2Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode3Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Silver
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode4Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Black
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode1Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalOffice2003
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode0Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode8Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleBlue
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode9Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleOrange
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPaletteMode10Click(ByVal sender As Object, ByVal e As EventArgs)
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparklePurple
        ProjectSettings.GetSettings().KGlobalPalette = Startup.GetKryptonManager().GlobalPaletteMode
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectWindows7PaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Unlike the other custom handlers, this one sets the manager's mode to Custom before
        ' assigning the loaded palette. Each click loads into a new KryptonPalette instance.
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteWindows7(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ' The stored name must match a Case string in UpdatePaletteMenuChecks exactly, or no theme
        ' item is ticked.
        ProjectSettings.GetSettings().CustomPalette = "Windows7"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectAsphaltPaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        ' Assigns the loaded palette without setting GlobalPaletteMode, while settings record
        ' Custom. The tick then depends on which mode the manager reports when
        ' UpdatePaletteMenuChecks tests it.
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteAsphalt(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "Asphalt"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectChromePaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteChrome(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "Chrome"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectCreamPaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteCream(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "Cream"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectGreenPaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteGreen(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "Green"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectHazelPaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteHazel(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "Hazel"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectMcLanePaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPaletteMcLane(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "McLane"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    Private Sub SelectPlasticPaletteClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim palette As New ComponentFactory.Krypton.Toolkit.KryptonPalette
        Startup.GetKryptonManager().GlobalPalette = AC.ExtendedRenderer.Toolkit.Palette.LoadKryptonPalettePlastic(palette)
        ProjectSettings.GetSettings().KGlobalPalette = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        ProjectSettings.GetSettings().CustomPalette = "Plastic"
        ProjectSettings.GetSettings().Save()
        Me.UpdatePaletteMenuChecks()
    End Sub

    ''' <summary>
    ''' Clears every tick and then sets at most one. The loop variable is typed ToolStripMenuItem,
    ''' so every entry in the theme drop-down must be of that type. The custom branch matches on the
    ''' stored palette name, and the built-in branch matches on the stored mode, not on the
    ''' manager's mode. A value with no Case leaves every item unticked.
    ''' </summary>
    Private Sub UpdatePaletteMenuChecks()
        Dim menuItem As System.Windows.Forms.ToolStripMenuItem
        For Each menuItem In Me.GetThemeMenuItem().DropDownItems
            menuItem.Checked = False
        Next
        If Startup.GetKryptonManager().GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom Then
            Select Case ProjectSettings.GetSettings().CustomPalette
                Case "Windows7"
                    Me.GetMenuItem12().Checked = True
                    Exit Select
                Case "Asphalt"
                    Me.GetMenuItem13().Checked = True
                    Exit Select
                Case "Chrome"
                    Me.GetMenuItem14().Checked = True
                    Exit Select
                Case "Cream"
                    Me.GetMenuItem15().Checked = True
                    Exit Select
                Case "Green"
                    Me.GetMenuItem16().Checked = True
                    Exit Select
                Case "Hazel"
                    Me.GetHazelPaletteMenuItem().Checked = True
                    Exit Select
                Case "McLane"
                    Me.GetMenuItem18().Checked = True
                    Exit Select
                Case "Plastic"
                    Me.GetMenuItem19().Checked = True
                    Exit Select
            End Select
        Else
            Select Case ProjectSettings.GetSettings().KGlobalPalette
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalOffice2003
                    Me.GetClickMenuItem11().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
                    Me.GetClickMenuItem8().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Silver
                    Me.GetOffice2007SilverMenuItem().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Black
                    Me.GetClickMenuItem10().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
                    Me.GetMenuItem02().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
                    Me.GetMenuItem04().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
                    Me.GetMenuItem03().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleBlue
                    Me.GetClickMenuItem13().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleOrange
                    Me.GetClickMenuItem14().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparklePurple
                    Me.GetSparklePurpleMenuItem().Checked = True
                    Exit Select
                Case ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
                    Me.GetClickMenuItem12().Checked = True
                    Exit Select
            End Select
        End If
    End Sub

    Private Sub OnCentralHeaderToggled(ByVal sender As Object, ByVal e As EventArgs)
        ' The menu item's Checked state has already changed when this runs, so it is read as the
        ' new visibility. Showing the component selects tab 1, hiding it selects tab 0, and the
        ' choice is saved at once.
        Dim isVisible As Boolean = Me.GetCheckedMenuItem1().Checked
        Me.GetStateComponent().Visible = isVisible
        If isVisible Then
            Me.GetNavigatorTabControl().SelectedIndex = 1
        Else
            Me.GetNavigatorTabControl().SelectedIndex = 0
        End If
        ProjectSettings.GetSettings().CentralHeaderVisible = isVisible
        ProjectSettings.GetSettings().Save()
    End Sub

    Private Sub ToggleFirstPanelVisibility(ByVal sender As Object, ByVal e As EventArgs)
        ' This toggle and the two below only copy the menu check into Visible. Nothing here saves
        ' them, so they are not restored from settings by this code.
        Me.GetHeaderGroup4().Visible = Me.GetCheckedMenuItem2().Checked
    End Sub

    Private Sub ToggleSecondPanelVisibility(ByVal sender As Object, ByVal e As EventArgs)
        Me.GetHeaderGroup2().Visible = Me.GetCheckedMenuItem3().Checked
    End Sub

    Private Sub ToggleThirdPanelVisibility(ByVal sender As Object, ByVal e As EventArgs)
        Me.GetHeaderGroup3().Visible = Me.GetCheckedMenuItem4().Checked
    End Sub

    Private Sub HandleNoOpClick(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub ToggleAlphaSorting(ByVal sender As Object, ByVal e As EventArgs)
        ' Comparing first skips the list reload when Checked already matches the stored flag. The
        ' flag is assigned here but not followed by Save.
        If ProjectSettings.GetSettings().LocoAlphaSorting <> Me.GetMenuItem06().Checked Then
            ProjectSettings.GetSettings().LocoAlphaSorting = Me.GetMenuItem06().Checked
            Me.GetEventRegistry().ReloadList()
        End If
    End Sub

    Private Sub ShowOptionsDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' StartPosition must be Manual for DesktopLocation to take effect, which puts the dialog's
        ' corner at the mouse pointer. A form shown with ShowDialog is not disposed when it
        ' closes, so Dispose is called after it returns.
        Dim dialog As New LaunchSettingsForm
        dialog.StartPosition = FormStartPosition.Manual
        dialog.DesktopLocation = Control.MousePosition
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    Private Sub ShowLicenseDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' Same placement as ShowOptionsDialog: opened at the pointer, modal, then disposed.
        Dim dialog As New OptionsForm
        dialog.StartPosition = FormStartPosition.Manual
        dialog.DesktopLocation = Control.MousePosition
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    Private Sub ShowSecondaryDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' Same pattern again: placed at the pointer, shown modally and disposed after it returns.
        Dim dialog As New SerialSettingsForm
        dialog.StartPosition = FormStartPosition.Manual
        dialog.DesktopLocation = Control.MousePosition
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    ''' <summary>
    ''' This goes through Invoke whenever the caller is off the UI thread, even while the form is
    ''' hidden. Otherwise the update runs on the calling thread. Invoke waits until the UI thread has run
    ''' the update. Any exception from either path is discarded here.
    ''' </summary>
    Private Sub UpdateStatusSafe(ByRef value As Boolean)
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf Me.UpdateStatusUi))
            Else
                Me.UpdateStatusUi()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateSyncEnabledSafe(ByRef value As Boolean)
        ' Unlike UpdateStatusSafe and UpdateIconSafe, this wrapper and the three below have no
        ' Try. An exception from the UI method reaches the caller, and through Invoke it is
        ' rethrown on the calling thread.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Me.UpdateSyncEnabledUi))
        Else
            Me.UpdateSyncEnabledUi()
        End If
    End Sub

    Private Sub UpdateNetworkInfoSafe(ByRef value As Boolean)
        ' UpdateNetworkInfoUi performs a DNS lookup, so an exception from it comes back through
        ' this call.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Me.UpdateNetworkInfoUi))
        Else
            Me.UpdateNetworkInfoUi()
        End If
    End Sub

    Private Sub UpdateServiceEnabledSafe(ByRef value As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Me.UpdateServiceEnabledUi))
        Else
            Me.UpdateServiceEnabledUi()
        End If
    End Sub

    Private Sub UpdateRemoteEnabledSafe(ByRef value As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Me.UpdateRemoteEnabledUi))
        Else
            Me.UpdateRemoteEnabledUi()
        End If
    End Sub

    ''' <summary>
    ''' Menu items split into two groups. One group is enabled only when IsProgrammerPresent is
    ''' true, and the other only when it is false. The present branch also refreshes the LED icon.
    ''' Because one Try wraps everything, an exception partway leaves the remaining items in their
    ''' previous state.
    ''' </summary>
    Private Sub UpdateStatusUi()
        Try
            If Me.GetEventRegistry().IsProgrammerPresent() Then
                Me.GetToolButton02().Text = "Interruttore Programmazione PRESENTE"
                Me.GetToolButton02().Image = ImageResources2.GetBitmap18()
                Me.UpdateIconUi()
            Else
                Me.GetToolButton02().Text = "Interruttore Programmazione ASSENTE"
                Me.GetToolButton02().Image = ImageResources2.GetBitmap20()
            End If
            ' IsProgrammerPresent is queried again on each line, so if it changes during this
            ' method the items can disagree with the text set above.
            Me.GetToolButton01().Enabled = Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetScheduleMenuItem().Enabled = Not Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetThemeMenuItem().Enabled = Not Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetMenuItem05().Enabled = Not Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetClickMenuItem16().Enabled = Not Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetMenuItem11().Enabled = Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetMenuItem21().Enabled = Not Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetMenuItem07().Enabled = Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetClickMenuItem17().Enabled = Me.GetEventRegistry().IsProgrammerPresent()
            Me.GetProgrammingLockedMenuItem().Enabled = Not Me.GetEventRegistry().IsProgrammerPresent()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateSyncEnabledUi()
        Me.GetClickMenuItem6().Enabled = Not Me.GetEventRegistry().IsSyncActive()
    End Sub

    Private Sub UpdateNetworkInfoUi()
        Dim isActive As Boolean = Me.GetEventRegistry().IsNetworkActive()
        Me.GetMenuItem20().Enabled = Not isActive
        If isActive Then
            ' The text joins the host name returned by resolving a fixed public host name with the
            ' "Porta" setting, which defaults to an empty string. This lookup runs on the UI
            ' thread when reached through UpdateNetworkInfoSafe.
            Me.GetStatusLabel01().Text = "Interfaccia di rete attiva: " & System.Net.Dns.GetHostEntry("www.google.com").HostName & " porta: " & Me._controlLink.GetSettingValue("Porta", String.Empty)
        Else
            Me.GetStatusLabel01().Text = "Interfaccia di rete SPENTA"
        End If
    End Sub

    Private Sub UpdateServiceEnabledUi()
        Me.GetServiceCheckMenuItem().Enabled = Not Me.GetEventRegistry().IsServiceActive()
    End Sub

    Private Sub UpdateRemoteEnabledUi()
        Me.GetClickMenuItem5().Enabled = Not Me.GetEventRegistry().IsRemoteActive()
    End Sub

    ''' <summary>
    ''' Same marshaling as UpdateStatusSafe, and exceptions from either path are discarded.
    ''' </summary>
    Private Sub UpdateIconSafe(ByRef value As Integer)
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf Me.UpdateIconUi))
            Else
                Me.UpdateIconUi()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateIconUi()
        Try
            ' Image and text follow IsEnabled. The enabled state reuses the same bitmap that
            ' UpdateStatusUi shows for the programmer being present.
            If Me.GetServiceHandle().IsEnabled() Then
                Me.GetToolButton01().Image = ImageResources2.GetBitmap18()
                Me.GetToolButton01().Text = "Led HC12 Acceso"
            Else
                Me.GetToolButton01().Image = ImageResources2.GetBitmap22()
                Me.GetToolButton01().Text = "Led HC12 Spento"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToggleServiceClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Flips the enabled state by reading it and writing the opposite. The icon is not
            ' redrawn here; it changes when UpdateIconSafe or UpdateStatusUi next runs.
            Me.GetServiceHandle().SetEnabled(Not (Me.GetServiceHandle().IsEnabled()))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateLogoSafe()
        ' This wrapper has no Try of its own, but UpdateLogoUi discards its own exceptions.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Me.UpdateLogoUi))
        Else
            Me.UpdateLogoUi()
        End If
    End Sub

    Private Sub ServiceButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' With no programmer present the handle is activated with argument 0, and otherwise it is
        ' deactivated. The choice depends only on IsProgrammerPresent, not on the handle's own
        ' state.
        If Not (Me.GetEventRegistry().IsProgrammerPresent()) Then
            Me.GetServiceHandle().Activate(0)
        Else
            Me.GetServiceHandle().Deactivate()
        End If
    End Sub

    Private Sub UpdateLogoUi()
        Try
            Me.GetToolButton02().Image = ImageResources2.GetBitmap24()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowInfoDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' Unlike the dialogs above, this one opens at its default position. It is still shown
        ' modally and disposed afterward.
        Dim dialog As New DatabaseToolboxForm
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    Private Sub CheckDesignModeOne(ByVal sender As Object, ByVal e As EventArgs)
        Dim inDesignMode As Boolean = Me.DesignMode
    End Sub

    Private Sub CheckDesignModeTwo(ByVal sender As Object, ByVal e As EventArgs)
        Dim inDesignMode As Boolean = Me.DesignMode
    End Sub

    Private Sub CheckDesignModeThree(ByVal sender As Object, ByVal e As EventArgs)
        Dim inDesignMode As Boolean = Me.DesignMode
    End Sub

    ''' <summary>
    ''' A child is shown only if both its right and bottom edges fit within the limits built from
    ''' the container's ClientSize. For example, with the container's client area 200 wide, the
    ''' limit is 200. A child at X=150 and 70 wide reaches 220, so it is hidden. Going
    ''' past either limit is enough to hide it.
    ''' </summary>
    Private Sub HideControlsOutsideBounds(ByVal container As Control)
        ' At the boundary, a child at X=130 and 70 wide reaches exactly 200, which is not greater
        ' than 200, so it stays visible. Both edge tests are always evaluated because Or does not
        ' short-circuit.
        Dim right As Integer = container.ClientSize.Width
        Dim bottom As Integer = container.ClientSize.Height
        Dim child As Control
        For Each child In container.Controls
            If child.Location.X + child.Width > right Or (child.Location.Y + child.Height) > bottom Then
                child.Visible = False
            Else
                child.Visible = True
            End If
        Next
    End Sub

    Private Sub StoreQuickOptionChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Copies the menu check straight into Startup.IsLoaded on each change. Nothing here
        ' persists it.
        Startup.IsLoaded = Me.GetCheckedMenuItem5().Checked
    End Sub

    Private Sub ShowFloatingWindow(ByVal sender As Object, ByVal e As EventArgs)
        ' Each click creates a new SetupForm, shown modeless and always on top. It is not disposed
        ' here, so it lives until the user closes it.
        Dim window As New SetupForm
        window.TopMost = True
        window.Show()
    End Sub

    Private Sub ShowHelpDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' Shown modally at its default position and disposed after it closes.
        Dim dialog As New AboutBox
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    Private Sub ShowConfigDialog(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As New SettingsForm
        ' Placed at the mouse pointer like the other settings dialogs, shown modally, then
        ' disposed.
        dialog.StartPosition = FormStartPosition.Manual
        dialog.DesktopLocation = Control.MousePosition
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub

    Private Sub RestoreFromMinimized(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Settings are saved when a Resize finds the window minimized, not when it is restored.
        ' Every Resize event raised while minimized saves again.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.LogSettings()
        End If
    End Sub

End Class
