' Loads one record, picked by RecordId, into this form once it is first shown, and writes it back
' or discards it when the form is closed. The Load handler wires up the closing handler and a
' one-shot Shown handler, and that Shown handler runs LoadFormData. LoadFormData fills the data
' set's tables, keeps the property descriptors that later Find calls need, and copies the status
' rows into pictures, radio options, comboboxes and the active checkbox. The programming
' capability it reads then decides which of three detail panels is shown and initialised for
' RecordId. Cancel discards pending edits on three binding sources, and Confirm saves and
' refreshes the data source, before each closes the form.
Namespace SYNOLIA
Partial Public Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '
    ' CONTROLS
    '

    '
    ' CLASS VARIABLES
    '

    '

    '

    '
    ' EVENTS  
    '
    Private Sub HookFormEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Closing goes through HandleFormClosing, and loading waits for Shown, so the data fill
        ' starts only after the form is on screen.
        AddHandler Me.FormClosing, AddressOf HandleFormClosing
        AddHandler Me.Shown, AddressOf OnFormShown

    End Sub

    ''' <summary>
    ''' Loads the data, then reveals ContentPanel, so the panel stays hidden until its controls hold
    ''' the record's values.
    ''' </summary>
    Private Sub OnFormShown(ByVal sender As Object, ByVal e As EventArgs)

        LoadFormData()

        ContentPanel.Visible = True
        ' Detaching here lets the Shown handler run LoadFormData at most once for this form.
        RemoveHandler Me.Shown, AddressOf OnFormShown

        ' Clears the application-wide wait cursor as well as this form's own cursor once the
        ' content is visible.
        Application.UseWaitCursor = False
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Each adapter gets its connection string just before its Fill, and each descriptor collection
    ''' is read right after its fill, because the Find calls below depend on those descriptors.
    ''' </summary>
    Private Sub LoadFormData()

        Dim imageEncoders() As System.Drawing.Imaging.ImageCodecInfo
        Dim tlreallist As New List(Of String)
        Dim thiccbxit As Integer
        Dim thilstit() As ComponentFactory.Krypton.Toolkit.KryptonListItem
        Dim tlfunclist As New List(Of String)

        ' connections
        LocoOperatorSource.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoOperatorSource.Fill(DataSet.LocoData)

        ' storage propertyDescriptors when connection is set-ed
        _locoItemProperties = DepotBindingSource.CurrencyManager.GetItemProperties()

        ' connections
        LocoUserDataTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoUserDataTableAdapter.Fill(DataSet.LocoUserData)

        ' storage propertyDescriptors when connection is set-ed
        KeyProperties = StatusBindingSource.CurrencyManager.GetItemProperties()

        ' connections
        LocoClassTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoClassTableAdapter.Fill(DataSet.LocoClass)

        ' connections
        LocoOwnerSource.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoOwnerSource.Fill(DataSet.LocoFuncClass)

        ' connections
        LocoFuncDescTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoFuncDescTableAdapter.Fill(DataSet.LocoFuncDesc)

        ' connections
        LocoTypeSource.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoTypeSource.FillByLocoId(DataSet.FuncTemplate, RecordId)

        ' Program settings are read through the backup path, unlike the other tables, which use
        ' the install path.
        ProgSettingsTableAdapter.Connection.ConnectionString = Startup.QuotedBackupPath
        '
        ProgSettingsTableAdapter.Fill(ProgConfigDataSet.ProgSettings)

        ' connections
        LocoDataPictureTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
        '
        LocoDataPictureTableAdapter.Fill(DataSet.LocoDataPicture)

        ' storage propertyDescriptors when connection is set-ed
        _iconItemProperties = IconBindingSource.CurrencyManager.GetItemProperties()

        Dim thi_idx As Integer
        Dim delimiter As String
        Dim filter As String
        Dim theException As Exception
        Dim theImage As Image
        Dim theExc As Exception
        Dim thiice As System.Drawing.Imaging.ImageCodecInfo
        Dim thipcbx As System.Drawing.Image
        Dim thiobj As Object
        Dim theProp As String
        Dim theCbx As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Dim thfcbsst As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Dim thicbx As ListItemComboBox
        Dim thfnctstr As String
        Dim thiorgstr As String
        Dim thiccbxTag As String
        Dim thicbxCtrl As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Dim states() As Object
        Dim thiobjstr As String

        ' FRONT
        Try

            With LocoBindingSource
                ' Find returns -1 when no row matches; any exception from this block, such as
                ' reading Current on an empty list, is logged and the load goes on with the title
                ' unchanged.
                thi_idx = .Find(StringResources.LookupString(1433146161), RecordId)
                .Position = thi_idx
                Me.Text += String.Format(StringResources.LookupString(1433181746), CStr(RecordId), .Current("Name"))
            End With

        Catch theException

            ' Writes the full exception text and then the message as two separate log entries.
            LogCore.FileLogWriter.WriteEntry(theException.ToString())
            LogCore.FileLogWriter.WriteEntry(theException.Message.ToString())

        End Try

        ' Status rows act as key/value pairs: each lookup calls Find on the key column through
        ' KeyProperties and reads the value column of the matching row.
        With StatusBindingSource

            ' class exists
            thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                         StringResources.LookupString(1433185147))

            ' A negative index means no such row, so the picture and its buttons are left as they
            ' were.
            If thi_idx >= 0 Then

                .Position = thi_idx

                '
                ImageFilePath = Startup.RegistryInstallPath & StringResources.LookupString(1433185093) & .Current(StringResources.LookupString(1433156378))
                ' The path is the registry install path, then a fixed segment, then the stored
                ' value; a missing file is skipped without any message.
                If IO.File.Exists(ImageFilePath) Then
                    ' file exists

                    Try
                        ' The file is read into an in-memory copy, so it is not held open, and
                        ' both picture boxes share this one Image object.
                        Using loaded As Image = System.Drawing.Image.FromFile(ImageFilePath)
                            theImage = New Bitmap(loaded)
                        End Using
                        LogoPictureBox.Image = theImage
                        DropPictureBox.Image = theImage

                        ' image proxy
                        ImageSource = ImageFilePath
                        ' buttons enable
                        SavePictureButton.Enabled = True
                        ' These buttons are enabled only after the image loads; if FromFile fails,
                        ' the empty Catch leaves them as they were.
                        DeletePictureButton.Enabled = True
                        ActiveCheckBox.Enabled = True

                    Catch theExc

                    End Try

                End If

            End If

            ' A second key selects which of the six radio options gets checked, compared with four
            ' fixed values and one prefix.
            thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                         StringResources.LookupString(1433185108))

            If thi_idx >= 0 Then

                .Position = thi_idx
                _pictureFileName = .Current(StringResources.LookupString(1433156378))
                '
                Select Case _pictureFileName

                    Case StringResources.LookupString(1433185057)
                        FourthOptionRadio.Checked = True

                    Case StringResources.LookupString(1433185077)
                        ThirdOptionRadio.Checked = True

                    Case StringResources.LookupString(1433185032)
                        SecondOptionRadio.Checked = True

                    Case StringResources.LookupString(1433185049)
                        FifthOptionRadio.Checked = True

                    Case Else

                        ' (MAN) ICON file name
                        If Mid(_pictureFileName, 1, 4) = StringResources.LookupString(1433185262) Then

                            SignatureFileName = Replace(_pictureFileName, StringResources.LookupString(1433185262), String.Empty)
                            SignatureSource = StringResources.LookupString(1433200697)
                            SixthOptionRadio.Checked = True

                        Else

                            ' A stored value that matches nothing and lacks the prefix falls back
                            ' to the first option.
                            FirstOptionRadio.Checked = True

                        End If

                End Select

            Else

                ' When the key row is missing entirely, the fifth option is the default.
                FifthOptionRadio.Checked = True

            End If

        End With

        ' Repaints the tabs and pumps pending messages before the longer combobox fill below.
        MainTabControl.Refresh()
        Application.DoEvents()

        imageEncoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()

        ' Get the FilenameExtension property of each ImageCodecInfo object in
        ' the array. The FilenameExtension property contains the file name
        ' extension(s) associated with a particular image format.
        delimiter = String.Empty
        filter = String.Empty
        ' Joins each encoder's lower-cased extension list with "; ", e.g. "*.BMP;*.DIB" and
        ' "*.JPG" give "*.bmp;*.dib; *.jpg".
        For Each thiice In imageEncoders

            filter += delimiter
            filter += LCase(thiice.FilenameExtension)
            delimiter = "; "

        Next

        ' The joined extensions fill both the pattern and the description, formatted with "Images"
        ' by a resource pattern.
        FileDialog.Filter = String.Format(StringResources.LookupString(1433211418), "Images", filter)

        CurrencyLabel.Text = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol

        ' combobox items with the available icons
        With IconBindingSource

            ' ReDim takes an upper bound, so Count = 3 gives four slots: slot 0 is a fixed entry
            ' without an image, and icon row i goes to slot i + 1.
            thiccbxit = .Count

            ReDim thilstit(thiccbxit)
            thilstit(0) = New ComponentFactory.Krypton.Toolkit.KryptonListItem(StringResources.LookupString(1433202242),
                                                                                String.Empty, Nothing)

            For thi_idx = 0 To thiccbxit - 1
                ' The Icon column is used as a resource name; when no such resource exists, the
                ' item is built with no image.
                thiobj = ImageResources.GetResourceManager().GetObject(.Item(thi_idx)("Icon").ToString)

                thipcbx = Nothing
                If Not IsNothing(thiobj) Then

                    thipcbx = DirectCast(thiobj, System.Drawing.Image)

                    ' Each found image is scaled down to a 29 x 16 thumbnail for the list.
                    thipcbx = thipcbx.GetThumbnailImage(29, 16,
                                      Nothing, System.IntPtr.Zero)

                End If

                thilstit(thi_idx + 1) = New ComponentFactory.Krypton.Toolkit.KryptonListItem(.Item(thi_idx)(StringResources.LookupString(1433155292)).ToString,
                                                                                            String.Empty, thipcbx)

            Next

        End With

        With StatusBindingSource

            ' theItem is typed Object, so Tag and Text are late-bound; only controls with a
            ' non-blank Tag are read or filled.
            For Each theItem As Object In DetailPanel.Controls

                ' qbx, textboxes etc
                theProp = Trim(theItem.Tag)
                ' The control's Tag is the lookup key (SaveRecord stores each field under its Tag), so untagged controls are skipped.
                If theProp = String.Empty Then Continue For

                If TypeOf theItem Is ComponentFactory.Krypton.Toolkit.KryptonComboBox Then

                    theCbx = DirectCast(theItem, ComponentFactory.Krypton.Toolkit.KryptonComboBox)

                    ' Comboboxes get each distinct value (column 2) of the user-data rows whose
                    ' column 1 equals their tag; Contains keeps duplicates out.
                    For Each thisn As System.Data.DataRow In LocoUserDataTableAdapter.GetLocoUserDataRowList()
                        If CStr(thisn(1)) = theProp And _
                        theCbx.Items.Contains(CStr(thisn(2))) = False Then

                            theCbx.Items.Add(CStr(thisn(2)))

                        End If

                    Next

                End If

                ' When no status row has this key, the control's text is left unchanged.
                thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                             theProp)

                If thi_idx >= 0 Then

                    theItem.Text = Trim(.Item(thi_idx)(StringResources.LookupString(1433156378)))

                End If

            Next

            ' tags of the plain comboboxes
            For Each theItem As Object In OptionsGroup.Panel.Controls

                ' Gathers the tags of the plain Krypton comboboxes only; ListItemComboBox controls
                ' are excluded by the first test.
                If Not TypeOf theItem Is ListItemComboBox And TypeOf theItem Is ComponentFactory.Krypton.Toolkit.KryptonComboBox Then

                    thfcbsst = DirectCast(theItem, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
                    tlfunclist.Add(thfcbsst.Tag.ToString)

                End If

            Next

            ' Collects distinct column-2 values from rows whose column 1, with a fixed string
            ' removed, equals one of those tags, leaving out values equal to the stripped key
            ' itself.
            For Each thirow As System.Data.DataRow In LocoUserDataTableAdapter.GetLocoUserDataRowList()

                If tlfunclist.Contains(Replace(CStr(thirow(1)), StringResources.LookupString(1433155292), String.Empty)) And _
                    Not tlreallist.Contains(CStr(thirow(2))) And _
                    Not Replace(CStr(thirow(1)), StringResources.LookupString(1433155292), String.Empty) = thirow(2) Then

                    tlreallist.Add(CStr(thirow(2)))

                End If

            Next

            ' Sorted once, so every plain combobox below lists the same values in alphabetical
            ' order.
            tlreallist.Sort()

            For Each theItem As Object In OptionsGroup.Panel.Controls

                ' Cbx by Class
                If TypeOf theItem Is ListItemComboBox Then

                    thicbx = DirectCast(theItem, ListItemComboBox)
                    ' Every ListItemComboBox receives the same item array, so icon row i is always
                    ' at SelectedIndex i + 1.
                    thicbx.Items.AddRange(thilstit)

                    thfnctstr = Trim(thicbx.Tag)
                    ' 
                    If thfnctstr <> String.Empty Then

                        thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                                         thfnctstr & StringResources.LookupString(1433185269))

                        If thi_idx >= 0 Then

                            thiorgstr = .Item(thi_idx)(StringResources.LookupString(1433156378)).ToString
                            ' InStr returns a 1-based position, so Mid keeps the text up to and
                            ' including the separator; with no separator InStr gives 0 and the
                            ' prefix is empty.
                            thiobjstr = Mid(thiorgstr, 1, InStr(thiorgstr, StringResources.LookupString(1433185224)))
                            If thiobjstr = StringResources.LookupString(1433185262) Then

                                ' image proxy
                                thiorgstr = Mid(thiorgstr, 5, thiorgstr.Length - 4)
                                thi_idx = IconBindingSource.Find(_iconItemProperties("Icon"), _
                                                     thiorgstr)

                                If thi_idx >= 0 Then

                                    ' The +1 skips the fixed entry at index 0; any failed lookup
                                    ' selects that entry instead.
                                    thicbx.SelectedIndex = thi_idx + 1

                                Else

                                    thicbx.SelectedIndex = 0

                                End If
                            Else

                                thicbx.SelectedIndex = 0

                            End If
                        Else

                            thicbx.SelectedIndex = 0

                        End If
                    Else

                        thicbx.SelectedIndex = 0

                    End If
                ElseIf TypeOf theItem Is ComponentFactory.Krypton.Toolkit.KryptonComboBox Then

                    thicbxCtrl = DirectCast(theItem, ComponentFactory.Krypton.Toolkit.KryptonComboBox)

                    thiccbxTag = Trim(thicbxCtrl.Tag)
                    ' fill class events which can actually be empty

                    thicbxCtrl.Items.Add(thicbxCtrl.Tag.ToString)
                    ' A plain combobox lists its own tag first, then the sorted shared values.
                    thicbxCtrl.Items.AddRange(tlreallist.ToArray)
                    ' change what item is selected
                    If thiccbxTag <> String.Empty Then

                        ' The key is the tag plus a fixed suffix; when it is missing, the combobox
                        ' text is the tag itself.
                        thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                                         thiccbxTag & StringResources.LookupString(1433155292))
                        If thi_idx >= 0 Then

                            thicbxCtrl.Text = Trim(.Item(thi_idx)(StringResources.LookupString(1433156378)))

                        Else

                            thicbxCtrl.Text = thiccbxTag

                        End If

                    End If

                End If

            Next

            thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                         StringResources.LookupString(1433184918))

            If thi_idx >= 0 Then

                .Position = thi_idx

                ' CType turns the stored text into a Boolean, so a value that is neither
                ' True/False nor numeric raises an exception here.
                ActiveCheckBox.Checked = CType(.Current(StringResources.LookupString(1433156378)), Boolean)

            End If

            thi_idx = .Find(KeyProperties(StringResources.LookupString(1433167274)), _
                         StringResources.LookupString(1433165277))

            If thi_idx >= 0 Then

                .Position = thi_idx
                ReDim states(7)
                states = Split(.Current(StringResources.LookupString(1433156378)), "; ")
                ' The fifth "; "-separated field gives the capability; fewer than five fields
                ' raise an exception that this method does not catch.
                CurrentCapability = CType(states(4), DeviceProtocol.ProgCap)

            End If

        End With

        With DepotBindingSource

            ' A depot row for RecordId replaces the capability taken from the status rows, and
            ' without one the capability becomes NONE.
            thi_idx = .Find(_locoItemProperties(StringResources.LookupString(1433146161)), RecordId)

            If thi_idx >= 0 Then

                .Position = thi_idx

                CurrentCapability = CType(.Current(StringResources.LookupString(1433143350)), DeviceProtocol.ProgCap)
                ' New Guid throws when the stored text is not in a GUID format, so a malformed
                ' value stops the rest of the load.
                Dim thiguid As Guid = New Guid(.Current(StringResources.LookupString(1433167307)).ToString)

                Dim thic As Integer = .Current(StringResources.LookupString(1433143339))
                Dim thisg As Integer = .Current(StringResources.LookupString(1433143303))
                Dim thifs As Integer = .Current(StringResources.LookupString(1433143316))

            Else

                CurrentCapability = DeviceProtocol.ProgCap.NONE

            End If

        End With

        ' Repaints the form and pumps messages again before the chosen detail panel is
        ' initialised.
        Me.Refresh()

        Application.DoEvents()

        ' Displays information

        Select Case CurrentCapability

            ' DCC_CV and SX2_PARAM share ProgrammingPanel, SX1_STANDARD uses LocoNumberSource, and
            ' every other value, NONE included, uses LocoValueProvider.
            Case DeviceProtocol.ProgCap.DCC_CV

                ProgrammingPanel.Visible = True
                ProgrammingPanel.HandIDint(RecordId)

            Case DeviceProtocol.ProgCap.SX2_PARAM

                ProgrammingPanel.Visible = True
                ProgrammingPanel.HandIDint(RecordId)

            Case DeviceProtocol.ProgCap.SX1_STANDARD

                LocoNumberSource.Visible = True
                LocoNumberSource.ArchiveInz(RecordId)

            Case Else

                LocoValueProvider.Visible = True
                LocoValueProvider.LocoData_Browser_Inz(RecordId)

        End Select

        ' Attached only at the end, so HandleSelectionChanged sees just later selection changes;
        ' RefreshPreview then draws the first preview.
        AddHandler ItemListBox.SelectedIndexChanged, AddressOf HandleSelectionChanged
        RefreshPreview()

    End Sub

    ''' <summary>
    ''' Drops uncommitted edits on three binding sources before closing, so the close runs
    ''' HandleFormClosing with those edits already gone.
    ''' </summary>
    Private Sub OnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        StatusBindingSource.CancelEdit()
        OwnerBindingSource.CancelEdit()
        ClassBindingSource.CancelEdit()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Saves first so PostRefresh on _dataSource works with the stored record, then closes the
    ''' form.
    ''' </summary>
    Private Sub OnConfirmClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SaveRecord()
        _dataSource.PostRefresh()
        Me.Close()

    End Sub

End Class
End Namespace
