Imports System.Reflection
Imports System.Drawing

' The loco record window (SYNOLIA.LocoDataForm) on a profile database made from the shipped scripts. The
' record's load stops at the picture dialog's filter, a hidden string (LocoDataForm.3.vb:249), so its panel stays
' hidden; the tests reach the buttons, boxes and lists through the handlers the screen wires to them (Click).
Public Class LocoRecordTests
    Implements IClassFixture(Of CommandStationFixture), IDisposable

    Private ReadOnly cs As CommandStationFixture
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "record" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldInstallPath As String = Startup.QuotedInstallPath
    Private ReadOnly oldBackupPath As String = Startup.QuotedBackupPath
    Private ReadOnly oldRegistryPath As String = Startup.RegistryInstallPath
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
    Private record As SYNOLIA.LocoDataForm

    Private Shared Function L(ByVal id As Integer) As String
        Return StringResources.LookupString(id)
    End Function

    ' A new profile (its database files from the shipped scripts) in its own folder, and the record of loco 7 opened
    ' as the cab opens it (here without blocking). ProgSettings is read over a path built from hidden strings: the
    ' profile database here. The attachment store's folder is a hidden path segment (L(1433211573)) after the profile
    ' folder, which here ends in a separator so that the stored files stay in it.
    Public Sub New(ByVal fixture As CommandStationFixture)
        cs = fixture
        Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        DatabaseFiles.EnsureDatabaseFiles(Global.My.MySettings.Default)
        Startup.RegistryInstallPath = folder & Path.DirectorySeparatorChar
        Startup.QuotedInstallPath = "Data Source=" & Path.Combine(folder, "BELREBEXData.sdf")
        Startup.QuotedBackupPath = Startup.QuotedInstallPath
        Open()
    End Sub

    Private Sub Open()
        If record IsNot Nothing Then record.Dispose()
        record = New SYNOLIA.LocoDataForm(7)
        Try
            record.Show()
        Catch ex As ArgumentException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        record.Dispose()
        Startup.QuotedInstallPath = oldInstallPath
        Startup.QuotedBackupPath = oldBackupPath
        Startup.RegistryInstallPath = oldRegistryPath
        AppDomain.CurrentDomain.SetData("DataDirectory", oldDataDirectory)
        Directory.Delete(folder, True)
    End Sub

    ' Raises a control's event as the user would (OnClick, OnDragDrop, ...), so the handler the screen wires runs.
    Private Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Private Function StatusRows() As Dictionary(Of String, String)
        Dim rows As New Dictionary(Of String, String)
        Dim adapter As New LocoUserDataTableAdapter()
        adapter.Connection.ConnectionString = Startup.QuotedInstallPath
        For Each row As DataRow In adapter.GetLocoUserDataRowList()
            If CInt(row(0)) = 7 Then rows(CStr(row(1))) = CStr(row(2))
        Next
        Return rows
    End Function

    ' Fills in a file dialog (Mono's own dialog window) with a path and confirms it.
    Private Shared Sub Choose(ByVal dialog As Form, ByVal file As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    ' Save and close: every tagged field of the data page becomes a status row keyed by its Tag (a function name
    ' by its Tag and "_text"), with the picture flag; a text that is no date in a date field is not stored.
    <Fact>
    Public Sub SaveAndCloseStoresTheFieldsByTag()
        record.kryptonTextBox2.Text = "Baureihe 50"
        record.kryptonComboBox6.Text = "Epoche III"
        record.kryptonTextBox7.Text = "kein Datum"
        record.KryptonComboBox3.Text = "Pfeife"
        Raise(record.locoDataSaveButton, "OnClick", EventArgs.Empty)
        Dim rows = StatusRows()
        Assert.Equal("Baureihe 50", rows("kryptonTextBox2"))
        Assert.Equal("Epoche III", rows("kryptonComboBox6"))
        Assert.Equal("Pfeife", rows(record.KryptonComboBox3.Tag & "_text"))
        Assert.Equal("False", rows("PICTURE"))
        Assert.False(rows.ContainsKey("kryptonTextBox7"))
        Assert.False(record.Visible)
    End Sub

    ' Save without closing, twice: a changed field updates its row, a field made blank removes its row, the other
    ' rows of the loco stay; the record stays open.
    <Fact>
    Public Sub SaveUpdatesChangedFieldsAndRemovesBlankOnes()
        record.kryptonTextBox2.Text = "Baureihe 50"
        record.kryptonTextBox3.Text = "Tender"
        record.kryptonTextBox9.Text = "120"
        Raise(record.SaveButton, "OnClick", EventArgs.Empty)
        record.kryptonTextBox2.Text = "Baureihe 52"
        record.kryptonTextBox3.Text = String.Empty
        Raise(record.SaveButton, "OnClick", EventArgs.Empty)
        Dim rows = StatusRows()
        Assert.Equal("Baureihe 52", rows("kryptonTextBox2"))
        Assert.False(rows.ContainsKey("kryptonTextBox3"))
        Assert.Equal("120", rows("kryptonTextBox9"))
        Assert.True(record.Visible)
    End Sub

    ' Cancel drops the edits and closes the record: nothing is written.
    <Fact>
    Public Sub CancelClosesWithoutSaving()
        record.kryptonTextBox2.Text = "Baureihe 50"
        Raise(record.locoDataCancelButton, "OnClick", EventArgs.Empty)
        Assert.Empty(StatusRows())
        Assert.False(record.Visible)
    End Sub

    ' The record refuses to close while its SX1 settings panel is busy with the decoder (a read from the station),
    ' and closes once it is done. A changed CV of the CV programmer blocks the close too, but the programmer lists no
    ' CVs: the loco's decoder table is not in the profile database.
    <Fact>
    Public Sub CloseIsRefusedWhileTheDecoderIsBeingRead()
        cs.Connect()
        Dim panel As ChannelConfigPanel = record.ksX1ProgramControlEmbedded1
        Raise(panel._readAllButton, "OnClick", EventArgs.Empty)
        record.Close()
        Assert.True(record.Visible)
        Dim until As Date = Date.Now.AddSeconds(20)
        While panel.IsEditing() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        record.Close()
        Assert.False(record.Visible)
    End Sub

    ' Dates: a day picked on either calendar goes into its field as a short date, and is stored as such.
    <Fact>
    Public Sub CalendarsFillTheDateFields()
        Dim day As New Date(2024, 5, 17)
        record.kryptonMonthCalendar1.SelectionStart = day
        Raise(record.kryptonMonthCalendar1, "OnDateSelected", New DateRangeEventArgs(day, day))
        record.kryptonMonthCalendar2.SelectionStart = day.AddDays(1)
        Raise(record.kryptonMonthCalendar2, "OnDateSelected", New DateRangeEventArgs(day.AddDays(1), day.AddDays(1)))
        Assert.Equal(day.ToShortDateString(), record.kryptonTextBox7.Text)
        Raise(record.SaveButton, "OnClick", EventArgs.Empty)
        Dim rows = StatusRows()
        Assert.Equal(day.ToShortDateString(), rows("kryptonTextBox7"))
        Assert.Equal(day.AddDays(1).ToShortDateString(), rows("kryptonTextBox8"))
    End Sub

    Private Function NewPicture(ByVal name As String) As String
        Dim file As String = Path.Combine(folder, name)
        Using picture As New Bitmap(8, 6)
            picture.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ' The loco photo: a picture loaded from a file is shown and, on save, copied into the profile's folder under a new
    ' name that the PHOTO_FILE row holds; cleared and saved again, the row goes. (Its export names the file after the
    ' loco table's "locomotive_id", a column that table lacks: LocoDataForm.6.vb:283 shows its "Problem saving file.")
    <Fact>
    Public Sub PhotoIsLoadedStoredAndCleared()
        Dim photo As String = NewPicture("lok.png")
        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(dialog As Form) Choose(dialog, photo)
            Raise(record.loadPictureButton, "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal(New Size(8, 6), record.locoPictureBox.Image.Size)
        Assert.True(record.DeletePictureButton.Enabled AndAlso record.SavePictureButton.Enabled)
        Raise(record.SaveButton, "OnClick", EventArgs.Empty)
        Dim stored As String = StatusRows()("PHOTO_FILE")
        Assert.EndsWith(".png", stored)
        Assert.True(File.Exists(Path.Combine(folder, stored)))

        Raise(record.DeletePictureButton, "OnClick", EventArgs.Empty)
        Assert.Null(record.locoPictureBox.Image)
        Assert.False(record.DeletePictureButton.Enabled)
        Raise(record.SaveButton, "OnClick", EventArgs.Empty)
        Assert.False(StatusRows().ContainsKey("PHOTO_FILE"))
    End Sub

    ' A file dropped on the photo has its formats and names listed in message boxes (the drop handler does no more).
    ' (Paste reads the clipboard through GetDataObject, which under Mono's X11 clipboard lists no image formats, so it
    ' leaves the photo as it is.)
    <Fact>
    Public Sub DropOnThePhotoListsWhatWasDropped()
        Dim photo As String = NewPicture("drop.png")
        Using answers As New DialogAnswerer(record)
            Dim drop As New DataObject(DataFormats.FileDrop, New String() {photo})
            Raise(record.locoPictureBox, "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Assert.Contains(photo, answers.Messages)
        End Using
    End Sub

    ' The symbol from a file of the user's: the own-file choice enables browsing; the picture browsed to is shown and,
    ' on save, copied into the profile's folder ("st" and a new name) that the STATE_PICT row holds. (The linked file
    ' of that choice is found under a hidden key, LocoDataForm.5.vb:107, so the default icon stands first; the export
    ' names its file after the loco table's "locomotive_id", which that table lacks, LocoDataForm.6.vb:226.)
    <Fact>
    Public Sub SymbolFromAFileIsShownAndStored()
        record.customIconRadioButton.Checked = True
        Assert.True(record.loadIconButton.Enabled AndAlso record.SaveIconButton.Enabled)
        Assert.False(record.DBIconButton.Enabled)
        Dim symbol As String = NewPicture("symbol.png")
        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(dialog As Form) Choose(dialog, symbol)
            Raise(record.loadIconButton, "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal(New Size(8, 6), record.locoIconPictureBox.Image.Size)
        Raise(record.SaveButton, "OnClick", EventArgs.Empty)
        Dim stored As String = StatusRows()("STATE_PICT")
        Assert.StartsWith("st", stored)
        Assert.True(File.Exists(Path.Combine(folder, stored)))
    End Sub

    ' The built-in symbols: a type's icon is shown and the file buttons are off; the symbol choice opens the chooser,
    ' which lists the images of the symbol resources (none here: their resource name is hidden,
    ' ImageResources3.Designer.vb:20) and shows what it returns. Neither is stored as a file: STATE_PICT stays away.
    <Fact>
    Public Sub BuiltInSymbolsAndTheChooser()
        Dim before As Image = record.locoIconPictureBox.Image
        record.electricRadioButton.Checked = True
        Assert.NotSame(before, record.locoIconPictureBox.Image)
        Assert.False(record.loadIconButton.Enabled OrElse record.pasteIconButton.Enabled OrElse record.SaveIconButton.Enabled OrElse record.DBIconButton.Enabled)

        record.DBIconRadioButton.Checked = True
        Assert.True(record.DBIconButton.Enabled)
        Dim listed As Integer = -1
        before = record.locoIconPictureBox.Image
        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(dialog As Form)
                                  Dim chooser As SYNOLIA.LSymbolChooser = DirectCast(dialog, SYNOLIA.LSymbolChooser)
                                  listed = chooser.SymbolListView.Items.Count
                                  chooser.OkButton.PerformClick()
                              End Sub
            Raise(record.DBIconButton, "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal(0, listed)
        Assert.NotSame(before, record.locoIconPictureBox.Image)
    End Sub

    Private Function Attachments() As String()
        Dim files As New LocoUserFilesTableAdapter()
        files.Connection.ConnectionString = Startup.QuotedInstallPath
        Return files.GetData().Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) Convert.ToString(v)))).ToArray()
    End Function

    ' Clicks the button of a message box that has this text.
    Private Shared Sub Answer(ByVal box As Form, ByVal button As String)
        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
    End Sub

    ' Attachments: a file added is copied into the profile's store under a new name and listed in the LocoUserFiles
    ' row of the loco; the preview shows a text file's text. Delete asks first: No keeps the row, Yes removes the row
    ' and the stored copy. (Selecting another attachment previews it only once the load has wired the list,
    ' LocoDataForm.3.vb:530, after the stop; a drop on the list looks for a hidden data format, .5.vb:280.)
    <Fact>
    Public Sub AttachmentIsAddedPreviewedAndDeleted()
        Dim plan As String = Path.Combine(folder, "plan.txt")
        File.WriteAllText(plan, "Gleisplan")
        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(dialog As Form) Choose(dialog, plan)
            Raise(record.loadFileButton, "OnClick", EventArgs.Empty)
        End Using
        Dim row As String = Attachments().Single()
        Assert.StartsWith("7 plan.txt ", row)
        Dim stored As String = Startup.RegistryInstallPath & L(1433211573) & row.Split(" "c)(2)
        Assert.Equal("Gleisplan", File.ReadAllText(stored))

        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(box As Form) Answer(box, "No")
            Raise(record.deleteFileButton, "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal({row}, Attachments())
        Assert.Equal("Gleisplan", record.PreviewTextBox.Text)

        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(box As Form) Answer(box, "Yes")
            Raise(record.deleteFileButton, "OnClick", EventArgs.Empty)
        End Using
        Assert.Empty(Attachments())
        Assert.False(File.Exists(stored))
    End Sub

    ' Save a copy: the current scanned picture of the loco (a LocoPictures row, its file in the profile's store) is
    ' copied to the file chosen in the save dialog, which suggests the picture's note as the name. (Scanning itself
    ' stops at the scanner dialog's id, a hidden string made into a Guid: ScanModule.vb:10.)
    <Fact>
    Public Sub SaveACopyWritesTheScannedPictureToTheChosenFile()
        Dim pictures As New BelrebexNamedTableAdapter("LocoPictures")
        pictures.Connection.ConnectionString = Startup.QuotedInstallPath
        Dim data As New SYNOLIA.BELREBEXDataDataSet()
        data.LocoPictures.Rows.Add(7, "Drehgestell.png", "scan1.png")
        pictures.Update(data.LocoPictures)
        File.Move(NewPicture("scan.png"), Startup.RegistryInstallPath & L(1433211573) & "scan1.png")
        Open()
        Dim suggested As String = Nothing
        Dim copy As String = Path.Combine(folder, "kopie.png")
        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(dialog As Form)
                                  suggested = dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text
                                  Choose(dialog, copy)
                              End Sub
            Raise(record.saveFileButton, "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal("Drehgestell.png", suggested)
        Using stored As Image = Image.FromFile(copy)
            Assert.Equal(New Size(8, 6), stored.Size)
        End Using
    End Sub

    ' Print asks for the printer first (answered OK); with no attachment to print, it says it cannot print. (With one,
    ' it hands the file to the shell's print verb, which this machine lacks.)
    <Fact>
    Public Sub PrintWithoutAnAttachmentIsRefused()
        Using answers As New DialogAnswerer(record)
            answers.Handler = Sub(dialog As Form)
                                  answers.Handler = Nothing
                                  Answer(dialog, "OK")
                              End Sub
            Raise(record.PrintButton, "OnClick", EventArgs.Empty)
            Assert.Equal({"Unable to print the receipt."}, answers.Messages)
        End Using
    End Sub

End Class
