' Keyboard shortcuts and menu handlers for the main form. F1 to F5 switch the outlook bar button,
' the navigator tab and the header heading together. Escape turns off the device protocol logger.
' Other unmodified keys go to the key view while tab 3 is showing. Modal dialogs are created fresh
' on each click and disposed after they close. The test dialog, MainForm3 and the kloco dialog are
' kept as single instances and rebuilt only once disposed. Settings toggles write through
' ProjectSettings.
Imports System.IO
Imports SYNOLIA
Imports ComponentFactory.Krypton.Toolkit
Imports System.Net.NetworkInformation

Partial Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "Form Subroutines"
    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any key pressed with Shift, Ctrl or Alt is ignored entirely, so none of the shortcuts or
        ' the key capture below apply to combinations.
        If e.Modifiers = Keys.None Then
            Select Case e.KeyCode
                Case Keys.Escape
                    DeviceProtocol.Logger.SetActive(False)
                ' Each function key keeps three controls in step by index: F3 selects button 2,
                ' shows tab 2 and sets the heading to button 2's text.
                Case Keys.F1
                    Me.GetOutlookBar().Buttons.Item(0).Selected = True
                    CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex = 0
                    Me.GetHeaderGroupMain().ValuesPrimary.Heading = Me.GetOutlookBar().Buttons.Item(0).ToString
                Case Keys.F2
                    Me.GetOutlookBar().Buttons.Item(1).Selected = True
                    CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex = 1
                    Me.GetHeaderGroupMain().ValuesPrimary.Heading = Me.GetOutlookBar().Buttons.Item(1).ToString
                Case Keys.F3
                    Me.GetOutlookBar().Buttons.Item(2).Selected = True
                    CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex = 2
                    Me.GetHeaderGroupMain().ValuesPrimary.Heading = Me.GetOutlookBar().Buttons.Item(2).ToString
                Case Keys.F4
                    ' The previous tab is read before switching, because after the assignment
                    ' below it is always 3.
                    Dim selIndex As Integer = CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex
                    Me.GetOutlookBar().Buttons.Item(3).Selected = True
                    CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex = 3
                    Me.GetHeaderGroupMain().ValuesPrimary.Heading = Me.GetOutlookBar().Buttons.Item(3).ToString
                    ' The keystroke is marked handled only when F4 leaves tab 4. From any other
                    ' tab it is not marked handled.
                    If selIndex = 4 Then
                        e.Handled = True
                    End If
                Case Keys.F5
                    Me.GetOutlookBar().Buttons.Item(4).Selected = True
                    CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex = 4
                    Me.GetHeaderGroupMain().ValuesPrimary.Heading = Me.GetOutlookBar().Buttons.Item(4).ToString
                Case Else
                    ' Only keys not matched above reach here. They are recorded only while tab 3
                    ' is selected, so pressing A there stores Keys.A as LastKeyCode. On other tabs
                    ' they are dropped.
                    If CType(Me.GetSecondNavigatorTabControl(), TabControl).SelectedIndex = 3 Then
                        Me.GetViewHost().GetKeyView().LastKeyCode = e.KeyCode
                    End If

            End Select
        End If
    End Sub

    Private Sub HandleEmptyEvent(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

#End Region

#Region "Ribbon Menu Items"

    Private Sub ToggleSystemPanel()
        ' The button's arrow style is both the visible state and the toggle state. ArrowRight
        ' flips to ArrowLeft and records the panel as not collapsed, and the reverse. Any other
        ' style changes nothing.
        Select Case Me.GetButtonSpecAny().Type
            Case PaletteButtonSpecStyle.ArrowRight 'Click to expand

                Me.GetButtonSpecAny().Type = PaletteButtonSpecStyle.ArrowLeft 'Change Button state
                ProjectSettings.GetSettings().SystemPanelCollapsed = False 'Program settings



            Case PaletteButtonSpecStyle.ArrowLeft 'Click to restore panel

                Me.GetButtonSpecAny().Type = PaletteButtonSpecStyle.ArrowRight 'Change Button state
                ProjectSettings.GetSettings().SystemPanelCollapsed = True 'Program settings

        End Select
    End Sub


    Private Sub LaunchExternalTool(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            ' Passing False for Wait makes Shell return at once without waiting for the tool. A
            ' launch failure is written to the file log instead of reaching the caller.
            Shell(ProjectInstances.GetKf().Info.DirectoryPath & StringResources.LookupString(1433191721), AppWinStyle.NormalFocus, False)

        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
        End Try



    End Sub

    Private Sub OpenDialogAndCloseOnOk(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim ls As RegistryKeyForm
        ls = New RegistryKeyForm
        Dim res As DialogResult = ls.ShowDialog()
        If res = Windows.Forms.DialogResult.OK Then
            ' The initialised flag is set before Close, so it is already true while the form is
            ' closing.
            Startup.IsInitialised = True
            Me.Close()
        End If

    End Sub
    Private Sub ShowAndDisposeDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sp As JoystickOptionsForm
        sp = New JoystickOptionsForm
        Dim cres As DialogResult = sp.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly. The dialog result is not used.
        sp.Dispose()

    End Sub
    Private Sub ShowDccTestDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A single instance is reused, so repeated clicks bring the open window forward instead of
        ' opening copies. A new one is made only after the old one was closed and disposed.
        If Me.GetTestDialog().IsDisposed Then
            Me.SetTestDialog(New DCCTestDialog)
        End If
        Me.GetTestDialog().Show()
        Me.GetTestDialog().BringToFront()
    End Sub
    Private Sub ShowControlPanel(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.GetStateStore().IsDisposed Then
            Me.SetStateStore(New MainForm3)
        End If
        Me.GetStateStore().Show()
        Me.GetStateStore().BringToFront()

    End Sub
    Private Sub ShowDecoderEditor(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim de As DecoderEditor
        de = New DecoderEditor
        de.ShowDialog()
        de.Dispose()
    End Sub

    Private Sub ShowKbmDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim kb As KBMDialog
        kb = New KBMDialog
        kb.ShowDialog()
        kb.Dispose()



    End Sub

    Private Sub ShowSecondaryDialog2(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dd As DialogForm
        dd = New DialogForm
        dd.ShowDialog()
        dd.Dispose()

    End Sub

    Private Sub ShowDialogAtMousePosition(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cd As PositionedDialog
        cd = New PositionedDialog
        ' DesktopLocation only takes effect with a Manual start position. The dialog's top-left
        ' corner is placed at the cursor.
        cd.StartPosition = FormStartPosition.Manual
        cd.DesktopLocation = Control.MousePosition
        cd.ShowDialog()
        cd.Dispose()
    End Sub


    Private Sub ShowProfileManagerDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dialog As ProfileManagerDialog
        dialog = New ProfileManagerDialog
        dialog.ShowDialog()
        dialog.Dispose()

    End Sub

    Private Sub SaveGlobalFormChromeSetting(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ischeck As Boolean = Me.GetFormChromeCheck().Checked
        ' The value is applied to the running Krypton manager at once and also saved, so it
        ' survives a restart.
        Startup.GetKryptonManager().GlobalAllowFormChrome = ischeck
        ProjectSettings.GetSettings().GlobalAllowFormChrome = ischeck
        ProjectSettings.GetSettings().Save()
    End Sub


    Private Sub TriggerRefresh(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.GetDataComponent().RefreshData()
    End Sub
    Private Sub ShowKlocoDialogTopMost(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me._klocoDialog.IsDisposed Then
            _klocoDialog = New KlocoDialog
        End If
        ' The value control is reset on every show, including when an existing instance is reused,
        ' so earlier input is cleared.
        Me._klocoDialog.TopMost = True
        Me._klocoDialog.GetValueControl().Reset()
        Me._klocoDialog.Show()


    End Sub
    Private Sub OpenDocumentation(ByVal sender As Object, ByVal e As System.EventArgs)
        'Open documentation file
        Try

            ' Process.Start opens the file with the application the system associates with it.
            ' Errors are logged, not shown.
            System.Diagnostics.Process.Start(ProjectInstances.GetKf().Info.DirectoryPath + StringResources.LookupString(1433191685))

        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
        End Try

    End Sub

    Private Sub HandleToggleSystemPanel(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Adapts the parameterless toggle to the event-handler signature.
        ToggleSystemPanel()
    End Sub


#End Region

End Class
