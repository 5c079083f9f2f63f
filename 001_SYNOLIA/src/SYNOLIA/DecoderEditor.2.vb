' Manages decoder data behind this form in three ways, and each one ends edits on its binding
' sources before writing through a table adapter and saving the data store. The purge removes
' decoder rows that are neither changed nor programmed, together with their dependent result and
' lookup rows. The two imports read semicolon-separated text files into the category and function
' tables of the current page. The reload rebuilds format-master decoder rows by matching import
' rows against each entry's programming flags.
Imports AC.ExtendedRenderer.Toolkit
Imports System.ComponentModel
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Ionic.Zip
Imports System.Text

Namespace SYNOLIA
Partial Public Class DecoderEditor
    Inherits KryptonForm


    ''' <summary>
    ''' Collects the GUIDs of decoder rows whose Changed and Programmed are both False. It exports
    ''' each one before deleting it, then deletes the matching rows in ResultSource and
    ''' LookupSource, commits all sources, writes everything with UpdateAll, reloads and saves.
    ''' </summary>
    Private Sub PurgeUnusedDecoders(ByVal e As Object, ByVal as1 As EventArgs)
        'Save File
        Dim lst As New List(Of String)
        Try
            ' The yyyy_MM_dd_HH_mm_ss stamp gives one backup name per second, and overwrite True
            ' replaces a copy made in the same second. A failed copy is shown and logged, but the
            ' purge still goes on.
            File.Copy(Startup.RootSubfolderPath & "\TempDecoder.ZIP", Startup.RootSubfolderPath & "\backup\ZIX\TempDecoder" & Date.Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".ZIX", True)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
        End Try
        Me.Validate()
        ' Every .txt file in UPLOAD is deleted, and a file that cannot be deleted is silently
        ' skipped.
        For Each uploadFile In Directory.GetFiles(Startup.AppDataRoot & "\UPLOAD", "*.txt")
            Try
                File.Delete(uploadFile)
            Catch ex As Exception

            End Try
        Next
        GetPagesBindingSource().EndEdit()
        GetCategoryBindingSource().EndEdit()
        GetFunctionsBindingSource().EndEdit()
        With GetDecoderBindingSource()
            ' The filter is removed so that every decoder row is visited. The loop count is read
            ' once, and the cursor starts on the first row and steps forward with MoveNext.
            .RemoveFilter()
            .EndEdit()
            .MoveFirst()
            For i = 1 To .Count
                If .Current("Changed") = False Then

                    Dim spcgid As String = .Current("GUID").ToString
                    If Not CBool(.Current("Programmed")) Then
                        lst.Add(spcgid)
                    End If
                End If
                .MoveNext()
            Next

            ' Export runs for all collected GUIDs before any of those rows is removed.
            For Each item In lst
                ExportTable(item)
            Next

            For Each item In lst
                ' Find turns the GUID into the row index that RemoveAt needs.
                Dim x = .Find(_decoderProperties("GUID"), item)
                .RemoveAt(x)
            Next

            .EndEdit()
        End With

        With ResultSource
            For Each item In lst
                ' Narrows the view to one purged decoder, then removes rows until the filtered
                ' view is empty.
                .Filter = String.Format("SPCGUID = '{0}'", item)
                Do Until .Count <= 0
                    Dim x = .Find(_idProperties("CVGUID"), item)
                    .RemoveAt(x)
                Loop
            Next
            .RemoveFilter()


            .EndEdit()
        End With

        With LookupSource
            For Each item In lst

                ' Same removal pattern as the result rows above, applied to the lookup rows.
                .Filter = String.Format("SPCGUID = '{0}'", item)
                Do Until .Count <= 0
                    Dim x = .Find(_bitProperties("CVGUID"), item)
                    .RemoveAt(x)
                Loop
            Next
            .RemoveFilter()


            .EndEdit()
        End With

        GetEntriesBindingSource().EndEdit()
        GetLinkBindingSource().EndEdit()
        GetParagraphBindingSource().EndEdit()
        GetChapterListSource().EndEdit()
        PageSource.EndEdit()

        ' This runs only after every binding source has ended its edits, so the single UpdateAll
        ' call sees all pending changes.
        GetEntryAdapter().UpdateAll(GetDecoderData())

        Try
            ' The second backup has a fixed name and is overwritten on every purge.
            File.Copy(Startup.RootSubfolderPath & "\TempDecoder.ZIP", Startup.RootSubfolderPath & "\backup\ZIX\TempDecoder1.ZIX", True)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
        End Try

        ReloadData()
        Startup.GetDataStore().Save()
    End Sub

#Region "Decoders"
    ''' <summary>
    ''' Skips the first line as a header. Each later line is split on ';' into 11 fields stored as
    ''' FunctionNumber, Label and F0 to F8, and a line with fewer fields throws.
    ''' </summary>
    Private Sub ImportDecoderFile(ByVal e As Object, ByVal as1 As EventArgs)
        ' The page GUID is read before the dialog opens, and every imported row is linked to it
        ' through CVGUID.
        Dim gu As Guid = GetPagesBindingSource().Current("GUID")
        If GetOpenFileDialog().ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = GetOpenFileDialog().FileName
            Dim fi As New FileInfo(fileName)
            Using reader As TextReader = New StreamReader(File.Open(fileName, FileMode.Open), Encoding.UTF8)
            Dim text As String = reader.ReadLine()
            text = reader.ReadLine()
            While Not text Is Nothing
                Dim vv() As String
                vv = Split(text, ";")
                With GetCategoryBindingSource()
                    .AddNew()
                    ' MoveLast puts the cursor on the row AddNew just created, so the following
                    ' Current assignments fill that row.
                    .MoveLast()
                    .Current("CVGUID") = gu
                    .Current("FunctionNumber") = vv(0)
                    .Current("Label") = vv(1)
                    .Current("F0") = vv(2)
                    .Current("F1") = vv(3)
                    .Current("F2") = vv(4)
                    .Current("F3") = vv(5)
                    .Current("F4") = vv(6)
                    .Current("F5") = vv(7)
                    .Current("F6") = vv(8)
                    .Current("F7") = vv(9)
                    ' Because ';' separates fields, the file writes it as '#' in the last field,
                    ' and this line turns each '#' back into ';'.
                    .Current("F8") = Replace(vv(10), Chr(35), Chr(59))
                    .EndEdit()
                End With
                text = reader.ReadLine()
            End While
            End Using

        End If
    End Sub
    Private Sub OnReloadRequested(ByVal e As Object, ByVal as1 As EventArgs)
        Me.ReloadDecoderRows()
    End Sub
    ''' <summary>
    ''' First deletes every decoder row with Predefined = 0 and Formatmaster True and writes that
    ''' deletion. It then refills the table and adds one row for each pair of entry and import row
    ''' that share a programming flag.
    ''' </summary>
    Private Sub ReloadDecoderRows()
        GetDecoderBindingSource().Filter = String.Format("Predefined = {0} AND Formatmaster = {1}", 0, True)
        GetDecoderBindingSource().MoveFirst()
        ' The count is read once. Each RemoveCurrent shrinks the filtered view, so MoveFirst lands
        ' on the next remaining row.
        For i = 1 To GetDecoderBindingSource().Count
            GetDecoderBindingSource().RemoveCurrent()
            GetDecoderBindingSource().MoveFirst()
        Next
        GetDecoderBindingSource().RemoveFilter()
        GetDecoderBindingSource().EndEdit()

        ' Deletions are written before FillTable reloads the table.
        GetDecoderTableAdapter().UpdateDataSet(GetDecoderData())

        GetDecoderBindingSource().Filter = String.Format("Predefined = {0} AND Formatmaster = {1}", 0, True)

        GetDecoderTableAdapter().FillTable(GetDecoderData().GetParamTable())
        GetEntriesBindingSource().MoveFirst()
        For i = 1 To GetEntriesBindingSource().Count
            Dim manid As Integer = GetEntriesBindingSource().Current("ManufacturerID")
            Dim dcc As Boolean = True
            Dim sx1std As Boolean = GetEntriesBindingSource().Current("PR_SX1STD")
            Dim prsxe As Boolean = GetEntriesBindingSource().Current("PR_SX1EXT")
            Dim prpa As Boolean = GetEntriesBindingSource().Current("PR_PA")
            Dim prpa2 As Boolean = GetEntriesBindingSource().Current("PR_PA")
            Dim ad As Boolean = GetEntriesBindingSource().Current("AD")
            ' Only entries with a ManufacturerID from 1 to 255 produce rows.
            If manid > 0 And manid < 256 Then
                Dim pa As Boolean
                With GetImportBindingSource()
                    .MoveFirst()
                    For bind = 1 To .Count
                        ' Every import row visited is marked Programmed, whether it matches or
                        ' not.
                        .Current("Programmed") = True
                        ' pa becomes True at the first flag set on both the import row and the
                        ' entry. For example, an entry with only PR_SX1STD set matches an import
                        ' row with only PR_SX1STD set at the fifth test.
                        pa = CBool(.Current("PR_PA")) And prpa2
                        If pa = False Then
                            pa = CBool(.Current("AD")) And ad
                        End If
                        If pa = False Then
                            pa = CBool(.Current("PR_PA")) And prpa
                        End If
                        If pa = False Then
                            pa = CBool(.Current("PR_SX1EXT")) And prsxe
                        End If
                        If pa = False Then
                            pa = CBool(.Current("PR_SX1STD")) And sx1std
                        End If
                        If pa = False Then
                            ' dcc is always True, so any import row with PR_DCC set matches every
                            ' qualifying entry.
                            pa = CBool(.Current("PR_DCC")) And dcc
                        End If


                        If pa = True Then

                            ' The new row takes ManufacturerID from the entry and all other fields
                            ' from the import row.
                            Dim row As DecoderDataSet.DecoderTableRow = GetDecoderData().GetParamTable().NewDecoderRow()

                            row.GUID = .Current("GUID")
                            row.Name = .Current("Name")
                            row.ManufacturerID = manid
                            row.ProductID = .Current("ProductID")
                            row.IsEnabled = .Current("PR_SX1")
                            row.IsHidden = .Current("PR_SX2")
                            row.DCC = .Current("PR_DCC")
                            row.VersionMajor = .Current("VersionMajor")
                            row.VersionMinor = .Current("VersionMinor")
                            row.PreferredDataFormat = .Current("DecoderType")
                            row.FormatMaster = True
                            row.PREDEFINED = True

                            row.PROGSX1STD = .Current("PR_SX1STD")
                            row.PROGSX1EXT = .Current("PR_SX1EXT")
                            row.PROGSX1PA = .Current("PR_PA")
                            row.PROGSX1DCC = .Current("PR_DCC")
                            row.PROGSX2DCC = .Current("PR_DCC2")
                            row.PROGSX2PA = .Current("PR_PA")
                            row.AD = .Current("AD")
                            row.RELEVANCE = .Current("Relevance")
                            row.SUSI = .Current("DecoderSUSI")
                            GetDecoderData().GetParamTable().Rows.Add(CType(row, DataRow))

                        End If
                        .MoveNext()

                    Next
                    .EndEdit()
                End With


            End If


            GetEntriesBindingSource().MoveNext()

        Next

        GetDecoderBindingSource().EndEdit()
        ' Writes the rebuilt rows and then saves the data store.
        GetDecoderTableAdapter().UpdateDataSet(GetDecoderData())
        Startup.GetDataStore().Save()

    End Sub
    ''' <summary>
    ''' Works like the decoder file import, but reads five fields per line into the functions table
    ''' and restores ';' from '#' in F2.
    ''' </summary>
    Private Sub ImportDecoderTemplates(ByVal e As Object, ByVal as1 As EventArgs)

        Dim gu As Guid = GetPagesBindingSource().Current("GUID")
        If GetOpenFileDialog().ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = GetOpenFileDialog().FileName
            Dim fi As New FileInfo(fileName)
            Using reader As TextReader = New StreamReader(File.Open(fileName, FileMode.Open), Encoding.UTF8)
            Dim text As String = reader.ReadLine()
            text = reader.ReadLine()
            While Not text Is Nothing
                Dim vv() As String
                vv = Split(text, ";")
                With GetFunctionsBindingSource()
                    .AddNew()
                    .MoveLast()
                    .Current("CVGUID") = gu
                    .Current("FunctionNumber") = vv(0)
                    .Current("Label") = vv(1)
                    .Current("F0") = vv(2)
                    .Current("F1") = vv(3)
                    .Current("F2") = Replace(vv(4), Chr(35), Chr(59))
                    .EndEdit()
                End With
                text = reader.ReadLine()
            End While
            End Using

        End If
    End Sub
#End Region

End Class

End Namespace
