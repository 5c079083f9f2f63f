' Loads and saves a settings form for each profile. LoadProfile reads the value of each control in
' NamedControls from Startup.AppState under the chosen profile, using the control's name minus a
' prefix for its type as the key. SaveProfile writes the same keys back, so the prefixes used in
' the two methods must stay the same. A switch grid is rebuilt from a stored count plus section
' entries, and saved as one entry per named row. Edit, Save and Cancel switch the form between a
' locked view and an edit mode that is wrapped in the session's BeginEdit and EndEdit. A separate
' selection mode highlights one text box, picked through a button, so that Escape or Delete can
' act on it.
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class ConfigurationView
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills every control in NamedControls from the given profile, then rebuilds the switch grid.
    ''' Unlike SaveProfile, this method applies no name filter, so controls that SaveProfile skips
    ''' are still loaded here.
    ''' </summary>
    Private Sub LoadProfile(ByVal profileName As String)
        Dim isChecked As Boolean
        Dim rawValue As String
        Dim usedIndexes() As Boolean
        Dim index As Integer
        Dim optionBox As KryptonCheckBox
        Dim numericBox As KryptonNumericUpDown
        Dim optionButton As KryptonRadioButton
        Dim editBox As KryptonTextBox
        Dim key, switchCount As String
        Dim switchEntries(,) As String
        Dim parts(2) As String
        For Each ctrl As Control In NamedControls
            Dim values() As String
            If TypeOf ctrl Is KryptonTextBox Then
                editBox = TryCast(ctrl, KryptonTextBox)
                key = Replace(editBox.Name, StringResources.LookupString(1433183956), String.Empty)
                editBox.Text = Startup.AppState.ReadValue(profileName, key)
            End If
            If TypeOf ctrl Is KryptonRadioButton Then
                optionButton = TryCast(ctrl, KryptonRadioButton)
                key = Replace(optionButton.Name, StringResources.LookupString(1433183910), String.Empty)
                ' The button is checked only when the stored text equals one fixed resource
                ' string; a missing value or any other text leaves it unchecked.
                If Startup.AppState.ReadValue(profileName, key) = StringResources.LookupString(1433142125) Then
                    isChecked = True
                Else
                    isChecked = False
                End If
                optionButton.Checked = isChecked
            End If
            If TypeOf ctrl Is KryptonCheckBox Then
                optionBox = TryCast(ctrl, KryptonCheckBox)
                key = Replace(optionBox.Name, StringResources.LookupString(1433183924), String.Empty)
                If Startup.AppState.ReadValue(profileName, key) = StringResources.LookupString(1433142125) Then
                    isChecked = True
                Else
                    isChecked = False
                End If
                optionBox.Checked = isChecked
            End If
            If TypeOf ctrl Is KryptonNumericUpDown Then
                numericBox = TryCast(ctrl, KryptonNumericUpDown)
                key = Replace(numericBox.Name, StringResources.LookupString(1433183877), String.Empty)
                rawValue = Startup.AppState.ReadValue(profileName, key)
                If IsNumeric(rawValue) Then
                    ' These two keys are limited to the range 200 to 5000. A stored 150 or 9000
                    ' falls back to 500, while 1200 is used as it is. Numeric values for any other
                    ' key are assigned without a range check.
                    If key = StringResources.LookupString(1433171176) Or key = StringResources.LookupString(1433171191) Then
                        If CInt(rawValue) >= 200 And CInt(rawValue) <= 5000 Then
                            numericBox.Value = CInt(rawValue)
                        Else
                            numericBox.Value = 500
                        End If
                    Else
                        numericBox.Value = CInt(rawValue)
                    End If
                ElseIf key = StringResources.LookupString(1433170918) Then
                    ' Indexes 1 to 12 are used and index 0 stays unused. Listed items that are not
                    ' numeric or fall outside 1 to 12 are ignored.
                    usedIndexes = New Boolean(12) {}
                    values = Startup.AppState.ReadValues(StringResources.LookupString(1433170755), StringResources.LookupString(1433183889), StringResources.LookupString(1433170771), key)
                    If values IsNot Nothing Then
                        For Each item As String In values
                            If IsNumeric(item) AndAlso (CInt(item) > 0 And CInt(item) < 13) Then
                                usedIndexes(CInt(item)) = True
                            End If
                        Next
                    End If
                    ' Example: listed values "1", "2" and "4" make slot 3 the first free one, so 3
                    ' is stored and shown. If all twelve slots are taken, the loop runs to the end
                    ' and index finishes at 13.
                    For index = 1 To 12
                        If Not usedIndexes(index) Then
                            Exit For
                        End If
                    Next
                    Startup.AppState.WriteValue(profileName, key, CStr(index))
                    numericBox.Value = index
                ElseIf key = StringResources.LookupString(1433171176) Or key = StringResources.LookupString(1433171191) Then
                    numericBox.Value = 500
                End If
            End If
        Next
        ' The grid gets one placeholder row for each counted switch, numbered from 1, before
        ' section entries fill those rows in. A missing or non-numeric count leaves the grid
        ' empty.
        GetSwitchDataGridView().Rows.Clear()
        switchCount = Startup.AppState.ReadValue(profileName, StringResources.LookupString(1433170691))
        If Not (switchCount = String.Empty) And IsNumeric(switchCount) Then
            For index = 1 To CInt(switchCount)
                GetSwitchDataGridView().Rows.Add(CStr(index), StringResources.LookupString(1433172141), String.Empty, String.Empty)
            Next
            switchEntries = Startup.AppState.ReadSection(profileName, StringResources.LookupString(1433184098))
            ' Each row of the section array is a key and value pair, so a second column must exist
            ' before the entries are read.
            If Not (switchEntries Is Nothing) AndAlso switchEntries.GetLength(1) > 1 Then
                For index = 0 To switchEntries.GetLength(0) - 1
                    ' The key, with a prefix removed, is split into a name and two numbers, which
                    ' reverses the format SaveProfile writes. The value is the 1-based row number,
                    ' so a value of 3 fills grid row index 2.
                    parts = Split(Replace(switchEntries(index, 0), StringResources.LookupString(1433170885), String.Empty), StringResources.LookupString(1433170903))
                    ' Entries that point past the counted rows are skipped.
                    If CDbl(switchEntries(index, 1)) <= CInt(switchCount) Then
                        Select Case parts(0)
                            ' Only these eight names are kept, together with their two integers.
                            ' Any other name resets the row to the placeholder with empty number
                            ' cells.
                            Case StringResources.LookupString(1433170863), StringResources.LookupString(1433170852), StringResources.LookupString(1433170873), StringResources.LookupString(1433170830), StringResources.LookupString(1433170819), StringResources.LookupString(1433170840), StringResources.LookupString(1433171053), StringResources.LookupString(1433171042)
                                GetSwitchDataGridView().Rows(CInt(CDbl(switchEntries(index, 1)) - 1)).Cells(1).Value = parts(0)
                                GetSwitchDataGridView().Rows(CInt(CDbl(switchEntries(index, 1)) - 1)).Cells(2).Value = CInt(parts(1))
                                GetSwitchDataGridView().Rows(CInt(CDbl(switchEntries(index, 1)) - 1)).Cells(3).Value = CInt(parts(2))
                            Case Else
                                GetSwitchDataGridView().Rows(CInt(CDbl(switchEntries(index, 1)) - 1)).Cells(1).Value = StringResources.LookupString(1433172141)
                                GetSwitchDataGridView().Rows(CInt(CDbl(switchEntries(index, 1)) - 1)).Cells(2).Value = String.Empty
                                GetSwitchDataGridView().Rows(CInt(CDbl(switchEntries(index, 1)) - 1)).Cells(3).Value = String.Empty
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the form back to the profile chosen in the selector. The selector stays disabled
    ''' during editing, so its index cannot change between Edit_Click and this call from Save_Click.
    ''' </summary>
    Public Sub SaveProfile()
        Dim profileName As String = ProfileNames(GetProfileSelector().SelectedIndex)
        Dim optionBox As KryptonCheckBox
        Dim numericBox As KryptonNumericUpDown
        Dim optionButton As KryptonRadioButton
        Dim editBox As KryptonTextBox
        Dim key As String
        Dim ctrl As Control
        Dim row As DataGridViewRow
        For Each ctrl In NamedControls
            ' Controls whose name contains this resource substring are not saved.
            If InStr(ctrl.Name, StringResources.LookupString(1433184115)) = 0 Then
                If TypeOf ctrl Is KryptonTextBox Then
                    editBox = TryCast(ctrl, KryptonTextBox)
                    key = Replace(editBox.Name, StringResources.LookupString(1433183956), String.Empty)
                    Startup.AppState.WriteValue(profileName, key, editBox.Text)
                End If
                If TypeOf ctrl Is KryptonCheckBox Then
                    optionBox = TryCast(ctrl, KryptonCheckBox)
                    key = Replace(optionBox.Name, StringResources.LookupString(1433183924), String.Empty)
                    ' Check states are stored as the CStr text of the Boolean.
                    Startup.AppState.WriteValue(profileName, key, CStr(optionBox.Checked))
                End If
                If TypeOf ctrl Is KryptonRadioButton Then
                    optionButton = TryCast(ctrl, KryptonRadioButton)
                    key = Replace(optionButton.Name, StringResources.LookupString(1433183910), String.Empty)
                    Startup.AppState.WriteValue(profileName, key, CStr(optionButton.Checked))
                End If
                If TypeOf ctrl Is KryptonNumericUpDown Then
                    numericBox = TryCast(ctrl, KryptonNumericUpDown)
                    key = Replace(numericBox.Name, StringResources.LookupString(1433183877), String.Empty)
                    Startup.AppState.WriteValue(profileName, key, CStr(numericBox.Value))
                End If
            End If
        Next
        ' FlushSection runs on the profile after the control values are written and before the
        ' switch rows are written.
        Startup.AppState.FlushSection(profileName)
        ' Only rows that carry one of the eight recognised names get an entry. The key is built
        ' from the name and both numbers, and the value is the row number. Placeholder rows write
        ' nothing, so they come back as placeholders on reload.
        For Each row In GetSwitchDataGridView().Rows
            Select Case row.Cells(1).Value
                Case StringResources.LookupString(1433170863), StringResources.LookupString(1433170852), StringResources.LookupString(1433170873), StringResources.LookupString(1433170830), StringResources.LookupString(1433170819), StringResources.LookupString(1433170840), StringResources.LookupString(1433171053), StringResources.LookupString(1433171042)
                    Startup.AppState.WriteValue(profileName, String.Format(StringResources.LookupString(1433184069), row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value), CStr(row.Cells(0).Value))
            End Select
        Next
    End Sub

    Private Sub OpenSession_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GetSession().Open()
    End Sub

    ''' <summary>
    ''' Returns the parent's named descendants depth-first, each control before its own children.
    ''' The parent itself is not included, and an unnamed control is skipped together with
    ''' everything beneath it.
    ''' </summary>
    Private Function CollectControls(ByVal parent As Control) As Microsoft.VisualBasic.Collection
        Dim result As New Microsoft.VisualBasic.Collection
        Dim child As Control
        For Each child In parent.Controls
            If child.Name <> String.Empty Then
                result.Add(child)
                If child.Controls.Count > 0 Then
                    AddChildControls(child, result)
                End If
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Performs the same walk as CollectControls and appends to the caller's collection.
    ''' </summary>
    Private Sub AddChildControls(ByVal parent As Control, ByRef result As Microsoft.VisualBasic.Collection)
        Dim child As Control
        For Each child In parent.Controls
            If child.Name <> String.Empty Then
                result.Add(child)
                If child.Controls.Count > 0 Then
                    AddChildControls(child, result)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows lime when the selected profile is flagged and the option box is checked, and yellow
    ''' when it is flagged only. Otherwise it shows red, which includes the case where ProfileFlags
    ''' is Nothing.
    ''' </summary>
    Private Sub UpdateAttachedLed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim isActive, isAttached As Boolean
        Dim selected As Integer = GetProfileSelector().SelectedIndex
        If ProfileFlags IsNot Nothing Then
            isAttached = ProfileFlags(selected)
            isActive = GetOptionCheckBox().Checked And isAttached
        End If
        If isActive Then
            GetAttachedLed().LedColor = Color.Lime
        ElseIf isAttached Then
            GetAttachedLed().LedColor = Color.Yellow
        Else
            GetAttachedLed().LedColor = Color.Red
        End If
    End Sub

    Private Sub RefreshDevices_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Indexes are reassigned before the device list is reloaded.
        JoystickBridge.DeviceRegistry.AssignIndexes()
        LoadDeviceList()
    End Sub

    Private Sub ResetProfile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selected As Integer = GetProfileSelector().SelectedIndex
        ' Resets the stored section of the selected profile, then reloads the device list.
        Startup.AppState.ResetSection(ProfileNames(selected))
        LoadDeviceList()
    End Sub

    ''' <summary>
    ''' Enters edit mode. It locks the profile choice and the reload, apply and edit buttons,
    ''' unlocks the setting groups and the option box, and shows Save, Cancel and the note.
    ''' Save_Click and Cancel_Click reverse exactly these changes.
    ''' </summary>
    Private Sub Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GetEditButton().Enabled = False
        GetProfileSelector().Enabled = False
        GetReloadButton().Enabled = False
        GetApplyButton().Enabled = False
        GetOptionCheckBox().Enabled = True
        GetSaveButton().Visible = True
        GetCancelButton().Visible = True
        GetNoteLabel().Visible = True
        GetDisplayGroup().Enabled = True
        GetNetworkGroup().Enabled = True
        GetGeneralGroup().Enabled = True
        GetExtendedGroupBox().Enabled = True
        GetSession().BeginEdit()
    End Sub

    Private Sub Save_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GetSession().EndEdit()
        SaveProfile()
        GetProfileSelector().Enabled = True
        GetApplyButton().Enabled = True
        GetReloadButton().Enabled = True
        GetEditButton().Enabled = True
        GetOptionCheckBox().Enabled = False
        GetSaveButton().Visible = False
        GetCancelButton().Visible = False
        GetNoteLabel().Visible = False
        GetDisplayGroup().Enabled = False
        GetNetworkGroup().Enabled = False
        GetGeneralGroup().Enabled = False
        GetExtendedGroupBox().Enabled = False
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the stored values. ClearSelection runs first so that any
    ''' highlight and pending flags are dropped before the controls are refilled.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selected As Integer = GetProfileSelector().SelectedIndex
        GetSession().EndEdit()
        ClearSelection()
        LoadProfile(ProfileNames(selected))
        GetProfileSelector().Enabled = True
        GetApplyButton().Enabled = True
        GetReloadButton().Enabled = True
        GetEditButton().Enabled = True
        GetOptionCheckBox().Enabled = False
        GetSaveButton().Visible = False
        GetCancelButton().Visible = False
        GetNoteLabel().Visible = False
        GetDisplayGroup().Enabled = False
        GetNetworkGroup().Enabled = False
        GetGeneralGroup().Enabled = False
        GetExtendedGroupBox().Enabled = False
    End Sub

    ''' <summary>
    ''' With no current selection, this highlights in red the text box whose stripped name matches
    ''' the button's stripped name and shows a hint. If a selection already exists, it clears it
    ''' instead, so a second button click turns the selection off.
    ''' </summary>
    Private Sub SelectTextBox(ByVal sender As Object)
        Dim editBox As KryptonTextBox
        Dim sourceButton As KryptonButton = TryCast(sender, KryptonButton)
        If SelectedTextBoxName = String.Empty Then
            System.Threading.Interlocked.Exchange(SelectedTextBoxName, Replace(sourceButton.Name, StringResources.LookupString(1433190102), String.Empty))
            Dim ctrl As Control
            For Each ctrl In NamedControls
                If InStr(ctrl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctrl Is KryptonTextBox Then
                    editBox = TryCast(ctrl, KryptonTextBox)
                    If SelectedTextBoxName = Replace(editBox.Name, StringResources.LookupString(1433183956), String.Empty) Then
                        editBox.StateCommon.Back.Color1 = Color.Red
                        Exit For
                    End If
                End If
            Next
            ' The flags are Long values, and the Boolean True stored in them becomes -1. The
            ' checks run in the order color, value, name, so if several flags are set the last
            ' matching message is the one shown.
            If System.Threading.Interlocked.Read(ColorEdited) = -1 Then
                GetNoteLabel().Text = StringResources.LookupString(1433184044)
            End If
            If System.Threading.Interlocked.Read(ValueEdited) = -1 Then
                GetNoteLabel().Text = StringResources.LookupString(1433184004)
            End If
            If System.Threading.Interlocked.Read(NameEdited) = -1 Then
                GetNoteLabel().Text = StringResources.LookupString(1433184250)
            End If
        Else
            ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Resets the three flags to 0 and clears the selected name. It returns every text box that
    ''' passes the filter, not only the highlighted one, to the palette's normal back color, then
    ''' restores the default note text.
    ''' </summary>
    Private Sub ClearSelection()
        Dim editBox As KryptonTextBox
        Dim ctrl As Control
        System.Threading.Interlocked.Exchange(ColorEdited, False)
        System.Threading.Interlocked.Exchange(ValueEdited, False)
        System.Threading.Interlocked.Exchange(NameEdited, False)
        System.Threading.Interlocked.Exchange(SelectedTextBoxName, String.Empty)
        For Each ctrl In NamedControls
            If InStr(ctrl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctrl Is KryptonTextBox Then
                editBox = TryCast(ctrl, KryptonTextBox)
                editBox.StateCommon.Back.Color1 = KryptonManager.CurrentGlobalPalette.GetBackColor1(CType(34, PaletteBackStyle), PaletteState.Normal)
            End If
        Next
        GetNoteLabel().Text = StringResources.LookupString(1433189671)
    End Sub

    ''' <summary>
    ''' Escape and Delete act only while a text box is selected; otherwise the key is left
    ''' unhandled. Delete empties the selected box's text and then clears the selection.
    ''' </summary>
    Public Sub HandleKeyDown(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
        Dim editBox As KryptonTextBox
        Dim ctrl As Control
        Select Case e.KeyCode
            Case Keys.Escape
                If SelectedTextBoxName <> String.Empty Then
                    ClearSelection()
                    e.Handled = True
                End If
            Case Keys.Delete
                If SelectedTextBoxName <> String.Empty Then
                    For Each ctrl In NamedControls
                        If InStr(ctrl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctrl Is KryptonTextBox Then
                            editBox = TryCast(ctrl, KryptonTextBox)
                            If SelectedTextBoxName = Replace(editBox.Name, StringResources.LookupString(1433183956), String.Empty) Then
                                editBox.Text = String.Empty
                                Exit For
                            End If
                        End If
                    Next
                    ClearSelection()
                    e.Handled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Each select handler sets its flag before calling SelectTextBox so the hint can reflect it.
    ''' On a second click, ClearSelection resets that flag to 0 again.
    ''' </summary>
    Private Sub NameSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Threading.Interlocked.Exchange(NameEdited, True)
        SelectTextBox(sender)
    End Sub

    Private Sub ColorSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Threading.Interlocked.Exchange(ColorEdited, True)
        SelectTextBox(sender)
    End Sub

    Private Sub ValueSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Threading.Interlocked.Exchange(ValueEdited, True)
        SelectTextBox(sender)
    End Sub

    ''' <summary>
    ''' Behaves the same as ValueSelect_Click and sets the same shared value flag, as does
    ''' ValueSelect3_Click.
    ''' </summary>
    Private Sub ValueSelect2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Threading.Interlocked.Exchange(ValueEdited, True)
        SelectTextBox(sender)
    End Sub

    Private Sub ValueSelect3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Threading.Interlocked.Exchange(ValueEdited, True)
        SelectTextBox(sender)
    End Sub
End Class
