' The decoder database editor (DecoderEditor), made as the main window's menu makes it, on a decoder database
' that the program makes from its shipped script. Column and table names of the decoder data set are hidden strings:
' the tests name them by their ids as the program does. The editor's Load (ReloadData) stops at hidden SQL (the
' parameter-name and decoder adapters) and hidden sort/filter expressions, and Mono then disposes the form; so the
' editor is not shown: the manufacturers are read through its own adapter as ReloadData reads them, the decoder and
' parameter rows that the hidden SQL would read are put into its data set, and its buttons are clicked as on the
' shown form.
Public Class DecoderEditorTests
    Implements IDisposable

    Private Const Maker As Integer = 97
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
    Private ReadOnly oldRootPath As String = Startup.QuotedRootPath
    Private ReadOnly oldDataRoot As String = Startup.AppDataRoot
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ded" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        Dim script As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DecoderEditorTests).Assembly.Location), "Database", DatabaseFiles.DecoderDataScript)
        DatabaseFiles.EnsureDatabase(Global.My.MySettings.Default.DecoderDataConnectionString, script)
        Startup.QuotedRootPath = Global.My.MySettings.Default.DecoderDataConnectionString
        Startup.AppDataRoot = folder & IO.Path.DirectorySeparatorChar
        ' The manufacturer is written through the program's adapter; the editor reads it back (MakeEditor).
        Dim data As New SYNOLIA.DecoderDataSet()
        Dim makers As DataTable = data.Tables(L(1433156602))
        Dim row As DataRow = Blank(makers)
        row(L(1433156550)) = Maker
        row(L(1433155292)) = "Hersteller"
        makers.Rows.Add(row)
        Call New ManufacturersTableAdapter().Update(makers)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Startup.QuotedRootPath = oldRootPath
        Startup.AppDataRoot = oldDataRoot
        AppDomain.CurrentDomain.SetData("DataDirectory", oldDataDirectory)
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
    End Sub

    Private Shared Function L(ByVal id As Integer) As String
        Return StringResources.LookupString(id)
    End Function

    Private Shared Function Blank(ByVal table As DataTable) As DataRow
        Dim row As DataRow = table.NewRow()
        For Each column As DataColumn In table.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = False
            If column.DataType Is GetType(Integer) Then row(column) = 0
            If column.DataType Is GetType(String) Then row(column) = String.Empty
        Next
        Return row
    End Function

    Private Shared Function MakeEditor() As SYNOLIA.DecoderEditor
        Dim editor As New SYNOLIA.DecoderEditor()
        editor.GetEntryStoreSource().Connection.ConnectionString = Startup.QuotedRootPath
        editor.GetEntryStoreSource().Fill(editor.GetDecoderData().Tables(L(1433156602)))
        Return editor
    End Function

    Private Shared Function AddDecoder(ByVal editor As SYNOLIA.DecoderEditor, ByVal name As String, ByVal file As String) As Guid
        Dim decoders As DataTable = editor.GetDecoderData().Tables(L(1433147087))
        Dim row As DataRow = Blank(decoders)
        Dim id As Guid = Guid.NewGuid()
        row(L(1433147032)) = id
        row(L(1433155292)) = name
        row(L(1433143339)) = Maker
        row(L(1433147186)) = file
        decoders.Rows.Add(row)
        Return id
    End Function

    Private Shared Function AddParam(ByVal editor As SYNOLIA.DecoderEditor, ByVal decoder As Guid, ByVal cv As Integer) As DataRow
        Dim params As DataTable = editor.GetDecoderData().Tables(L(1433157002))
        Dim row As DataRow = Blank(params)
        ' The name, display-type and group columns point into other tables: one row of each, made once.
        For Each key As ForeignKeyConstraint In params.Constraints.OfType(Of ForeignKeyConstraint)()
            If key.RelatedTable.TableName = L(1433147087) Then Continue For
            If key.RelatedTable.Rows.Count = 0 Then key.RelatedTable.Rows.Add(Blank(key.RelatedTable))
            For i As Integer = 0 To key.Columns.Length - 1
                row(key.Columns(i)) = key.RelatedTable.Rows(0)(key.RelatedColumns(i))
            Next
        Next
        row(L(1433147245)) = decoder
        row(L(1433156492)) = cv
        row(L(1433157017)) = "CV" & cv
        row(L(1433147208)) = 255
        row(L(1433157175)) = "Beschreibung " & cv
        params.Rows.Add(row)
        Return row
    End Function

    ' A button of the editor clicked as on the shown form (Button.PerformClick needs a shown form).
    Private Shared Sub Click(ByVal button As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CopyRefusesAProductIdAboveByteRangeAndCancelEndsTheCopy()
        ' The copy with a valid id goes on through the lookups that ReloadData prepares after its hidden sort: not run.
        Using answers As New DialogAnswerer(), editor As SYNOLIA.DecoderEditor = MakeEditor()
            AddDecoder(editor, "Typ A", "a.xml")
            Click(editor.CopyButton1)
            Assert.True(editor.CopyButton2.Enabled AndAlso editor.CopyCancelButton.Enabled)
            Assert.False(editor.CopyButton1.Enabled OrElse editor.ExportToolStripButton.Enabled)

            answers.Handler = Sub(box As Form)
                                  box.Controls.OfType(Of TextBox)().Single().Text = "256"
                                  box.DialogResult = DialogResult.OK
                              End Sub
            Click(editor.CopyButton2)
            Assert.Equal(1, editor.GetDecoderData().Tables(L(1433147087)).Rows.Count)
            Assert.True(editor.CopyButton2.Enabled)

            Click(editor.CopyCancelButton)
            Assert.True(editor.CopyButton1.Enabled AndAlso editor.ExportToolStripButton.Enabled)
            Assert.False(editor.CopyButton2.Enabled OrElse editor.CopyCancelButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExportParametersWritesTheSelectedDecodersParametersToCsv()
        ' Export bits sets a hidden filter expression, save as XML needs the lookups of ReloadData: not run.
        Dim target As String = IO.Path.Combine(folder, "params.csv")
        Dim rows As DataRow()
        Using answers As New DialogAnswerer(), editor As SYNOLIA.DecoderEditor = MakeEditor()
            Dim first As Guid = AddDecoder(editor, "Typ A", "a.xml")
            rows = {AddParam(editor, first, 1), AddParam(editor, first, 29)}
            AddParam(editor, AddDecoder(editor, "Typ B", "b.xml"), 3)
            answers.Handler = Sub(dialog As Form)
                                  Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(editor.SaveFileDialog1)
                                  DirectCast(field("fileNameComboBox"), ComboBox).Text = target
                                  DirectCast(field("openSaveButton"), Button).PerformClick()
                              End Sub
            Click(editor.ExportParamButton)
        End Using
        Dim columns As Integer() = {1433156492, 1433156510, 1433157017, 1433147260, 1433147208, 1433147220, 1433157225, 1433157240, 1433157188, 1433157166, 1433157175}
        Dim expected As New List(Of String) From {L(1433160994)}
        For Each row As DataRow In rows
            expected.Add(String.Join(L(1433153540), columns.Select(Function(c) Convert.ToString(row(L(c))))))
        Next
        Assert.Equal(expected, IO.File.ReadAllLines(target))
    End Sub

    <Fact>
    Public Sub ClearRemovesTheDecodersParametersAndItsXmlFile()
        Using editor As SYNOLIA.DecoderEditor = MakeEditor()
            Dim first As Guid = AddDecoder(editor, "Typ A", "a.xml")
            AddParam(editor, first, 1)
            AddParam(editor, first, 2)
            AddParam(editor, AddDecoder(editor, "Typ B", "b.xml"), 3)
            Dim file As String = Startup.AppDataRoot & L(1433161420) & "a.xml"
            IO.File.WriteAllText(file, "<x/>")
            editor.BindingNavigatorDeleteItem.PerformClick()
            Assert.False(IO.File.Exists(file))
            Dim left As DataRow = editor.GetDecoderData().Tables(L(1433157002)).Rows.Cast(Of DataRow)().Single()
            Assert.Equal(3, CInt(left(L(1433156492))))
        End Using
    End Sub
End Class
