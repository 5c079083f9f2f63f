' Handles the locomotive data form's events for attached files: printing the current picture row
' through the shell, adding a scanned picture as a new picture row, saving copies of the picture
' or inspection sheet, clearing the displayed picture, refreshing, and counting note characters.
' Stored picture files sit under the registry install path joined with a looked-up resource string
' and the row's picture_file_name, and several handlers rebuild that same path. ImageSource and
' SignatureSource act as shared state: sentinel strings mean there is no attachment, "Found" means
' the image exists only in a picture box, and any other value is treated as a file path.
Option Explicit On

Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Partial Public Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Prints the current picture row's file with the shell "print" verb after the user picks a
    ''' printer. The chosen printer is made the system default for the print, and the earlier
    ''' default is set back afterwards, so the job goes to the dialog's choice.
    ''' </summary>
    Private Sub OnPrintClick(ByVal e As System.Object, _
                             ByVal [as] As System.EventArgs)
        dim printStartInfo = New ProcessStartInfo
        dim sReceiptFilename$ = String.Empty
        Dim result As DialogResult
        dim receiptProcess As Process
        Dim defaultPrinter As PrinterSettings
        dim defaultP$ = String.Empty

        ' Finds the current default printer by testing each installed name. If no printer reports
        ' itself as default, defaultP stays empty, and that empty name is what gets restored at
        ' the end.
        For Each p$ In PrinterSettings.InstalledPrinters
            defaultPrinter = New PrinterSettings()
            defaultPrinter.PrinterName = p
            If (defaultPrinter.IsDefaultPrinter = True) Then
                defaultP = p
                Exit For
            End If
        Next

        result = GetPrintDialog().ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            ' Printing goes ahead only when LoadAssociatedIcon returns True; otherwise the user
            ' gets the failure message.
            If LoadAssociatedIcon() Then
                dim newD$ = GetPrintDialog().PrinterSettings.PrinterName
                ' The default is switched only when the selection differs, but the restore below
                ' runs either way.
                If (newD <> defaultP) Then
                    Me.SetDefaultPrinter(newD)
                End If

                With GetPictureBindingSource()
                    Try
                        ' Any exception while reading the column is swallowed and leaves
                        ' sReceiptFilename empty, so the print step is skipped.
                        If Not IsNothing(.Current("picture_file_name")) And
                                        .Current("picture_file_name") <> String.Empty Then
                            sReceiptFilename = Startup.RegistryInstallPath & StringResources.LookupString(1433211573) &
                            GetPictureBindingSource().Current("picture_file_name")
                        end if
                    Catch ex As Exception

                    End Try

                    If sReceiptFilename <> String.Empty And
                        File.Exists(sReceiptFilename) Then
                        Try
                            printStartInfo.Verb = "print"
                            printStartInfo.WindowStyle = ProcessWindowStyle.Normal
                            printStartInfo.FileName = sReceiptFilename
                            printStartInfo.UseShellExecute = True
                            ' With UseShellExecute the associated application does the printing.
                            ' Process.Start may return Nothing when no new process is started,
                            ' hence the check before waiting.
                            receiptProcess = Process.Start(printStartInfo)
                            Cursor = Cursors.WaitCursor
                            If receiptProcess IsNot Nothing Then
                                ' Waits at most 10000 ms (10 seconds) before the old default is
                                ' restored, so a longer print may still be running when the
                                ' default switches back.
                                receiptProcess.WaitForExit(10000)
                            End If
                        Catch ex As Exception
                            MsgBox("Unable to print the receipt.")
                        End Try
                    End If
                End With

                ' Reached whether or not a file was printed or the print failed.
                Cursor = Cursors.Default

                Me.SetDefaultPrinter(defaultP)
                RefreshPreview()
            Else
                MsgBox("Unable to print the receipt.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans a picture, moves the scanned file to the install-path location used for picture files
    ''' under a new GUID name, and adds a picture row for the current locomotive whose notes hold
    ''' the name the user typed.
    ''' </summary>
    Private Sub OnAddFileClick(ByVal e As System.Object, _
                              ByVal [as] As System.EventArgs)

        ' Requires an OS major version of 6 or later; older systems only get a message.
        If System.Environment.OSVersion.Version.Major >= 6 _
       Then
            'vista or windows 7
            Dim pictureFile As FileInfo
            Dim sDefExt, bStripedName As String
            Dim s As New ScanModule.ImageScanner
            Dim currentPicture As String
            ' AcquireScannedImage is expected to return a file path; if that file doesn't exist,
            ' nothing else happens.
            currentPicture = s.AcquireScannedImage()

            If File.Exists(currentPicture) Then
                pictureFile = New FileInfo(currentPicture)
                sDefExt = pictureFile.Extension
                Dim response As String
                ' The typed name plus the scan's extension becomes picture_notes, e.g. "brake
                ' test" and ".jpg" give "brake test.jpg". It is only a label, while the file on
                ' disk is named by GUID.
                response = KryptonInputBox.Show("Enter new name for picture.", "Cave Rewriter", "No name entered.") +
                    sDefExt
                Dim pictureGuid As Guid = Guid.NewGuid()
                ' A GUID name keeps stored files from colliding whatever the user typed, giving a
                ' name such as "<guid>.jpg".
                bStripedName = pictureGuid.ToString() & sDefExt

                Dim bResutl As Boolean = False
                Try
                    ' MoveTo throws if the destination exists or can't be reached. The catch logs
                    ' the error and shows it, and bResutl stays False so no row is added.
                    pictureFile.MoveTo(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & bStripedName)
                    bResutl = True
                Catch ex As Exception
                    LogCore.FileLogWriter.WriteEntry(ex.ToString)
                    LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
                    MsgBox(ex.Message.ToString)
                Finally
                    ' The Finally runs after success and failure alike, so this flag is what keeps
                    ' a row from being created for a file that was not moved.
                    If bResutl = True Then
                        With GetPictureBindingSource()
                            ' Adds the row with its keys filled in, then EndEdit commits it to the
                            ' bound table before the adapter writes the data set out.
                            .MoveLast()
                            .AddNew()

                            .Current("locomotive_id") = RecordId
                            .Current("picture_notes") = response

                            .Current("picture_file_name") = bStripedName
                            .EndEdit()
                        End With

                        ' Update writes the data set's pending changes through the pictures
                        ' adapter.
                        GetPicturesTableAdapter().Update(GetDataSet())
                        GetPictureBindingSource().CurrencyManager. _
                            Refresh()
                        ' Reloads _itemProperties from the currency manager, then looks up the new
                        ' row by its unique file name so the list selects the picture just added.
                        ' Find returns -1 when no row matches.
                        _itemProperties = _
                        GetPictureBindingSource(). _
                            CurrencyManager.GetItemProperties()
                        Dim newPos As Integer
                        newPos = GetPictureBindingSource(). _
                            Find(_itemProperties("picture_file_name"), bStripedName)
                        GetPictureBindingSource(). _
                            Position = newPos

                        GetItemListBox().Refresh()
                    End If
                End Try
            End If
        Else
            KryptonMessageBox.Show("Your operating system is an antique. " & _
                                       "No picture for you.", "Cave Writer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Copies the current picture's stored file to a place the user chooses, suggesting
    ''' picture_notes as the name. Because OnAddFileClick stores the typed name with the original
    ''' extension there, the suggestion already carries an extension.
    ''' </summary>
    Private Sub OnSaveCopyClick(ByVal e As System.Object, _
                      ByVal [as] As System.EventArgs)

        Dim result As DialogResult

        With GetPictureBindingSource()

            GetSaveCopyFileDialog().FileName = CType(.Current("picture_notes"), String)
            result = GetSaveCopyFileDialog().ShowDialog
            If result = Windows.Forms.DialogResult.OK Then
                ' LoadAssociatedIcon's result is not checked here, unlike in OnPrintClick.
                LoadAssociatedIcon()
                ' The final True lets File.Copy overwrite an existing file at the chosen place.
                File.Copy(Startup.RegistryInstallPath & StringResources.LookupString(1433211573) & .Current("picture_file_name"), _
                          GetSaveCopyFileDialog().FileName, True)
                RefreshPreview()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Keeps the two follow-on spinners one and two above the page size value, and enables the
    ''' header and grid options according to how near that value is to 103.
    ''' </summary>
    Private Sub OnCopiesChanged(ByVal e As System.Object, _
                     ByVal [as] As System.EventArgs)
        Dim currentOpValue = GetPageSizeUpDown().
            Value
        ' For values 0 through 101, e.g. 5, the next box becomes 6, the one after becomes 7, and
        ' both check boxes are enabled.
        If currentOpValue >= 0 AndAlso currentOpValue <= 101 Then
            GetNextUpDown().Value = GetPageSizeUpDown().
                Value + 1
            GetAfterNextUpDown().Value = GetPageSizeUpDown().
                Value + 2
            GetShowHeadersCheckBox().Enabled = True
            GetShowGridCheckBox().Enabled = True
        ElseIf currentOpValue = 102 Then
            ' At 102 only the next box is set, to 103, and the grid option is disabled and
            ' cleared.
            GetNextUpDown().Value = 103
            GetShowHeadersCheckBox().Enabled = True
            GetShowGridCheckBox().Enabled = False
            GetShowGridCheckBox().Checked = False
        ElseIf currentOpValue = 103 Then
            ' At 103 both options are disabled and cleared; values outside 0 to 103 change
            ' nothing.
            GetShowHeadersCheckBox().Enabled = False
            GetShowGridCheckBox().Enabled = False
            GetShowHeadersCheckBox().Checked = False
            GetShowGridCheckBox().Checked = False
        End If
    End Sub

    Private Sub OnSaveImageClick(ByVal e As System.Object, _
                                 ByVal [as] As System.EventArgs)

        ' Saves the inspection sheet. The listed messages and the empty string mean there is no
        ' sheet, and "Found" means the sheet is only an image in the second logo picture box,
        ' saved as PNG. Any other value is treated as a path, and that file is copied keeping its
        ' extension.
        Select Case SignatureSource

            Case "You don't appear to have a picture.", "No inspection sheet found.", "Inspection sheet deleted.", "Inspection sheet in unknown state.", StringResources.LookupString(1433200697), String.Empty
                MsgBox("There's no inspection sheet attached.", MsgBoxStyle.Information, "Cave Writer")

            Case "Found" 'We're dealing with a jpg or other type of attachment.
                Try
                    Dim png = GetLogoPictureBox2().Image
                    Dim result As DialogResult
                    ' The suggested name comes from the current locomotive's locomotive_id after a
                    ' regex replace, with ".png" appended.
                    GetSaveIconFileDialog().FileName = Regex.Replace(CStr(GetLocoBindingSource().Current("locomotive_id")), "[Cave_Picture_]", String.Empty) & ".png"
                    result = GetSaveIconFileDialog().ShowDialog
                    If result = Windows.Forms.DialogResult.OK Then
                        Dim strFileName As String = GetSaveIconFileDialog().FileName
                        ' Any existing target is deleted first; both branches follow this pattern
                        ' before writing.
                        If File.Exists(strFileName) Then
                            File.Delete(strFileName)
                        End If

                        png.Save(strFileName, System.Drawing.Imaging.ImageFormat.Png)
                    End If

                Catch ex As Exception
                    MsgBox("Problem saving file.", MsgBoxStyle.Exclamation, "Cave Writer")
                End Try

            Case Else ' We're dealing with a PDF or other material.

                Try
                    ' If the path no longer exists, nothing happens and no message is shown.
                    If File.Exists(SignatureSource) = True Then
                        Dim result As DialogResult

                        GetSaveIconFileDialog().FileName = Regex.Replace(CStr(GetLocoBindingSource().Current("locomotive_id")), "[Cave_Picture_]", String.Empty) & Path.GetExtension(SignatureSource)


                        result = GetSaveIconFileDialog().ShowDialog
                        If result = Windows.Forms.DialogResult.OK Then
                            Dim strFileName As String = GetSaveIconFileDialog().FileName
                            If File.Exists(strFileName) Then
                                File.Delete(strFileName)
                            End If

                            ' File.Copy without overwrite throws if the target exists, which is
                            ' why the target is deleted first.
                            File.Copy(SignatureSource, strFileName)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Problem saving file.", MsgBoxStyle.Exclamation, "Cave Writer")
                End Try

        End Select

    End Sub

    Private Sub OnSaveAsClick(ByVal e As System.Object, _
                   ByVal [as] As System.EventArgs)
        ' Saves the attached picture the same way: empty or "No picture found." means there is
        ' none, "Found" saves the drop picture box image as PNG, and anything else is copied as a
        ' file.
        Select Case ImageSource
            Case String.Empty, "No picture found."
                MsgBox("There's no picture attached.", MsgBoxStyle.Information, "Cave Writer")
            Case "Found" 'We're dealing with a jpg or other type of attachment.

                Try
                    Dim png = GetDropPictureBox().Image
                    Dim result As DialogResult
                    GetSavePictureFileDialog().FileName = Regex.Replace(CStr(GetLocoBindingSource().Current("locomotive_id")), "[Cave_Picture_]", String.Empty) & ".png"
                    ' DefaultExt and Filter are set on each call because the file-copy branch
                    ' below configures the same dialog differently.
                    GetSavePictureFileDialog().DefaultExt = "png"
                    GetSavePictureFileDialog().Filter = "Picture files|*.png"
                    result = GetSavePictureFileDialog().ShowDialog
                    If result = Windows.Forms.DialogResult.OK Then
                        Dim strFileName As String = GetSavePictureFileDialog().FileName
                        If File.Exists(strFileName) Then
                            File.Delete(strFileName)
                        End If

                        png.Save(strFileName, System.Drawing.Imaging.ImageFormat.Png)
                    End If

                Catch ex As Exception
                    MsgBox("Problem saving file.", MsgBoxStyle.Exclamation, "Cave Writer")
                End Try

            Case Else

                Try
                    If File.Exists(ImageSource) = True Then
                        ' FileInfo.Extension includes the leading dot, e.g. ".jpg", and is
                        ' appended to the suggested name as is.
                        Dim sourceInfo As New System.IO.FileInfo(ImageSource)
                        Dim result As DialogResult
                        GetSavePictureFileDialog().FileName = Regex.Replace(CStr(GetLocoBindingSource().Current("locomotive_id")), "[Cave_Picture_]", String.Empty) & sourceInfo.Extension

                        GetSavePictureFileDialog().DefaultExt = sourceInfo.Extension
                        GetSavePictureFileDialog().Filter = "Picture files|*."


                        result = GetSavePictureFileDialog().ShowDialog
                        If result = Windows.Forms.DialogResult.OK Then
                            Dim strFileName As String = GetSavePictureFileDialog().FileName
                            If File.Exists(strFileName) Then
                                File.Delete(strFileName)
                            End If

                            File.Copy(ImageSource, strFileName)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Problem saving file.", MsgBoxStyle.Exclamation, "Cave Writer")
                End Try
        End Select
    End Sub

    Private Sub OnClearFileClick(ByVal e As System.Object, _
                       ByVal [as] As System.EventArgs)


        ' Clears the displayed picture and disables the save, delete and active controls. Only
        ' ImageSource changes; no file or data row is touched here.
        Select Case ImageSource
            Case String.Empty, "No picture found."

            Case "Found"
                GetLogoPictureBox().Image = Nothing
                GetDropPictureBox().Image = Nothing
                ' "Found" is reset to an empty string, while a path is reset to "No picture
                ' found." Both values land in the no-picture case of OnSaveAsClick and of this
                ' method.
                ImageSource = String.Empty
                GetSavePictureButton().Enabled = False
                GetDeletePictureButton().Enabled = False
                GetActiveCheckBox().Enabled = False
            Case Else

                ' A path whose file no longer exists leaves the form unchanged.
                If File.Exists(ImageSource) Then
                    GetLogoPictureBox().Image = Nothing
                    GetDropPictureBox().Image = Nothing
                    ImageSource = "No picture found."
                    GetSavePictureButton().Enabled = False
                    GetDeletePictureButton().Enabled = False
                    GetActiveCheckBox().Enabled = False
                End If
        End Select
    End Sub

    Private Sub OnRefreshClick(ByVal e As System.Object, _
                   ByVal [as] As System.EventArgs)

        ' Saves the record first, so current edits are written before the data source refresh
        ' runs.
        Call Me.SaveRecord()
        Me._dataSource.PostRefresh()


    End Sub

    Private Sub OnNoteTextChanged(ByVal e As System.Object, _
                       ByVal [as] As System.EventArgs)
        ' Counts down from a 4000-character limit using the search text box's length. For example,
        ' 150 characters give "You have 3850 characters left."; past 4000 the number goes
        ' negative.
        GetKryptonRemainCharLabel().Text = String.Format("You have {0} characters left.", 4000 - GetSearchTextBox().TextLength)
    End Sub


End Class
End Namespace
