' Holds the decoder editor's export, save and clear actions. The export handler writes a header
' line and then one delimited line for each row of ResultSource, filtered to the current page's
' pack, into a UTF-8 text file chosen in ExportDialog. Saving commits pending grid and
' binding-source edits before ExportTable runs. ExportTable copies that pack's rows from three
' binding sources into a fresh DecoderDataSet, serializes it to XML through a memory stream,
' strips every element named in Startup.ProfileKeyNames, adds an XML declaration and saves the
' result under Startup.AppDataRoot. Clearing may delete the current page's file and then empties
' three binding sources.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Partial Public Class DecoderEditor : Inherits KryptonForm
    Private Sub ExportToFile(ByVal sender As Object, ByVal e As EventArgs)
        Dim DecoderDatabaseInfoFirstLine As String = StringResources.LookupString(1433161291)
        Dim DecoderDatabaseFileName As String
        Dim DecoderDatabasePreviewSaveFileDialog As SaveFileDialog = ExportDialog
        ' The suggested name is built from a field of the current entry and of the current page,
        ' and every occurrence of one lookup string in it is replaced by another.
        DecoderDatabasePreviewSaveFileDialog.FileName = Replace(String.Format(StringResources.LookupString(1433161223), GetEntriesBindingSource.Current(StringResources.LookupString(1433155292)), GetPagesBindingSource.Current(StringResources.LookupString(1433155292))), StringResources.LookupString(1433161323), StringResources.LookupString(1433161315))
        Dim DecoderDatabaseResult As DialogResult = ExportDialog.ShowDialog
        If DecoderDatabaseResult = Windows.Forms.DialogResult.OK Then
            DecoderDatabaseFileName = ExportDialog.FileName
            ' Deleting any existing file and then opening it with FileMode.Create together ensure
            ' the export starts from an empty file.
            If File.Exists(DecoderDatabaseFileName) Then File.Delete(DecoderDatabaseFileName)
            Using DecoderDatabasePreviewWriter As IO.TextWriter = New IO.StreamWriter(File.Open(DecoderDatabaseFileName, FileMode.Create), System.Text.Encoding.UTF8)
            DecoderDatabasePreviewWriter.WriteLine(DecoderDatabaseInfoFirstLine)
            With ResultSource
                ' The filter replaces any earlier one and stays on ResultSource after this method
                ' returns, so later enumerations of ResultSource, such as the one in ExportTable,
                ' see only these rows.
                .Filter = String.Format(StringResources.LookupString(1433160751), GetPagesBindingSource.Current(StringResources.LookupString(1433147032)).ToString)
                .MoveFirst()
                ' MoveFirst followed by one MoveNext per pass visits each filtered row once, in
                ' view order; when the filter matches nothing, Count is 0 and only the header line
                ' is written.
                For i = 1 To .Count
                    ' Four fields are each followed by the same separator, and then the cleaned
                    ' fifth field closes the line; for example, values a, b, c, d and e give a,
                    ' sep, b, sep, c, sep, d, sep, e.
                    Dim SupportAddress As String = .Current(StringResources.LookupString(1433156492)) & StringResources.LookupString(1433153540)
                    SupportAddress &= .Current(StringResources.LookupString(1433156510)) & StringResources.LookupString(1433153540)
                    SupportAddress &= .Current(StringResources.LookupString(1433156718)) & StringResources.LookupString(1433153540)
                    SupportAddress &= .Current(StringResources.LookupString(1433156733)) & StringResources.LookupString(1433153540)
                    ' This and the next two calls replace every occurrence (start 1, count -1) of
                    ' three different strings with the same replacement. The comparison is binary,
                    ' so it is case-sensitive.
                    Dim NMRASupport As String = Replace(.Current(StringResources.LookupString(1433156682)), StringResources.LookupString(1433153564), StringResources.LookupString(1433160727), 1, -1, CompareMethod.Binary)
                    NMRASupport = Replace(NMRASupport, StringResources.LookupString(1433161339), StringResources.LookupString(1433160727), 1, -1, CompareMethod.Binary)
                    NMRASupport = Replace(NMRASupport, StringResources.LookupString(1433161331), StringResources.LookupString(1433160727), 1, -1, CompareMethod.Binary)
                    SupportAddress &= NMRASupport
                    DecoderDatabasePreviewWriter.WriteLine(SupportAddress)
                    .MoveNext()
                Next i
            End With
            DecoderDatabasePreviewWriter.Flush()
            DecoderDatabasePreviewWriter.Close()
            End Using
        End If
    End Sub

    Private Sub SaveEdits(ByVal sender As Object, ByVal e As EventArgs)
        Dim CurrentPackName As String = GetPagesBindingSource.Current(StringResources.LookupString(1433147032)).ToString
        ' Each pending cell edit and binding-source edit is committed first, so the rows that
        ' ExportTable copies already hold the user's latest changes.
        GetEntriesGrid.EndEdit()
        GetPagesBindingSource.EndEdit()
        GetCategoriesGrid.EndEdit()
        GetCategoryBindingSource.EndEdit()
        GetChaptersGrid.EndEdit()
        DecoderCVsTableBindingSource.EndEdit()
        Dim CurretnCVsPackName As String = GetEntriesBindingSource.Current(StringResources.LookupString(1433155292)).ToString
        Dim CurrentDecoderType As String = GetPagesBindingSource.Current(StringResources.LookupString(1433155292)).ToString
        ExportTable(CurrentPackName)


    End Sub

    ''' <summary>
    ''' PackName must match a row in GetDecoderBindingSource. If it does not, Find returns -1 and
    ''' the indexer on the next line throws.
    ''' </summary>
    Private Sub ExportTable(ByVal PackName As String)
        Dim CurrentPackName As String
        Dim CurrentRowIndex As Integer
        Dim CurrentFile As XmlDocument
        Dim CurrentDecoderDataSet As New DecoderDataSet
        Dim DecoderAdapter3 As New DecoderTableAdapter3
        Dim DecoderAdapter As New Global.DecoderTableAdapter
        Dim ParamBitAdapter As New ParamBitTableAdapter
        Dim fileUser As IO.MemoryStream
        Dim CurrentDecoderTypeID As Integer
        Dim CurrentEntryPackName As String
        Dim CurrentDecoderTypeID_CVs As Integer
        Dim ParamGroupsAdapter As New ParamGroupsTableAdapter
        Dim ParamDisplayTypesAdapter As New ParamDisplayTypesTableAdapter
        Dim DecoderValuesAdapter As New DecoderTableAdapter2
        Dim NodesToEnumerate As XmlNodeList
        Dim NodeName As String

        fileUser = New IO.MemoryStream
        CurrentFile = New XmlDocument

        ' The pack's decoder row supplies a type ID, and that ID locates the matching row in
        ' GetEntriesBindingSource.
        CurrentRowIndex = GetDecoderBindingSource.Find(_decoderProperties(StringResources.LookupString(1433147032)), PackName) 'Find current row index
        CurrentDecoderTypeID = GetDecoderBindingSource(CurrentRowIndex)(StringResources.LookupString(1433143339))
        CurrentDecoderTypeID_CVs = GetEntriesBindingSource.Find(_manufacturerPropertyDescriptors(StringResources.LookupString(1433156550)), CurrentDecoderTypeID) 'Find current row index
        CurrentPackName = GetDecoderBindingSource(CurrentRowIndex)(StringResources.LookupString(1433155292))
        CurrentEntryPackName = GetEntriesBindingSource(CurrentDecoderTypeID_CVs)(StringResources.LookupString(1433155292))
        CurrentPackName = Regex.Replace(CurrentPackName, StringResources.LookupString(1433161232), String.Empty)
        CurrentEntryPackName = Regex.Replace(CurrentEntryPackName, StringResources.LookupString(1433161232), String.Empty)
        ' The three adapters that are filled below open their connections with
        ' Startup.QuotedRootPath as the connection string.
        ParamGroupsAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        ParamDisplayTypesAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        DecoderValuesAdapter.EnsureConnection.ConnectionString = Startup.QuotedRootPath
        DecoderAdapter3.GetConnection.ConnectionString = String.Empty
        DecoderAdapter.Connection.ConnectionString = String.Empty
        ParamBitAdapter.Connection.ConnectionString = String.Empty


        ' These tables are loaded in full from the database. The three tables filled after them
        ' receive only the pack's rows, copied from the form's binding sources.
        ParamGroupsAdapter.Fill(CurrentDecoderDataSet.GetScriptTable)
        ParamDisplayTypesAdapter.Fill(CurrentDecoderDataSet.GetParamDisplayTypesTable)
        DecoderValuesAdapter.Fill2(CurrentDecoderDataSet.GetValueTable)


        ' The match ignores case because both sides go through UCase, and every matching row is
        ' imported, not just the first. The enumeration follows each binding source's current
        ' view, so any filter or sort on it applies.
        For Each row As DataRowView In GetDecoderBindingSource
            If UCase(row(StringResources.LookupString(1433147032)).ToString) = UCase(PackName) Then
                Dim SourceRow As DataRow = row.Row
                'found a row to copy and copy it
                CurrentDecoderDataSet.GetParamTable.ImportRow(SourceRow)
            End If
        Next
        For Each row As DataRowView In LookupSource
            If UCase(row(StringResources.LookupString(1433147245)).ToString) = UCase(PackName) Then
                Dim SourceRow As DataRow = row.Row
                'found a row to copy and copy it
                CurrentDecoderDataSet.GetParamValueTable.ImportRow(SourceRow)
            End If
        Next
        For Each row As DataRowView In ResultSource
            If UCase(row(StringResources.LookupString(1433147245)).ToString) = UCase(PackName) Then
                Dim SourceRow As DataRow = row.Row
                'found a row to copy and copy it
                CurrentDecoderDataSet.GetScriptParamTable.ImportRow(SourceRow)
            End If
        Next
        ' Writing leaves the stream position at the end, so the Seek back to the start is what
        ' lets Load read the XML that was just written.
        CurrentDecoderDataSet.WriteXml(fileUser, XmlWriteMode.IgnoreSchema) 'write datatable into xml file - as a stream! write only data, w/o schema
        fileUser.Seek(0, IO.SeekOrigin.Begin)
        'Read back from the stream
        CurrentFile.Load(fileUser)
        'now delete odd nodes
        For Each NodeName In Startup.ProfileKeyNames
            ' GetElementsByTagName returns a live list that changes as nodes are removed. For that
            ' reason only the first match is removed, and the list is queried again until it is
            ' empty.
            Do
                NodesToEnumerate = CurrentFile.GetElementsByTagName(NodeName)
                'Get all nodes for deletion
                If NodesToEnumerate.Count = 0 Then Exit Do
                For Each aNode As XmlNode In NodesToEnumerate
                    aNode.ParentNode.RemoveChild(aNode)
                    Exit For
                Next
            Loop
        Next
        'Insert xml declaration
        CurrentFile.InsertBefore(CurrentFile.CreateXmlDeclaration(StringResources.LookupString(1433161440), Nothing, StringResources.LookupString(1433161462)), CurrentFile.DocumentElement)
        'Save the file to disk
        CurrentFile.Save(Startup.AppDataRoot & StringResources.LookupString(1433161420) & UCase(PackName) & StringResources.LookupString(1433147011))
    End Sub

    Private Sub ClearAll(ByVal sender As Object, ByVal e As EventArgs)
        Dim CurrentDecoder As String = GetPagesBindingSource.Current(StringResources.LookupString(1433147032)).ToString
        With GetPagesBindingSource
            ' The file is deleted only when this flag on the current page is false. Any exception
            ' from the delete is caught and ignored, so the binding sources below are still
            ' emptied.
            If Not CBool(.Current(StringResources.LookupString(1433147139))) Then
                Try
                    File.Delete(Startup.AppDataRoot & StringResources.LookupString(1433161420) & .Current(StringResources.LookupString(1433147186)))
                Catch ex As Exception
                End Try
            End If
        End With
        With DecoderCVsTableBindingSource
            ' Removing the first row repeatedly empties the source, whatever its sort order; when
            ' the source is already empty, the loop does nothing.
            Do While .Count > 0
                .MoveFirst()
                .RemoveCurrent()
            Loop
        End With
        With GetCategoryBindingSource
            Do While .Count > 0
                .MoveFirst()
                .RemoveCurrent()
            Loop
        End With
        With PageSource
            Do While .Count > 0
                .MoveFirst()
                .RemoveCurrent()
            Loop
        End With
    End Sub

End Class
End Namespace
