' Handles the form's signature image choices and its file attachments. Each option radio handler
' sets the image shown in two picture boxes, the SignatureSource value and which save, delete and
' symbol controls are enabled. Placeholders and symbols come from resource managers, while linked,
' browsed and pasted images come from files or the clipboard. Attachments are copied into a store
' folder under the install path with a GUID name, recorded as rows in the attachment binding
' source linked by RecordId, and saved through the data manager. RefreshPreview is the shared step
' after selection, drop and delete, and it picks an icon, text, image, map browser or vector view
' by file extension.
Imports System.ComponentModel
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Partial Public Class LocoDataForm
    Inherits KryptonForm


    ''' <summary>
    ''' Cancelling here keeps the form open while the save tracker reports unsaved changes or the
    ''' number source is still editing. Only when neither holds is the vector viewer told to release
    ''' its image, and any error from that release is ignored so it cannot block closing.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If GetSaveTracker().HasUnsavedChanges() Or GetLocoNumberSource().IsEditing() Then
            e.Cancel = True
        Else
            Try
                GetVectorViewer().DisposeOfImage()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the fourth option radio is checked, so the event for it becoming unchecked
    ''' does nothing. It shows a built-in bitmap in both boxes, disables save, delete, save-icon and
    ''' symbol choosing, and sets SignatureSource to a looked-up resource string. The three handlers
    ''' below follow the same pattern with their own radio, bitmap and string.
    ''' </summary>
    Private Sub UsePlaceholderOne(ByVal sender As Object, ByVal e As EventArgs)
        If GetFourthOptionRadio().Checked = True Then
            GetLogoPictureBox2().Image = ImageResources2.GetBitmap42()
            GetPreviewPictureBox().Image = ImageResources2.GetBitmap42()
            GetSaveButton().Enabled = False
            GetDeleteButton().Enabled = False
            GetSaveIconButton().Enabled = False
            GetSymbolChooser().Enabled = False
            SignatureSource = StringResources.LookupString(1433185057)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as UsePlaceholderOne, keyed to the third option radio and Bitmap4.
    ''' </summary>
    Private Sub UsePlaceholderTwo(ByVal sender As Object, ByVal e As EventArgs)
        If GetThirdOptionRadio().Checked = True Then
            GetLogoPictureBox2().Image = ImageResources2.GetBitmap4()
            GetPreviewPictureBox().Image = ImageResources2.GetBitmap4()
            GetSaveButton().Enabled = False
            GetDeleteButton().Enabled = False
            GetSaveIconButton().Enabled = False
            GetSymbolChooser().Enabled = False
            SignatureSource = StringResources.LookupString(1433185077)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, keyed to the second radio and Bitmap7; only the order of the disable steps
    ''' differs, with no effect on the result.
    ''' </summary>
    Private Sub UsePlaceholderThree(ByVal sender As Object, ByVal e As EventArgs)
        If GetSecondOptionRadio().Checked = True Then
            GetLogoPictureBox2().Image = ImageResources2.GetBitmap7()
            GetPreviewPictureBox().Image = ImageResources2.GetBitmap7()
            GetSaveButton().Enabled = False
            GetSaveIconButton().Enabled = False
            GetDeleteButton().Enabled = False
            GetSymbolChooser().Enabled = False
            SignatureSource = StringResources.LookupString(1433185032)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, keyed to the fifth radio and Bitmap43.
    ''' </summary>
    Private Sub UsePlaceholderFour(ByVal sender As Object, ByVal e As EventArgs)
        If GetFifthOptionRadio().Checked = True Then
            GetLogoPictureBox2().Image = ImageResources2.GetBitmap43()
            GetPreviewPictureBox().Image = ImageResources2.GetBitmap43()
            GetSaveButton().Enabled = False
            GetDeleteButton().Enabled = False
            GetSaveIconButton().Enabled = False
            GetSymbolChooser().Enabled = False
            SignatureSource = StringResources.LookupString(1433185049)
        End If
    End Sub

    ''' <summary>
    ''' When the symbol radio is checked, the chooser becomes usable while save, delete and
    ''' save-icon are disabled. A previously chosen SignatureFileName is reloaded by name from the
    ''' ImageResources3 resource manager. If the name is empty or no resource of that name exists,
    ''' the boxes and SignatureSource are left as they were.
    ''' </summary>
    Private Sub SelectSymbolImage(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSymbolOptionRadio().Checked = True Then
            GetSymbolChooser().Enabled = True
            GetSaveButton().Enabled = False
            GetDeleteButton().Enabled = False
            GetSaveIconButton().Enabled = False


            If SignatureFileName <> String.Empty Then
                Dim myImage As Image
                myImage = DirectCast(ImageResources3.GetResourceManager().GetObject(SignatureFileName), Image)
                If Not IsNothing(myImage) Then
                    ' ChooseSymbolImage stores the same looked-up string, so both paths leave
                    ' SignatureSource in the same state for a symbol.
                    SignatureSource = StringResources.LookupString(1433200697)
                    GetLogoPictureBox2().Image = myImage
                    GetPreviewPictureBox().Image = myImage
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Acts only when the first option radio is checked. The status binding source is searched for
    ''' the row whose key property equals a looked-up value. That row's Loco_Image_Filename,
    ''' prefixed with the install path and a looked-up folder part, names the image file.
    ''' </summary>
    Private Sub LoadLinkedFileImage(ByVal sender As Object, ByVal e As EventArgs)
        If GetFirstOptionRadio().Checked = True Then
            Dim myPosition As Integer
            Dim MyDBM As BindingSource

            MyDBM = GetStatusBindingSource()
            Try
                ' Find returns -1 when no row matches, which takes the fallback branch below.
                myPosition = MyDBM.Find(KeyProperties(StringResources.LookupString(1433167274)), StringResources.LookupString(1433185108))
                If (myPosition >= 0) Then
                    SignatureSource = Startup.RegistryInstallPath & StringResources.LookupString(1433185251) & CStr(MyDBM.Item(myPosition)("Loco_Image_Filename"))
                    ' Every failure path (no row, no file, or any exception while finding or
                    ' loading) shows Bitmap42 in both boxes and empties SignatureSource, so an
                    ' empty SignatureSource means no linked file was found.
                    If File.Exists(SignatureSource) Then
                        ' Each box gets its own in-memory copy of the file image; the file-backed
                        ' image is disposed straight away so the file is not held open.
                        Using myLinked As Image = Image.FromFile(SignatureSource)
                            GetLogoPictureBox2().Image = New Bitmap(myLinked)
                            GetPreviewPictureBox().Image = New Bitmap(myLinked)
                        End Using
                    Else
                        GetLogoPictureBox2().Image = ImageResources2.GetBitmap42()
                        GetPreviewPictureBox().Image = ImageResources2.GetBitmap42()
                        SignatureSource = String.Empty
                    End If
                Else
                    GetLogoPictureBox2().Image = ImageResources2.GetBitmap42()
                    GetPreviewPictureBox().Image = ImageResources2.GetBitmap42()
                    SignatureSource = String.Empty
                End If
            Catch ex As Exception
                GetLogoPictureBox2().Image = ImageResources2.GetBitmap42()
                GetPreviewPictureBox().Image = ImageResources2.GetBitmap42()
                SignatureSource = String.Empty
            End Try
            MyDBM = Nothing
            ' Unlike the placeholder and symbol handlers, this option re-enables save, delete and
            ' save-icon whether or not the image was found.
            GetSaveButton().Enabled = True
            GetDeleteButton().Enabled = True
            GetSaveIconButton().Enabled = True
            GetSymbolChooser().Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' SignatureSource takes the chosen path before loading. If loading throws, it is emptied again
    ''' and the boxes keep their previous images.
    ''' </summary>
    Private Sub BrowseForImage(sender As Object, e As EventArgs)
        Dim myresult = GetFileDialog().ShowDialog()

        If myresult = DialogResult.OK Then
            SignatureSource = GetFileDialog().FileName
            Try
                Dim myImager As Image
                ' Copying into a new Bitmap inside Using releases the file as soon as the copy
                ' exists. Both boxes then share that single Bitmap, unlike LoadLinkedFileImage,
                ' which gives each box its own.
                Using loaded As Image = Image.FromFile(SignatureSource)
                    myImager = New Bitmap(loaded)
                End Using
                GetLogoPictureBox2().Image = myImager
                GetPreviewPictureBox().Image = myImager
            Catch ex As Exception
                SignatureSource = String.Empty
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless the clipboard holds bitmap data. A pasted image has no file path, so
    ''' SignatureSource is set to the literal "#CLIPBOARD_IMAGE" instead. If reading the data
    ''' throws, SignatureSource is emptied and the boxes are unchanged.
    ''' </summary>
    Private Sub PasteImageFromClipboard2(ByVal sender As Object, ByVal e As EventArgs)
        If Clipboard.GetDataObject().GetDataPresent(DataFormats.Bitmap) Then
            Try
                Dim myImager As System.Drawing.Image = _
                    CType(Clipboard.GetDataObject().GetData(DataFormats.Bitmap), Image)
                SignatureSource = "#CLIPBOARD_IMAGE"
                GetLogoPictureBox2().Image = myImager
                GetPreviewPictureBox().Image = myImager
            Catch ex As Exception
                SignatureSource = String.Empty
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The chooser dialog opens with the current SignatureFileName. On OK the chosen name is stored
    ''' even if no resource of that name exists, and in that case the boxes and SignatureSource keep
    ''' their previous values. On any other result nothing changes. The dialog is disposed either
    ''' way, because ShowDialog does not dispose it.
    ''' </summary>
    Private Sub ChooseSymbolImage(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim fm As New LSymbolChooser(SignatureFileName)
        If fm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SignatureFileName = fm.GetSymbolName


            Dim myImage As Image
            myImage = DirectCast(ImageResources3.GetResourceManager().GetObject(SignatureFileName), Image)
            If Not IsNothing(myImage) Then
                GetLogoPictureBox2().Image = myImage
                GetPreviewPictureBox().Image = myImage
                SignatureSource = StringResources.LookupString(1433200697)
            End If
        End If
        fm.Dispose()
    End Sub


    ''' <summary>
    ''' Copies a chosen file into the attachment store and records it as a new attachment row for
    ''' the current RecordId.
    ''' </summary>
    Private Sub ImportFileToStore(ByVal sender As Object, ByVal e As EventArgs)
        Dim recordAdded = False
        Dim fi As System.IO.FileInfo

        Dim myresult = GetAttachmentDialog().ShowDialog()

        If myresult = DialogResult.OK Then
            Dim fName As String = GetAttachmentDialog().FileName

            fi = New System.IO.FileInfo(fName)

            Dim originalFileName As String = fi.Name
            Dim Extension As String = fi.Extension
            ' The stored copy gets a fresh GUID name with the original extension, so two files
            ' both named plan.pdf land as two distinct <guid>.pdf files. The original name is kept
            ' separately in Attachment_Filename.
            Dim newFileName As String = Guid.NewGuid.ToString & Extension

            Try
                ' CopyTo without overwrite throws if the target already exists, which the GUID
                ' name makes unlikely.
                fi.CopyTo(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & newFileName)
                recordAdded = True
            Catch ex As Exception
                ' The error is written to the log twice, first the full text and then the message
                ' only, and is shown to the user. Exit Sub still runs the Finally block, but
                ' recordAdded is still False there, so no row is added.
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
                MsgBox(ex.Message.ToString)
                Exit Sub
            Finally
                ' The row is created only after the file copy succeeded, so no row is added for a
                ' file that failed to copy.
                If recordAdded = True Then
                    Dim recordPosition As Integer
                    Dim bindingSource1 As BindingSource = GetAttachmentBindingSource()

                    ' Moves to the last item in the DataSet. This may cause a 
                    ' server update, which causes a database correction if you
                    ' have autoincrement values.
                    '
                    bindingSource1.MoveLast()

                    ' Add a new row using the BindingSource. If you called this event 
                    ' from a button other than the DataGridView's navgator, be sure
                    ' to first call EndEdit on any control with a binding to this data.
                    '
                    bindingSource1.AddNew()

                    ' Set values for the added row. If you omit this step, all the
                    ' values will be null, and adding the row will fail against a
                    ' database that does not allow nulls.
                    '
                    bindingSource1.Current("Loco_Attachment_fkLoco_SyID") = RecordId
                    bindingSource1.Current("Attachment_Filename") = originalFileName
                    bindingSource1.Current("Attachment_Original_Path") = newFileName

                    ' End the edit and write the row to the database.
                    bindingSource1.EndEdit()

                    ' Release the bindingsource reference
                    bindingSource1 = Nothing

                    ' Saving the whole data set is what writes the new row, and the refresh that
                    ' follows lets Find see it.
                    GetDataManager().SaveData(GetDataSet())


                    'Do the final tidyup on the dataset
                    GetAttachmentBindingSource().CurrencyManager.Refresh()
                    _itemProperties = GetAttachmentBindingSource().CurrencyManager.GetItemProperties
                    ' The row is located by its unique stored name rather than by index, and
                    ' selecting it moves the list box to the new attachment. _itemProperties is a
                    ' form field that HandleFilesDropped also reuses.
                    recordPosition = GetAttachmentBindingSource().Find(_itemProperties("Attachment_Original_Path"), newFileName)
                    GetAttachmentBindingSource().Position = recordPosition
                    GetItemListBox().Refresh()
                End If
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Adds one attachment row per dropped file, using the same copy-then-record steps as
    ''' ImportFileToStore, but saves only once after all files are processed.
    ''' </summary>
    Private Sub HandleFilesDropped(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim lOriginalFileName As String = String.Empty
        Dim lExtension As String = String.Empty
        Dim lnewfileName As String = String.Empty
        Dim fi As System.IO.FileInfo
        Dim FilePath As String = String.Empty
        Dim recordAdded As Boolean = False
        Dim recordPosition As Integer = 0

        ' The data format is a looked-up string, and the same string is used to read the array of
        ' file names.
        If e.Data.GetDataPresent(StringResources.LookupString(1433211556), True) = True Then
            Dim fileNames As String() = e.Data.GetData(StringResources.LookupString(1433211556))

            ' The selection handler is detached while rows are added and the position moves, so
            ' RefreshPreview does not run for every intermediate row. It is reattached and called
            ' once at the end.
            RemoveHandler GetItemListBox().SelectedIndexChanged, AddressOf HandleSelectionChanged

            For Each str As String In fileNames
                FilePath = str
                fi = New System.IO.FileInfo(FilePath)

                lOriginalFileName = fi.Name
                lExtension = fi.Extension
                lnewfileName = Guid.NewGuid.ToString & lExtension
                ' Reset for each file, so a failed copy adds no row for that file while the loop
                ' carries on with the rest.
                recordAdded = False
                Try
                    fi.CopyTo(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & lnewfileName)
                    recordAdded = True
                    ' Here recordPosition counts successful copies, and after the loop it is
                    ' reused to hold the found row position. For example, dropping three files of
                    ' which one fails to copy leaves it at 2, which is enough to trigger the save
                    ' below.
                    recordPosition = recordPosition + 1    'count how many records were added
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
                    MsgBox(ex.Message.ToString)
                Finally
                    If recordAdded Then
                        Dim bindingSource1 As BindingSource = GetAttachmentBindingSource()

                        ' Moves to the last item in the DataSet. This may cause a 
                        ' server update, which causes a database correction if you
                        ' have autoincrement values.
                        bindingSource1.MoveLast()

                        ' Add a new row using the BindingSource. If you called this event 
                        ' from a button other than the DataGridView's navgator, be sure
                        ' to first call EndEdit on any control with a binding to this data.
                        bindingSource1.AddNew()

                        ' Set values for the added row. If you omit this step, all the
                        ' values will be null, and adding the row will fail against a
                        ' database that does not allow nulls.
                        '
                        bindingSource1.Current("Loco_Attachment_fkLoco_SyID") = RecordId
                        bindingSource1.Current("Attachment_Filename") = lOriginalFileName
                        bindingSource1.Current("Attachment_Original_Path") = lnewfileName

                        ' End the edit and write the row to the database.
                        bindingSource1.EndEdit()

                        ' Release the bindingsource reference
                        bindingSource1 = Nothing
                    End If
                End Try
            Next

            ' When no copy succeeded, the save and reselection are skipped entirely.
            If recordPosition > 0 Then
                GetDataManager().SaveData(GetDataSet())

                'Do the final tidyup on the dataset
                GetAttachmentBindingSource().CurrencyManager.Refresh()
                _itemProperties = GetAttachmentBindingSource().CurrencyManager.GetItemProperties

                ' lnewfileName holds the name generated in the loop's last iteration, so selection
                ' aims at the row for the last file dropped.
                recordPosition = GetAttachmentBindingSource().Find(_itemProperties("Attachment_Original_Path"), lnewfileName)

                GetAttachmentBindingSource().Position = recordPosition
                GetItemListBox().Refresh()
            End If

            AddHandler GetItemListBox().SelectedIndexChanged, AddressOf HandleSelectionChanged
            RefreshPreview()
        End If
    End Sub

    ''' <summary>
    ''' Accepts every drag as a copy without checking the data; the format check happens only on
    ''' drop.
    ''' </summary>
    Private Sub HandleDragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)

        e.Effect = DragDropEffects.Copy

    End Sub

    ''' <summary>
    ''' Hides the vector viewer, map browser and text preview, releases what they were showing, and
    ''' sets the attachment picture box background to the shell icon associated with the current
    ''' row's stored file. Returns True only when that icon was set. An empty or missing name, or
    ''' any exception such as a missing file, gives False. Errors while releasing the viewer or
    ''' blanking the browser are ignored so they cannot stop the icon step.
    ''' </summary>
    Private Function LoadAssociatedIcon() As Boolean
        Dim mFilename As String = String.Empty
        Dim ReturnValue As Boolean = False

        GetVectorViewer().Visible = False
        GetMapBrowser().Visible = False
        GetPreviewTextBox().Visible = False

        GetAttachmentPictureBox().BackgroundImageLayout = ImageLayout.Center

        'try and close any vector viewer
        Try
            GetVectorViewer().DisposeOfImage()
        Catch ex As Exception
        End Try
        Try
            GetMapBrowser().Navigate("about:blank")
        Catch ex As Exception
        End Try
        'Handle the next file selection
        Try
            mFilename = GetAttachmentBindingSource().Current("Attachment_Original_Path")

            'BitmapImages
            If Not IsNothing(mFilename) And mFilename <> String.Empty Then
                GetAttachmentPictureBox().BackgroundImage = Drawing.Icon.ExtractAssociatedIcon(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & mFilename).ToBitmap
                ReturnValue = True
            End If
        Catch ex As Exception
            ReturnValue = False
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' The icon is refreshed first, and its result is not used. The stored file path is then passed
    ''' to Process.Start, and any failure only shows a fixed message.
    ''' </summary>
    Private Sub OpenSelectedFile(ByVal sender As Object, ByVal e As EventArgs)
        LoadAssociatedIcon()

        Try
            Process.Start(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & GetAttachmentBindingSource().Current("Attachment_Original_Path"))
        Catch ex As Exception
            MsgBox("Error attempting to open attachment")
        End Try

    End Sub

    ''' <summary>
    ''' Both names are read before removal because Current refers to a different row afterwards. The
    ''' confirmation shows the user's original file name, while the stored GUID name is what gets
    ''' deleted from the store folder.
    ''' </summary>
    Private Sub DeleteSelectedRecord(ByVal sender As Object, ByVal e As EventArgs)

        Dim myAnswer As DialogResult
        Dim filenametext As String
        Dim myoriginalfilename As String

        With GetAttachmentBindingSource()
            myoriginalfilename = .Current("Attachment_Filename")
            filenametext = .Current("Attachment_Original_Path")

            myAnswer = KryptonMessageBox.Show("Confirm you wish to delete the attachment record for the file" + " - " + myoriginalfilename + " ?", _
                                             String.Empty, _
                                              MessageBoxButtons.YesNo, _
                                              MessageBoxIcon.Warning)


            If (myAnswer = DialogResult.Yes) Then
                ' Failures in removing the row and in deleting the file are each ignored, so a
                ' missing file does not stop the row removal or the save that follows.
                Try
                    .RemoveCurrent()
                    .EndEdit()
                Catch ex As Exception

                End Try

                Try
                    System.IO.File.Delete(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & filenametext)
                Catch ex As Exception

                End Try

                ''SAVE DATA
                GetDataManager().SaveData(GetDataSet())

                'Do any finishing work like refresh etc
                GetAttachmentBindingSource().CurrencyManager.Refresh()
                GetItemListBox().Refresh()
            End If
            ' Runs whether or not the user confirmed, so the preview always matches the current
            ' row.
            RefreshPreview()
        End With

    End Sub

    ''' <summary>
    ''' Keeps the preview in step with the list box selection. HandleFilesDropped detaches this
    ''' handler during bulk adds.
    ''' </summary>
    Private Sub HandleSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        RefreshPreview()
    End Sub


    ''' <summary>
    ''' Chooses how to preview the current attachment row. An empty or missing stored name clears
    ''' the icon and disables apply, edit-text, save-html and cancel. Otherwise the shell icon is
    ''' shown and the file extension decides any extra preview. Any exception resets every preview
    ''' control and button to that same cleared state.
    ''' </summary>
    Private Sub RefreshPreview()
        Dim e As String
        Dim CanAUtoView As Boolean = False

        GetVectorViewer().Visible = False
        GetMapBrowser().Visible = False
        GetPreviewTextBox().Visible = False

        Dim myFileInfor As FileInfo
        'Handle the next file selection
        Try
            If Not IsNothing(GetAttachmentBindingSource().Current("Attachment_Original_Path")) And GetAttachmentBindingSource().Current("Attachment_Original_Path") <> String.Empty Then
                ' e holds the full path of the stored file: the install path, then the looked-up
                ' store folder part, then the GUID name.
                e = Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & GetAttachmentBindingSource().Current("Attachment_Original_Path")

                'BitmapImages
                GetAttachmentPictureBox().BackgroundImageLayout = ImageLayout.Center
                GetAttachmentPictureBox().BackgroundImage = Drawing.Icon.ExtractAssociatedIcon(e).ToBitmap
                GetApplyButton().Enabled = True
                GetCancelButton().Enabled = True

                myFileInfor = New FileInfo(e)

                'text - html or xml
                If InStr(".HTML, .XML, .CSS, .JS, .ASP, .PHP, .HTM, .XHTML", UCase(myFileInfor.Extension)) > 0 Then
                    GetEditTextButton().Enabled = False
                    GetSaveHtmlButton().Enabled = False
                Else
                    GetEditTextButton().Enabled = True
                    GetSaveHtmlButton().Enabled = True
                End If
                'other text
                If InStr(".NFO,.CFG,.CSV,.JSON,.LOG", UCase(myFileInfor.Extension)) > 0 Then

                ElseIf InStr(".TXT", UCase(myFileInfor.Extension)) > 0 Then
                    ' The text is read with the system default encoding.
                    GetPreviewTextBox().Text = IO.File.ReadAllText(e, System.Text.Encoding.Default)
                    GetPreviewTextBox().Visible = True
                ElseIf InStr(".LAY", UCase(myFileInfor.Extension)) > 0 Then
                    GetAttachmentPictureBox().BackgroundImageLayout = ImageLayout.Zoom
                    ' The file image is copied into a new Bitmap so the file is released when the
                    ' Using block ends, and Zoom scales it to fit the box.
                    Using myLayout As Image = Image.FromFile(e)
                        GetAttachmentPictureBox().BackgroundImage = New Bitmap(myLayout)
                    End Using
                    'mapping
                ElseIf InStr(".MAP.KML", UCase(myFileInfor.Extension)) > 0 Then
                    GetMapBrowser().Navigate(e)
                    GetMapBrowser().Visible = True
                    'vector files 
                Else
                    ' Any remaining extension is offered to the vector viewer, which reports
                    ' whether it could display the file. An .html file also reaches this branch,
                    ' because the first extension check only sets buttons. If the viewer declines
                    ' it, it opens in the browser instead.
                    CanAUtoView = GetVectorViewer().DisplayVector(e)
                    'html
                    If CanAUtoView = False And UCase(myFileInfor.Extension) = ".HTML" Then
                        GetMapBrowser().Navigate(e)
                        GetMapBrowser().Visible = True
                    Else
                        GetVectorViewer().Visible = CanAUtoView
                    End If
                End If
            Else
                GetApplyButton().Enabled = False
                GetEditTextButton().Enabled = False
                GetSaveHtmlButton().Enabled = False
                GetCancelButton().Enabled = False
                GetAttachmentPictureBox().BackgroundImage = Nothing
            End If


        Catch ex As Exception
            GetVectorViewer().Visible = False
            GetMapBrowser().Visible = False
            GetPreviewTextBox().Visible = False
            GetApplyButton().Enabled = False
            GetEditTextButton().Enabled = False
            GetSaveHtmlButton().Enabled = False
            GetCancelButton().Enabled = False
            GetAttachmentPictureBox().BackgroundImage = Nothing
            GetAttachmentPictureBox().BackgroundImageLayout = ImageLayout.Center
        End Try
    End Sub

End Class
End Namespace
