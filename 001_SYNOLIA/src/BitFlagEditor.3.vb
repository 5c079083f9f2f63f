' Binds chained BindingSources to the decoder data set and builds a tree of bit entries for the
' current page. Per-entry values and colors are kept in arrays indexed by the entry's numeric
' field. A device tick runs ResetView, which rebinds and then raises Save_Me. A change of page
' position runs LoadPageData, RebuildTree, LoadRecord(1) and RefreshPreview in that order, because
' the node texts, colors and status labels read the arrays that LoadPageData fills.
Imports System.IO

Partial Public NotInheritable Class BitFlagEditor
    Inherits UserControl

    ''' <summary>
    ''' Its Ticked event is what triggers ResetView.
    ''' </summary>
    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice

    Friend Event Save_Me As ActionHandler

    Private Sub ResetView() Handles BELREBEX.Ticked

        ' The count label is cleared before the sources are rebound.
        CountLabel.Text = String.Empty
        BindSources()

        AddHandler DecoderDataSetModule.DataSourceManager.DataChanged, AddressOf BindSources

        ' _isLoaded is set only after the binding and the data-change subscription are done, and
        ' just before Save_Me is raised.
        _isLoaded = True

        RaiseEvent Save_Me()

    End Sub


    Private Sub BindSources()

        ' These handlers are detached first, so that setting DataSource, DataMember and Filter
        ' below cannot run OnPositionChanged or the other handlers against sources that are only
        ' half configured.
        RemoveHandler PageNumeric.ValueChanged, AddressOf OnValueChanged

        RemoveHandler PageBindingSource.PositionChanged, AddressOf OnPositionChanged

        RemoveHandler MainPanel.VisibleChanged, AddressOf UpdateBitVisibility

        DecoderData = DecoderDataSetModule.GetDecoderDataSet()

        ' AcceptChanges marks every row as unchanged, so later edits are counted from this point.
        DecoderData.AcceptChanges()

        PageBindingSource.DataSource = DecoderData

        RowBindingSource.DataSource = DecoderData
        ColumnBindingSource.DataSource = DecoderData
        FilterBindingSource.DataSource = DecoderData


        ' These sources are chained to other BindingSources rather than to the data set, so they
        ' follow the current row of their parent.
        EntryBindingSource.DataSource = PageBindingSource
        CountBindingSource.DataSource = EntryBindingSource
        ResultBindingSource.DataSource = EntryBindingSource

        PageBindingSource.DataMember = StringResources.LookupString(1433147087)
        RowBindingSource.DataMember = StringResources.LookupString(1433157095)
        ColumnBindingSource.DataMember = StringResources.LookupString(1433156936)
        FilterBindingSource.DataMember = StringResources.LookupString(1433156773)
        EntryBindingSource.DataMember = StringResources.LookupString(1433156430)
        CountBindingSource.DataMember = StringResources.LookupString(1433156807)
        ResultBindingSource.DataMember = StringResources.LookupString(1433156807)


        ' The two True arguments are inserted into the filter format string.
        PageBindingSource.Filter = String.Format(StringResources.LookupString(1433202793), True, True)
        EntryBindingSource.Filter = String.Format(StringResources.LookupString(1433174898), StringResources.LookupString(1433156043))

        EntryBindingSource.Sort = StringResources.LookupString(1433156492)

        ' The property descriptors are read after DataMember is set, so they describe the bound
        ' lists. Find uses them in SelectByKey, RebuildTree and UpdateNodeColor.
        _bitPropertyDescriptors = PageBindingSource.CurrencyManager.GetItemProperties
        _groupPropertyDescriptors = EntryBindingSource.CurrencyManager.GetItemProperties
        _chapterProperties = CountBindingSource.CurrencyManager.GetItemProperties
        _commonNamePropertyDescriptors = RowBindingSource.CurrencyManager.GetItemProperties


        AddHandler PageNumeric.ValueChanged, AddressOf OnValueChanged

        AddHandler PageBindingSource.PositionChanged, AddressOf OnPositionChanged

        AddHandler MainPanel.VisibleChanged, AddressOf UpdateBitVisibility

    End Sub

    ''' <summary>
    ''' Does nothing when the current page's key column already equals key. Otherwise it reloads the
    ''' values, moves to the matching page, rebuilds the tree and returns the entry list to its
    ''' first row.
    ''' </summary>
    Friend Sub SelectByKey(ByVal key As String)

        Dim logit As Integer

        'Current Data Table Position
        With PageBindingSource

            If .Current(StringResources.LookupString(1433147032)).ToString <> key Then


                LoadPageData()
                logit = .Find(_bitPropertyDescriptors(StringResources.LookupString(1433147032)), key)


                ' Find returns -1 when no page has this key, and the position is then left where
                ' it was. Setting Position also raises PositionChanged, which runs
                ' OnPositionChanged.
                If logit >= 0 AndAlso logit <> .Position Then
                    .Position = logit

                End If

                RebuildTree()


                EntryBindingSource.MoveFirst()

            End If

        End With


    End Sub

    ''' <summary>
    ''' In grouped mode, selecting an expanded top-level group moves the selection to the group's
    ''' first child, and that raises AfterSelect again for the child. A collapsed group does
    ''' nothing.
    ''' </summary>
    Private Sub OnTreeAfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)

        Dim node = PageTree.SelectedNode

        If SecondRadio.Checked And node.Level = 0 Then

            'open node

            If node.IsExpanded Then

                node = node.FirstNode

                If (Not node Is Nothing) Then PageTree.SelectedNode = node

            End If

        Else

            ' Mid reads up to four characters starting at the third, so the first two characters
            ' of the tag are skipped and the rest is parsed as the entry number.
            _currentBitIndex = CInt(Mid(CStr(node.Tag), 3, 4))

            LoadRecord(_currentBitIndex)

        End If


    End Sub

    Private Sub RebuildTree()

        ' _channelCount ends up holding the largest entry number in the tree, and UpdateStatusText
        ' shows the footer only when it is above 5.
        _channelCount = 0

        PageTree.Nodes.Clear()

        'add Nodes...


        Dim DeviceNumber As Integer
        Dim LookupData As TreeNode
        Dim SetNodeDesc As String
        Dim NodeIndex As Integer
        Dim ComplianceName As String
        Dim TempName As String
        Dim TempNode As TreeNode

        Dim NodeCol = PageTree.Nodes


        ' In grouped mode, entries sit under one top-level node per distinct grouping value, and
        ' the tree sorts its nodes.
        If SecondRadio.Checked Then
            Dim i As Integer

            PageTree.Sorted = True

            'sorted by state
            With EntryBindingSource

                For i = 1 To .Count

                    ComplianceName = CStr(.Item(i - 1)(StringResources.LookupString(1433157225)))

                    ' The group node's key is the raw grouping value, so only the first entry with
                    ' a given value creates the node.
                    If NodeCol.ContainsKey(ComplianceName) Then

                        TempNode = NodeCol.Item(ComplianceName)

                    Else

                        ' The display name comes from RowBindingSource. When Find returns -1, the
                        ' raw value is used as the text.
                        NodeIndex = RowBindingSource.Find(_commonNamePropertyDescriptors(StringResources.LookupString(1433157109)), ComplianceName)

                        If NodeIndex >= 0 Then

                            With RowBindingSource

                                TempName = CStr(.Item(NodeIndex)(StringResources.LookupString(1433157063)))

                            End With
                        Else
                            TempName = ComplianceName

                        End If


                        TempNode = NodeCol.Add(ComplianceName, TempName)

                        TempNode.NodeFont = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)
                        TempNode.Text += String.Empty

                    End If


                    ' The entry number indexes _bitValues and _bitColors, which have 1025 elements
                    ' (0 to 1024). Numbers outside that range fail here.
                    DeviceNumber = CInt(.Item(i - 1)(StringResources.LookupString(1433156492)))
                    SetNodeDesc = CStr(_bitValues(DeviceNumber))

                    LookupData = TempNode.Nodes.Add(StringResources.LookupString(1433202923) & CStr(DeviceNumber), String.Format(StringResources.LookupString(1433202914), .Item(i - 1)(StringResources.LookupString(1433157017)), SetNodeDesc))
                    ' Key and Tag are the same string. UpdateNodeColor finds nodes by the key, and
                    ' OnTreeAfterSelect parses the tag.
                    LookupData.Tag = StringResources.LookupString(1433202923) & CStr(DeviceNumber)

                    LookupData.ForeColor = _bitColors(DeviceNumber)

                    If _channelCount < DeviceNumber Then _channelCount = DeviceNumber

                Next i
            End With

        Else

            Dim i As Integer

            ' In raw mode, the nodes are a flat list in the entry source's own order.
            PageTree.Sorted = False

            'raw data
            With EntryBindingSource

                For i = 1 To .Count

                    DeviceNumber = CInt(.Item(i - 1)(StringResources.LookupString(1433156492)))
                    SetNodeDesc = _bitValues(DeviceNumber).ToString

                    LookupData = PageTree.Nodes.Add(StringResources.LookupString(1433202923) & CStr(DeviceNumber), String.Format(StringResources.LookupString(1433202914), .Item(i - 1)(StringResources.LookupString(1433157017)), SetNodeDesc))
                    LookupData.Tag = StringResources.LookupString(1433202923) & CStr(DeviceNumber)
                    LookupData.ForeColor = _bitColors(DeviceNumber)

                    If _channelCount < DeviceNumber Then _channelCount = DeviceNumber

                Next i

            End With

        End If

        PageTree.ExpandAll()

        UpdateStatusText()

    End Sub

    Private Sub UpdateNodeColor(ByVal ID As Integer, ByVal nodeColor As Color, ByVal value As Integer)

        ' The search includes child nodes (True), so it finds entries under group nodes too.
        Dim LookupNode() As TreeNode = PageTree.Nodes.Find(StringResources.LookupString(1433202923) & CStr(ID), True)
        Dim LookupData As TreeNode

        If LookupNode.Length > 0 Then LookupData = LookupNode(0) Else LookupData = Nothing

        If Not LookupData Is Nothing Then

            Dim x As String
            Dim index As Integer

            ' A value of -1 shows a resource string instead of a number.
            If value = -1 Then

                x = StringResources.LookupString(1433172141)

            Else

                x = CStr(value)

            End If

            'returns -1 if cannot be found

            With EntryBindingSource

                ' When no entry has this ID, the node is left unchanged.
                index = .Find(_groupPropertyDescriptors(StringResources.LookupString(1433156492)), ID)

                If index >= 0 Then

                    LookupData.Text = String.Format(StringResources.LookupString(1433202914), .Item(index)(StringResources.LookupString(1433157017)), x)

                    LookupData.ForeColor = nodeColor
                    ' The color is stored so that the next RebuildTree keeps it, until
                    ' LoadPageData resets all colors to black.
                    _bitColors(ID) = nodeColor

                End If

            End With

        End If

    End Sub

    Private Sub UpdateStatusText()

        Dim s1 As String

        ' Slots 1 to 5 always build the main label, and slot 2 adds a suffix only when it is 1 or
        ' 2.
        s1 = _bitValues(1).ToString(StringResources.LookupString(1433184853))

        Select Case _bitValues(2)

            Case 1 : s1 &= StringResources.LookupString(1433202930)

            Case 2 : s1 &= StringResources.LookupString(1433202890)

        End Select

        s1 &= _bitValues(3).ToString(StringResources.LookupString(1433146302))
        s1 &= _bitValues(4).ToString(StringResources.LookupString(1433146302))
        s1 &= _bitValues(5).ToString(StringResources.LookupString(1433146302))

        EmptyLabel.Text = s1

        ' Slots 6 to 8 appear only when the page has an entry numbered above 5.
        If _channelCount > 5 Then

            Dim s2 As String

            s2 = _bitValues(6).ToString(StringResources.LookupString(1433146302))
            s2 &= _bitValues(7).ToString(StringResources.LookupString(1433146302))
            s2 &= _bitValues(8).ToString(StringResources.LookupString(1433146302))

            FooterNoteLabel.Text = s2
            FooterNoteLabel.Visible = True

        Else

            FooterNoteLabel.Visible = False

        End If

    End Sub

    Private Sub LoadPageData()

        ' ReDim without Preserve discards the old values, so entries missing from this page read
        ' 0. CByte throws when a stored value is outside 0 to 255.
        ReDim _bitValues(1024)

        Dim i As Integer
        Dim Value As Integer

        With EntryBindingSource

            For i = 1 To .Count

                Value = CInt(.Item(i - 1)(StringResources.LookupString(1433156492)))

                _bitValues(Value) = CByte(.Item(i - 1)(StringResources.LookupString(1433147220)))

            Next i

        End With

        ReDim _activeFlags(1024)
        ReDim _bitChanged(1024)

        ' _bitColors is not redimensioned here, so it must already hold at least 1025 elements.
        For i = 0 To 1024

            _bitColors(i) = Color.Black

        Next

    End Sub

    Private Sub OnDataReset(ByVal sender As Object, ByVal e As EventArgs)


        ' The button is hidden first, and RefreshPreview shows it again only when the file exists.
        ShowManualButton.Visible = False

        'Clear databyte        
        LoadPageData()

        RebuildTree()
        LoadRecord(1)
        RefreshPreview()

    End Sub

    Private Sub OnPositionChanged(ByVal sender As Object, ByVal e As EventArgs)


        ' This is the same sequence as OnDataReset, and it runs for every page move while the
        ' handler is attached.
        ShowManualButton.Visible = False

        LoadPageData()
        RebuildTree()
        LoadRecord(1)
        RefreshPreview()

    End Sub

    Private Sub RefreshPreview()

        ' The current page's file column holds a name relative to the application directory. An
        ' empty value hides the button.
        _filePath = PageBindingSource.Current(StringResources.LookupString(1433147343)).ToString

        If _filePath <> String.Empty Then

            _filePath = Startup.AppDirectoryPath & StringResources.LookupString(1433153555) & _filePath

            ' The button stays visible only when the combined path exists on disk at this moment.
            ShowManualButton.Visible = File.Exists(_filePath)

        Else

            ShowManualButton.Visible = False

        End If

    End Sub

End Class
