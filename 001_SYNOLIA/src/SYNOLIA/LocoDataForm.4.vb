' Writes the loco edit form back into a name/value status table. Each row there is keyed by
' OBJ_NAME and tied to the record by ID_LOCO, and the file also holds the picture, calendar,
' drag-drop and tab handlers that feed it. SaveRecord works as an upsert: it updates VALUE when a
' row for the name exists, adds a row stamped with RecordId when it does not, and removes the row
' when the control is blank. ImageSource is set by the file and clipboard picture handlers, and
' SignatureSource is also read. SaveRecord uses both to decide whether to write a PNG, copy a file
' under a new GUID name in the install folder, store a marker, or drop the row. The edits are then
' committed on three binding sources, and three dataset tables are passed to their Save methods.
Imports System.ComponentModel

Namespace SYNOLIA
Partial Public Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub SaveRecord()
        ' Text that IsDate rejects is cleared, so no non-date string reaches the save below.
        If Not IsDate(CZTextBox3.Text) Then CZTextBox3.Text = String.Empty
        If Not IsDate(GetIdentifierTextBox.Text) Then GetIdentifierTextBox.Text = String.Empty
        ' Validate runs validation on the focused control, so its pending bound edit is pushed
        ' before any values are read.
        Validate()
        Dim index As Integer
        ' Find returns the list index of the first row whose OBJ_NAME equals the key, or -1. The
        ' PICTURE row holds the check box state as CStr of a Boolean, "True" or "False".
        index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "PICTURE")
        If index >= 0 Then
            GetStatusBindingSource.Position = index
            GetStatusBindingSource.Current("VALUE") = CStr(GetActiveCheckBox.Checked)
        Else
            GetStatusBindingSource.AddNew()
            ' MoveLast makes sure Current is the newly added row before its three columns are
            ' filled.
            GetStatusBindingSource.MoveLast()
            GetStatusBindingSource.Current("ID_LOCO") = RecordId
            GetStatusBindingSource.Current("OBJ_NAME") = "PICTURE"
            GetStatusBindingSource.Current("VALUE") = CStr(GetActiveCheckBox.Checked)
        End If
        ' Every detail control with a non-blank Tag maps to the row named by that tag. An existing
        ' row with text is updated, and an existing row whose text is blank is removed. A missing
        ' row gets a new row only when there is text, and a blank value with no row does nothing.
        For Each control As Object In GetDetailPanel.Controls
            ' Tag and Text are read late-bound; Trim of a Nothing value gives an empty string, so
            ' untagged controls are skipped.
            Dim name As String = Trim(control.Tag)
            If name <> String.Empty Then
                Dim value As String = Trim(control.Text)
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), name)
                If index >= 0 Then
                    GetStatusBindingSource.Position = index
                    If value <> String.Empty Then
                        GetStatusBindingSource.Current("VALUE") = value
                    Else
                        GetStatusBindingSource.RemoveCurrent()
                    End If
                ElseIf value <> String.Empty Then
                    GetStatusBindingSource.AddNew()
                    GetStatusBindingSource.MoveLast()
                    GetStatusBindingSource.Current("ID_LOCO") = RecordId
                    GetStatusBindingSource.Current("OBJ_NAME") = Trim(control.Tag)
                    GetStatusBindingSource.Current("VALUE") = value
                End If
            End If
        Next
        ' The ListItemComboBox test comes first, so a control that passes both type tests is
        ' stored only as a "_index" row, never as "_text".
        For Each Control As Object In GetOptionsGroup.Panel.Controls
            If TypeOf Control Is ListItemComboBox Then
                Dim listCombo As ListItemComboBox = CType(Control, ListItemComboBox)
                Dim name As String = Trim(listCombo.Tag)
                Dim index_ta As Integer = listCombo.SelectedIndex
                If name <> String.Empty Then
                    index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), name & "_index")
                    If index >= 0 Then
                        GetStatusBindingSource.Position = index
                        ' SelectedIndex 0 or -1 removes the row, and a higher index is shifted
                        ' down by one into LocoTypeRows. For example, SelectedIndex 3 stores "# "
                        ' followed by the first column of LocoTypeRows()(2).
                        If index_ta > 0 Then
                            GetStatusBindingSource.Current("VALUE") = "# " & LocoTypeRows()(index_ta - 1)(0).ToString()
                        Else
                            GetStatusBindingSource.RemoveCurrent()
                        End If
                    ElseIf index_ta > 0 Then
                        GetStatusBindingSource.AddNew()
                        GetStatusBindingSource.MoveLast()
                        GetStatusBindingSource.Current("ID_LOCO") = RecordId
                        ' The tag is already known to be non-blank here; the suffix keeps this row
                        ' apart from a detail field with the same tag.
                        GetStatusBindingSource.Current("OBJ_NAME") = Trim(listCombo.Tag & "_index")
                        GetStatusBindingSource.Current("VALUE") = "# " & LocoTypeRows()(index_ta - 1)(0).ToString()
                    End If
                End If
            ElseIf TypeOf Control Is ComponentFactory.Krypton.Toolkit.KryptonComboBox Then
                Dim kc As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(Control, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
                Dim name As String = Trim(kc.Tag)
                If name <> String.Empty Then
                    Dim value As String = Trim(kc.Text)
                    ' Plain Krypton combos keep their typed or selected text under tag & "_text",
                    ' using the same update, remove and add rules as the detail fields.
                    index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), name & "_text")
                    If index >= 0 Then
                        GetStatusBindingSource.Position = index
                        If value <> String.Empty Then
                            GetStatusBindingSource.Current("VALUE") = value
                        Else
                            GetStatusBindingSource.RemoveCurrent()
                        End If
                    ElseIf value <> String.Empty Then
                        GetStatusBindingSource.AddNew()
                        GetStatusBindingSource.MoveLast()
                        GetStatusBindingSource.Current("ID_LOCO") = RecordId
                        GetStatusBindingSource.Current("OBJ_NAME") = Trim(kc.Tag & "_text")
                        GetStatusBindingSource.Current("VALUE") = value
                    End If
                End If
            End If
        Next
        ' ImageSource chooses how the photo is saved: "clipboard" for a pasted image, empty or the
        ' placeholder text for no picture, and anything else is treated as a file path.
        Select Case ImageSource
            Case "clipboard"
                Dim g As Guid = Guid.NewGuid
                ' The "D" GUID format gives a hyphenated name. Only this bare file name goes into
                ' PHOTO_FILE, while the PNG itself is written into the install path.
                Dim str As String = g.ToString("D") & ".png"
                Dim sFilename As String = Startup.RegistryInstallPath & "\" & str
                GetLogoPictureBox.Image.Save(sFilename, System.Drawing.Imaging.ImageFormat.Png)
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "PHOTO_FILE")
                If index >= 0 Then
                    GetStatusBindingSource.Position = index
                    GetStatusBindingSource.Current("VALUE") = str
                Else
                    GetStatusBindingSource.AddNew()
                    GetStatusBindingSource.MoveLast()
                    GetStatusBindingSource.Current("ID_LOCO") = RecordId
                    GetStatusBindingSource.Current("OBJ_NAME") = "PHOTO_FILE"
                    GetStatusBindingSource.Current("VALUE") = str
                End If
            ' Removing the photo drops the PHOTO_FILE row and deletes the file at ImageFilePath. A
            ' failed delete is swallowed, so the save goes on.
            Case String.Empty, "No picture found."
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "PHOTO_FILE")
                If index >= 0 Then GetStatusBindingSource.RemoveAt(index)
                If System.IO.File.Exists(ImageFilePath) Then
                    Try
                        IO.File.Delete(ImageFilePath)
                    Catch ex As Exception

                    End Try
                End If
            Case Else
                ' A path equal to ImageFilePath, or one that no longer exists, leaves PHOTO_FILE
                ' as it is. Any other existing file is copied to a GUID name that keeps its
                ' extension, so a ".jpg" source stays ".jpg".
                If ImageSource <> String.Empty And ImageSource <> ImageFilePath And System.IO.File.Exists(ImageSource) Then
                    Dim fi As New System.IO.FileInfo(ImageSource)
                    Dim gx As Guid = Guid.NewGuid()
                    Dim sFilenamex As String = Startup.RegistryInstallPath & "\" & gx.ToString("D") & fi.Extension
                    Dim fiNew As System.IO.FileInfo = fi.CopyTo(sFilenamex, True)

                    index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "PHOTO_FILE")
                    If index >= 0 Then
                        GetStatusBindingSource.Position = index
                        GetStatusBindingSource.Current("VALUE") = fiNew.Name
                    Else
                        GetStatusBindingSource.AddNew()
                        GetStatusBindingSource.MoveLast()
                        GetStatusBindingSource.Current("ID_LOCO") = RecordId
                        GetStatusBindingSource.Current("OBJ_NAME") = "PHOTO_FILE"
                        GetStatusBindingSource.Current("VALUE") = fiNew.Name
                    End If
                End If
        End Select

        ' SignatureSource drives the STATE_PICT row in the same way, with an "st" prefix on files
        ' written here.
        Select Case SignatureSource
            ' These three marker strings are stored verbatim as the row value; no file is written
            ' for them.
            Case "clipboardx", "clipboardx193", "clipboardx164"
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "STATE_PICT")
                If index >= 0 Then
                    GetStatusBindingSource.Position = index
                    GetStatusBindingSource.Current("VALUE") = SignatureSource
                Else
                    GetStatusBindingSource.AddNew()
                    GetStatusBindingSource.MoveLast()
                    GetStatusBindingSource.Current("ID_LOCO") = RecordId
                    GetStatusBindingSource.Current("OBJ_NAME") = "STATE_PICT"
                    GetStatusBindingSource.Current("VALUE") = SignatureSource
                End If
            Case "clipboard", "#CLIPBOARD_IMAGE"
                Dim g As Guid = Guid.NewGuid
                Dim str As String = "st" & g.ToString("D") & ".png"
                Dim sFilename As String = Startup.RegistryInstallPath & "\" & str
                GetLogoPictureBox2.Image.Save(sFilename, System.Drawing.Imaging.ImageFormat.Png)
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "STATE_PICT")
                If index >= 0 Then
                    GetStatusBindingSource.Position = index
                    GetStatusBindingSource.Current("VALUE") = str
                Else
                    GetStatusBindingSource.AddNew()
                    GetStatusBindingSource.MoveLast()
                    GetStatusBindingSource.Current("ID_LOCO") = RecordId
                    GetStatusBindingSource.Current("OBJ_NAME") = "STATE_PICT"
                    GetStatusBindingSource.Current("VALUE") = str
                End If
            ' This case stores "# " and SignatureFileName instead of a file written here.
            Case "2174"
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "STATE_PICT")
                If index >= 0 Then
                    GetStatusBindingSource.Position = index
                    GetStatusBindingSource.Current("VALUE") = "# " & SignatureFileName
                Else
                    GetStatusBindingSource.AddNew()
                    GetStatusBindingSource.MoveLast()
                    GetStatusBindingSource.Current("ID_LOCO") = RecordId
                    GetStatusBindingSource.Current("OBJ_NAME") = "STATE_PICT"
                    GetStatusBindingSource.Current("VALUE") = "# " & SignatureFileName
                End If
            Case String.Empty
                index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "STATE_PICT")
                If index >= 0 Then GetStatusBindingSource.RemoveAt(index)
            Case Else
                ' Unlike the photo case, a signature path that does not exist removes the
                ' STATE_PICT row rather than leaving it.
                If SignatureSource <> String.Empty And System.IO.File.Exists(SignatureSource) Then
                    Dim fi As New System.IO.FileInfo(SignatureSource)
                    Dim gx As Guid = Guid.NewGuid()
                    Dim sFilenamex As String = Startup.RegistryInstallPath & "\" & "st" & gx.ToString("D") & fi.Extension
                    Dim fiNew As System.IO.FileInfo = fi.CopyTo(sFilenamex, True)
                    index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "STATE_PICT")
                    If index >= 0 Then
                        GetStatusBindingSource.Position = index
                        GetStatusBindingSource.Current("VALUE") = fiNew.Name
                    Else
                        GetStatusBindingSource.AddNew()
                        GetStatusBindingSource.MoveLast()
                        GetStatusBindingSource.Current("ID_LOCO") = RecordId
                        GetStatusBindingSource.Current("OBJ_NAME") = "STATE_PICT"
                        GetStatusBindingSource.Current("VALUE") = fiNew.Name
                    End If
                Else
                    index = GetStatusBindingSource.Find(KeyProperties("OBJ_NAME"), "STATE_PICT")
                    If index >= 0 Then GetStatusBindingSource.RemoveAt(index)
                End If
        End Select


        ' EndEdit commits the pending edit on each binding source, including rows just added,
        ' before the tables are saved.
        GetStatusBindingSource.EndEdit()
        GetOwnerBindingSource.EndEdit()
        GetClassBindingSource.EndEdit()

        ' Each Save call receives its table from GetDataSet, so it sees the edits committed just
        ' above.
        MechanicV1.Save(GetDataSet.LsoMechanicsType())
        DiagramV1.Save(GetDataSet.LsoDIAGRAMS())
        GetLocoOwnerSource.Save(GetDataSet.LsoPowerSourceType())
    End Sub

    ''' <summary>
    ''' Fills the first date box with the picked day in the current culture's short date format.
    ''' </summary>
    Private Sub OnCalendarDateSelected(sender As Object, e As DateRangeEventArgs)
        CZTextBox3.Text = CZDatepicker1.SelectionStart.ToShortDateString
    End Sub

    Private Sub ToggleCalendarVisibility(sender As Object, e As EventArgs)
        ' The picker is shown only while its check button is checked.
        CZDatepicker1.Visible = GetEnabledCheckButton.Checked
    End Sub


    ''' <summary>
    ''' When the picker is visible, it starts on the date typed in the box, or on today if the text
    ''' is not a date.
    ''' </summary>
    Private Sub SyncCalendarToDate(sender As Object, e As EventArgs)
        If CZDatepicker1.Visible Then
            If IsDate(CZTextBox3.Text) Then
                CZDatepicker1.SelectionStart = CDate(CZTextBox3.Text)
            Else
                CZDatepicker1.SelectionStart = Now
            End If
        End If
    End Sub

    Private Sub OnSecondCalendarDateSelected(sender As Object, e As DateRangeEventArgs)
        ' The second date box and its calendar follow the same pattern as the first pair.
        GetIdentifierTextBox.Text = GetEndCalendar.SelectionStart.ToShortDateString
    End Sub


    Private Sub ToggleSecondCalendar(sender As Object, e As EventArgs)
        GetEndCalendar.Visible = GetActiveCheckButton.Checked
    End Sub

    ''' <summary>
    ''' Like SyncCalendarToDate, but for GetEndCalendar and GetIdentifierTextBox.
    ''' </summary>
    Private Sub SyncSecondCalendar(sender As Object, e As EventArgs)
        If GetEndCalendar.Visible Then
            If IsDate(GetIdentifierTextBox.Text) Then
                GetEndCalendar.SelectionStart = CDate(GetIdentifierTextBox.Text)
            Else
                GetEndCalendar.SelectionStart = Now
            End If
        End If
    End Sub

    Private Sub LoadImageFromFile(sender As Object, e As EventArgs)
        ' A cancelled dialog leaves the image and ImageSource unchanged.
        Dim result As DialogResult = GetFileDialog.ShowDialog()
        'Open only if a valid filename is selected

        If result = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = GetFileDialog.FileName
            Try
                Dim img As Image
                ' Image.FromFile keeps the file locked until disposed, so a Bitmap copy is made
                ' and the loaded image is disposed by Using. The source file can then be copied or
                ' replaced later.
                Using loaded As Image = Image.FromFile(fileName)
                    img = New Bitmap(loaded)
                End Using
                ' One Bitmap instance is shown in both picture boxes, and SaveRecord saves from
                ' GetLogoPictureBox.
                GetDropPictureBox.Image = img
                GetLogoPictureBox.Image = img
                ' Storing the path sends SaveRecord down its file-copy branch. Any load failure is
                ' swallowed and nothing changes.
                ImageSource = fileName
                CZbtnPictureClear11.Enabled = True
                GetDeletePictureButton.Enabled = True
                GetActiveCheckBox.Enabled = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub PasteImageFromClipboard(sender As Object, e As EventArgs)
        ' Only bitmap clipboard data is taken; other formats are ignored.
        If Clipboard.GetDataObject.GetDataPresent(DataFormats.Bitmap) Then
            Try
                Dim img As Image = CType(Clipboard.GetDataObject.GetData(DataFormats.Bitmap), Image)
                GetDropPictureBox.Image = img
                GetLogoPictureBox.Image = img
                ' The "clipboard" marker tells SaveRecord to write GetLogoPictureBox's image out
                ' as a new PNG.
                ImageSource = "clipboard"
                CZbtnPictureClear11.Enabled = True
                GetDeletePictureButton.Enabled = True
                GetActiveCheckBox.Enabled = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ListDroppedFormats(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' GetFormats(False) lists only the formats the data offers natively, without conversions,
        ' and each one is shown in its own message box.
        Dim formats As String() = e.Data.GetFormats(False)
        For Each s As String In formats
            MsgBox(s)
        Next
        'First we are going to check if the data is ok for us
        If (e.Data.GetDataPresent("FileDrop", True)) Then
            'if it is, we extract it
            Dim fodder As String() = e.Data.GetData("FileDrop")
            ' Each dropped file path is shown in turn; none of them is loaded.
            For Each f As String In fodder
                MsgBox(f)
            Next
        End If
    End Sub

    Private Sub AllowDragCopy(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Copy is offered for every drag, whatever data it carries.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub UpdateTabVisibility(sender As Object, e As EventArgs)
        ' Tabs 0 and 2 hide the confirm, cancel and save buttons, and tabs 1 and 3 to 5 show them.
        ' Any other index leaves them as they were.
        Select Case GetMainTabControl.SelectedIndex
            Case 0, 2
                GetConfirmButton.Visible = False
                GetCancelButton2.Visible = False
                GetSaveButton3.Visible = False
            Case 1, 3, 4, 5
                GetConfirmButton.Visible = True
                GetCancelButton2.Visible = True
                GetSaveButton3.Visible = True
        End Select
    End Sub


#Region "Cap_CV"


    ''' <summary>
    ''' The value provider is hidden first and the capability is remembered in CurrentCapability.
    ''' DCC_CV and SX2_PARAM both show and fill CzDccCvData1 for RecordId, and SX1_STANDARD shows
    ''' and refreshes GetLocoNumberSource. Any other capability only hides the provider.
    ''' </summary>
    Private Sub ShowProgrammerForCapability(ByVal e As DeviceProtocol.ProgCap)
        GetLocoValueProvider.Visible = False
        CurrentCapability = e
        Select Case CurrentCapability
            Case DeviceProtocol.ProgCap.DCC_CV
                CzDccCvData1.Visible = True
                CzDccCvData1.DccFillByNvGl(RecordId)
            Case DeviceProtocol.ProgCap.SX2_PARAM
                CzDccCvData1.Visible = True
                CzDccCvData1.DccFillByNvGl(RecordId)
            Case DeviceProtocol.ProgCap.SX1_STANDARD
                GetLocoNumberSource.Visible = True
                GetLocoNumberSource.VsuRefresh(RecordId)
        End Select
    End Sub
#End Region

End Class
End Namespace
