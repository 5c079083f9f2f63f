' Editor form that loads a shared dataset from several table adapters and merges decoder rows
' imported from XML files on disk. ReloadData points every adapter at the same connection string,
' fills each table, then imports each XML file as a new decoder row. Before import, elements named
' by Startup.ProfileKeyNames are removed from the file and saved back, and the matching columns
' are reset to their defaults. The load handler calls ReloadData first because that call caches
' the property descriptors the later Find depends on.
Imports System.Xml

Namespace SYNOLIA
Partial Public Class DecoderEditor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents SelectColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FilterBox As System.Windows.Forms.ComboBox
    Friend WithEvents MainTab As System.Windows.Forms.TabPage
    Friend WithEvents PageSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Adapter for the UpdateFiles table; ReloadData gives it the same connection string as the
    ''' other adapters before filling.
    ''' </summary>
    Friend WithEvents Connections As UpdateFilesTableAdapter
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents EntryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PathColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SizeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SourceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ApplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ExportDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ResultSource As System.Windows.Forms.BindingSource
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChannelColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnabledColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ModeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelayColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ActiveColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ReadOnlyColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents HiddenColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LockedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PinnedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OwnerColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VisibleColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SortableColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ExpandedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SelectedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ArchivedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TrustedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MarkedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TagColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LookupSource As System.Windows.Forms.BindingSource

    ''' <summary>
    ''' Runs on the form's Load event; ReloadData must come before the Find below, because it
    ''' assigns _manufacturerPropertyDescriptors, which Find uses to pick the key property.
    ''' </summary>
    Private Sub OnFormShown(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ReloadData()
        Me.GetMainTabs.SelectedIndex = 0
        ' Find returns -1 when no entry matches, and in that case the current position is left
        ' unchanged.
        Dim i As Integer = Me.GetEntriesBindingSource.Find(Me._manufacturerPropertyDescriptors(StringResources.LookupString(1433156550)), StringResources.LookupString(1433160605))
        If i >= 0 Then
            Me.GetEntriesBindingSource.Position = i
        End If
    End Sub

    Friend Sub ReloadData()
        ' The PositionChanged handlers are detached while tables are cleared and refilled, so the
        ' many position changes during reload do not trigger title or visibility updates; they are
        ' attached again at the end.
        RemoveHandler Me.GetPagesBindingSource.PositionChanged, AddressOf Me.UpdateWindowTitle
        RemoveHandler Me.GetEntriesBindingSource.PositionChanged, AddressOf Me.UpdateVisibilityAndTitle
        Me.GetEntriesGrid.SuspendLayout()
        Me.GetDecoderData.Clear()

        ' Every adapter gets the same connection string before its Fill, so all tables are read
        ' from one source.
        Me.GetEntryStoreSource.Connection.ConnectionString = Startup.QuotedRootPath
        Me.GetDecoderAdapter.GetConnection.ConnectionString = Startup.QuotedRootPath
        Me.GetNoteAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        Me.GetLinkAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        Me.GetParagraphAdapter.EnsureConnection.ConnectionString = Startup.QuotedRootPath
        Me.GetListAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        Me.GetCategoryAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        Me.Connections.Connection.ConnectionString = Startup.QuotedRootPath
        Me.GetNoteAdapter.Fill(Me.GetDecoderData.Notes)
        Me.GetLinkAdapter.Fill(Me.GetDecoderData.Links)
        Me.GetParagraphAdapter.Fill2(Me.GetDecoderData.Paragraphs)
        Me.GetListAdapter.Fill(Me.GetDecoderData.Lists)
        Me.GetCategoryAdapter.Fill(Me.GetDecoderData.Categories)
        Me.GetEntryStoreSource.Fill(Me.GetDecoderData.EntryStore)
        Me.GetDecoderAdapter.FillTable(Me.GetDecoderData.Decoders)
        Me.Connections.Fill(Me.GetDecoderData.UpdateFiles)
        ' Any sort from an earlier load is removed, so each imported row lands at the last position.
        Me.GetDecoderBindingSource.RemoveSort()


        ' Each matching file in the folder under AppDataRoot is cleaned, rewritten and merged as a
        ' decoder row.
        For Each fich In IO.Directory.EnumerateFiles(Startup.AppDataRoot & StringResources.LookupString(1433147043), StringResources.LookupString(1433147023))
            Dim xmlDoc As New XmlDocument()
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(fich)
            For Each suppr As String In Startup.ProfileKeyNames
' GetElementsByTagName returns a live list, so removing a node changes the list being enumerated;
' jumping back here after each removal queries again until no element with that name remains.
nosave:
                Dim nodeList As XmlNodeList = xmlDoc.GetElementsByTagName(suppr)
                If nodeList.Count > 0 Then


                    For Each node As XmlNode In nodeList
                        node.ParentNode.RemoveChild(node)
                        GoTo nosave
                    Next
                End If
            Next
            ' The stripped document overwrites the file, so the removed elements are gone from
            ' disk as well as from the import.
            xmlDoc.Save(fich)

            Dim flaganu As Boolean = False
            Dim p As Integer = Me.GetDecoderBindingSource.Count
            Try
                ' IgnoreSchema reads only data that fits the existing table schema; a file that
                ' throws is skipped, and flaganu stays False.
                Me.GetDecoderData.ReadXml(fich, XmlReadMode.IgnoreSchema)
                flaganu = True
            Catch ex As Exception
                flaganu = False
            End Try
            If flaganu Then

                ' MoveLast relies on the sort having been removed, so the row just appended by
                ' ReadXml is the last one.
                Me.GetDecoderBindingSource.MoveLast()

                ' Each profile-key column present in Decoders is reset to its DefaultValue,
                ' matching the elements stripped from the file.
                For Each column As String In Startup.ProfileKeyNames
                    If Me.GetDecoderData.Decoders.Columns.Contains(column) Then
                        Me.GetDecoderBindingSource.Current(column) = Me.GetDecoderData.Decoders.Columns(column).DefaultValue
                    End If

                Next

                ' Only the file name (no directory) is stored in the row below.
                Dim tmp As New System.IO.FileInfo(fich)

                ' The imported row is then stamped with the file name, two False flags, the value
                ' 100 and an empty string.
                Me.GetDecoderBindingSource.Current(StringResources.LookupString(1433147186)) = tmp.Name
                Me.GetDecoderBindingSource.Current(StringResources.LookupString(1433147139)) = False
                Me.GetDecoderBindingSource.Current(StringResources.LookupString(1433147154)) = False
                Me.GetDecoderBindingSource.Current(StringResources.LookupString(1433147391)) = 100
                Me.GetDecoderBindingSource.Current(StringResources.LookupString(1433147343)) = String.Empty

            End If
        Next

        ' The sort is restored only after all imports, so every MoveLast above lands on the newest
        ' row.
        Me.GetDecoderBindingSource.Sort = StringResources.LookupString(1433160596)

        ' Property descriptor collections are cached from each currency manager after the tables
        ' are filled, so they describe the loaded rows; OnFormShown's Find uses the first.
        Me._manufacturerPropertyDescriptors = Me.GetEntriesBindingSource.CurrencyManager.GetItemProperties
        Me._decoderProperties = Me.GetDecoderBindingSource.CurrencyManager.GetItemProperties

        Me._bitProperties = Me.GetCategoryBindingSource.CurrencyManager.GetItemProperties
        Me._idProperties = Me.GetIdBindingSource.CurrencyManager.GetItemProperties


        ' The import filter is built by formatting a resource string with 0 and True.
        Me.GetImportBindingSource.Filter = String.Format(StringResources.LookupString(1433160805), 0, True)


        ' Pairs with the SuspendLayout before the clear, so the grid lays out once after all data
        ' is loaded.
        Me.GetEntriesGrid.ResumeLayout()
        AddHandler Me.GetPagesBindingSource.PositionChanged, AddressOf Me.UpdateWindowTitle
        AddHandler Me.GetEntriesBindingSource.PositionChanged, AddressOf Me.UpdateVisibilityAndTitle

    End Sub

End Class
End Namespace
