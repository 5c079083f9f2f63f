''' <summary>
''' Manage the full parameters list and show diferent params groups in the tabs
''' </summary>
Partial Public NotInheritable Class CvProgrammerControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Stores the address first because LoadLocoData, the KLoco1 binding and the level handler all
    ''' work from _address, then refreshes the power button text and the document path for the new
    ''' selection.
    ''' </summary>
    Public Sub SelectAddress(ByVal address As Integer)
        _address = address
        LoadLocoData()
        KLoco1.BindToValue(_address)
        ' Removing before adding keeps OnRefreshRequested registered once, however often
        ' SelectAddress is called. The removal matches the earlier registration because delegates
        ' compare equal when target and method match.
        DeviceProtocol.BelrebexDevice.RemoveLevelHandler(New DeviceProtocol.BelrebexDevice.IntValueCallback(AddressOf OnRefreshRequested))
        DeviceProtocol.BelrebexDevice.AddLevelHandler(New DeviceProtocol.BelrebexDevice.IntValueCallback(AddressOf OnRefreshRequested))
        UpdatePowerButtonText()
        UpdateDocumentPath()
    End Sub

    Private Sub UpdatePowerButtonText()
        ' Skipped at design time, so the designer never queries _portLock.
        If Not Me.DesignMode Then
            ' The stored flag of _portLock chooses between the two resource texts shown on the
            ' power button.
            If _portLock.GetStoredFlag() Then
                PowerButton.Text = StringResources.LookupString(1433171775)
            Else
                PowerButton.Text = StringResources.LookupString(1433171035)
            End If
        End If
    End Sub

    Private Sub LoadLocoData()
        Dim position2 As Integer
        Try
            DescriptionLabel.Text = String.Empty
            DecoderDataSet = DecoderDataSetModule.GetDecoderDataSet()
            ' All three adapters get the same connection string before any Fill runs, so the three
            ' tables load from one database.
            LocoDecoderTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
            LocoValueTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
            OPMODENamesTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
            OPMODENamesTableAdapter.Fill(BELREBEXDataDataSet.OPMODENames)
            LocoDecoderTableAdapter.Fill(BELREBEXDataDataSet.LocoDecoder)
            LocoValueTableAdapter.Fill(BELREBEXDataDataSet.LocoValue)
            ManufacturersBindingSource.DataSource = DecoderDataSet
            DecoderBinding.DataSource = DecoderDataSet
            RowBinding.DataSource = DecoderDataSet
            ValueBinding.DataSource = DecoderDataSet
            ResultBinding.DataSource = DecoderDataSet
            ' PageBinding takes DecoderBinding as its source, so its rows follow DecoderBinding's
            ' current row. FieldBinding and GridBinding in turn follow PageBinding's current row
            ' and share one DataMember.
            PageBinding.DataSource = DecoderBinding
            FieldBinding.DataSource = PageBinding
            GridBinding.DataSource = PageBinding
            LocoValueBindingSource.DataSource = BELREBEXDataDataSet
            ManufacturersBindingSource.DataMember = StringResources.LookupString(1433156602)
            DecoderBinding.DataMember = StringResources.LookupString(1433147087)
            RowBinding.DataMember = StringResources.LookupString(1433157095)
            ValueBinding.DataMember = StringResources.LookupString(1433156936)
            ResultBinding.DataMember = StringResources.LookupString(1433156773)
            PageBinding.DataMember = StringResources.LookupString(1433156430)
            FieldBinding.DataMember = StringResources.LookupString(1433156807)
            GridBinding.DataMember = StringResources.LookupString(1433156807)
            PageBinding.Sort = StringResources.LookupString(1433156492)
            ' Property descriptor collections are cached here because each BindingSource.Find
            ' below needs a PropertyDescriptor, not a column name.
            _paramDescriptors = DecoderBinding.CurrencyManager.GetItemProperties
            _addressProperties = PageBinding.CurrencyManager.GetItemProperties
            _bitProperties = FieldBinding.CurrencyManager.GetItemProperties
            _categoryDescriptors = RowBinding.CurrencyManager.GetItemProperties
            _bitDescriptors = LocoValueBindingSource.CurrencyManager.GetItemProperties
            _bitLabelDescriptors = ManufacturersBindingSource.CurrencyManager.GetItemProperties
            _bitValueDescriptors = OPMODENamesBindingSource.CurrencyManager.GetItemProperties

            Dim myBSource2 As BindingSource = OPMODENamesBindingSource
            Try
                ' Finds the row matching the group of this address. If nothing matches, the
                ' position stays where it was, and any exception is ignored so loading continues.
                position2 = myBSource2.Find(_bitValueDescriptors.Item(StringResources.LookupString(1433148666)), _decoderDatabase.GetGroup(_address))
                ' Make the object at that position the new CurrentItem
                If position2 >= 0 Then
                    myBSource2.Position = position2
                End If
            Catch ex As Exception

            End Try
            myBSource2 = Nothing
            ' A level of 0 shows the raw address; any other level is shown in its place.
            If _decoderDatabase.GetLevel(_address) = 0 Then
                ADDRESSLabel.Text = _address
            Else
                ADDRESSLabel.Text = _decoderDatabase.GetLevel(_address)
            End If

            Dim myBSource1 As BindingSource = LocoDecoderBindingSource
            Try
                _paramValueDescriptors = myBSource1.CurrencyManager.GetItemProperties
                ' Looks up the loco record for _address. This is the first lookup that can stop
                ' loading: here and below, a missing row or an exception disables the control and
                ' returns. Later labels and filters are then not updated, and the handlers at the
                ' end are not attached.
                position2 = myBSource1.Find(_paramValueDescriptors.Item(StringResources.LookupString(1433146161)), _address)
                If position2 >= 0 Then
                    myBSource1.Position = position2
                    ' Make the object at that position the new CurrentItem
                    _locoId = myBSource1.Current(StringResources.LookupString(1433167307))
                    _decoderNumber = myBSource1.Current(StringResources.LookupString(1433143339))
                    _progCap = myBSource1.Current(StringResources.LookupString(1433143350))
                    _primaryValue = myBSource1.Current(StringResources.LookupString(1433143303))
                    _secondaryValue = myBSource1.Current(StringResources.LookupString(1433143316))
                    ' When both values are 0, a fixed resource text is shown. Otherwise they are
                    ' joined with a resource separator, so 3 and 12 give "3", the separator, then
                    ' "12".
                    If _secondaryValue = 0 And _primaryValue = 0 Then
                        VersionLabel.Text = StringResources.LookupString(1433181074)
                    Else
                        VersionLabel.Text = _primaryValue & StringResources.LookupString(1433170903) & _secondaryValue
                    End If
                Else
                    Me.Enabled = False
                    Exit Sub
                End If
            Catch expme As Exception
                Me.Enabled = False
                Exit Sub
            End Try
            myBSource1 = Nothing
            Dim myBSource As BindingSource = DecoderBinding
            Try
                ' The filter is applied before Find, so the search for _locoId only sees rows that
                ' pass the filter built from _decoderNumber.
                myBSource.Filter = String.Format(StringResources.LookupString(1433181282), _decoderNumber)
                position2 = myBSource.Find(_paramDescriptors.Item(StringResources.LookupString(1433147032)), _locoId)
                ' Make the object at that position the new CurrentItem
                If position2 >= 0 Then
                    myBSource.Position = position2
                    TypeLabel.Text = myBSource.Current(StringResources.LookupString(1433155292))
                    TypeLabel.Visible = True
                Else
                    Me.Enabled = False
                    Exit Sub
                End If
            Catch exDe As Exception
                Me.Enabled = False
                Exit Sub
            End Try
            myBSource = Nothing
            Dim myBSource4 As BindingSource = ManufacturersBindingSource
            Try
                ' Searches ManufacturersBindingSource by _decoderNumber, the value read from the
                ' loco record above.
                position2 = myBSource4.Find(_bitLabelDescriptors.Item(StringResources.LookupString(1433156550)), _decoderNumber)
                If position2 >= 0 Then
                    myBSource4.Position = position2
                    ManufacturerLabel.Text = myBSource4.Current(StringResources.LookupString(1433155292))
                    ManufacturerLabel.Visible = True
                Else
                    Me.Enabled = False
                    Exit Sub
                End If
            Catch expVal As Exception
                Me.Enabled = False
                Exit Sub
            End Try
            myBSource4 = Nothing
            ' Only the two handled programming capabilities are accepted, and each sets its own
            ' family string and title. Any other value disables the control.
            Select Case _progCap
                Case DeviceProtocol.ProgCap.DCC_CV
                    _decoderFamily = StringResources.LookupString(1433157120)
                    TitleLabel.Text = StringResources.LookupString(1433180312)

                Case DeviceProtocol.ProgCap.SX2_PARAM
                    _decoderFamily = StringResources.LookupString(1433159302)
                    TitleLabel.Text = StringResources.LookupString(1433181255)

                Case Else
                    Me.Enabled = False
                    Exit Sub
            End Select
            ParamTypeLabel.Text = _decoderFamily
            ' Restricts the loco values to this address and the chosen decoder family, so family
            ' must be set first.
            LocoValueBindingSource.Filter = String.Format(StringResources.LookupString(1433181221), _address, _decoderFamily)
            ' Sorts on the ID field.
            With PageBinding
                ' The page rows are limited to this family and loco. An empty result disables the
                ' control instead of opening an empty editor.
                .Filter = String.Format(StringResources.LookupString(1433181186), _decoderFamily, _locoId.ToString)
                If .Count > 0 Then
                    ' Sorting and then MoveFirst makes Current the row with the lowest sort value,
                    ' and that value becomes the first entry loaded.
                    .Sort = StringResources.LookupString(1433156492)
                    .MoveFirst()
                    Dim CV As Integer = .Current(StringResources.LookupString(1433156492))
                    ' The tree is rebuilt before LoadEntry, so the entry loads against a tree that
                    ' matches the current filter.
                    RebuildTree()
                    LoadEntry(CV)
                Else
                    Me.Enabled = False
                    Exit Sub
                End If
            End With
            ' Removing before adding prevents duplicate handlers when LoadLocoData runs again.
            ' Attaching them last keeps them from firing while the data is being set up.
            RemoveHandler DepthUpDown.ValueChanged, AddressOf OnValueChanged
            RemoveHandler OptionsPanel.VisibleChanged, AddressOf UpdateBitVisibility
            AddHandler DepthUpDown.ValueChanged, AddressOf OnValueChanged
            AddHandler OptionsPanel.VisibleChanged, AddressOf UpdateBitVisibility
        Catch ex As Exception
            ' Both the full exception text and the message are logged. Unlike the inner failures,
            ' this path leaves the control enabled.
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
        End Try
    End Sub

    Public Function IsLoaded() As Boolean
        Return _isBusy
    End Function

    Private Sub OnTreeViewAfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        Dim node As TreeNode = NodeTree.SelectedNode
        ' In category mode, a top-level node is only a group. If it is expanded, selection moves
        ' to its first child, which raises AfterSelect again for that child.
        If CategoryRadioButton.Checked And node.Level = 0 Then
            If node.IsExpanded Then
                node = node.FirstNode
                If node IsNot Nothing Then
                    NodeTree.SelectedNode = node
                End If
            End If
        Else
            ' Takes four characters starting at the third character of the node tag as the entry
            ' number. A tag "XX0029" gives "0029", which becomes 29. Tags shorter or non-numeric
            ' in that range make CInt throw.
            _paramIndex = CInt(Mid(CStr(node.Tag), 3, 4))
            LoadEntry(_paramIndex)
        End If
    End Sub

End Class
