' A user control that loads the configuration of one parameter index from a decoder data set and
' shows it. LoadRecord is the entry point: it stores the index and then calls BindDataSources,
' which connects a chain of BindingSources to a fresh data set. BindDataSources then finds rows
' one after another, and each lookup uses values read from the row found before it. At the end it
' shows the first block of the matching channel rows. Any failed lookup disables the whole control
' and ends binding early. Afterwards, selecting a tree node shows the block named in that node's
' tag.
Partial Public NotInheritable Class ChannelConfigPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents belrebexDataAdapterManager As TableAdapterManager3
    Friend WithEvents locoValueAdapter As LocoValueAdapter
    Friend WithEvents locoValueBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents typeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents manufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents legacySxLabelExt As System.Windows.Forms.Label
    Friend WithEvents legacySxLabel As System.Windows.Forms.Label
    Friend WithEvents activationPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kryptonWrapLabel5 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents kryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents kryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonWrapLabel4 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents kryptonWrapLabel3 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents kryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents kryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonRadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton8 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents kryptonRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents legacySxLabelExtDesc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents locoSelector As DashboardPanel
    Friend WithEvents powerButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents showManualButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents opmodeNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents opmodeNamesAdapter As DataAdapterHost
    Friend WithEvents addressLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents opmodeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ''' <summary>
    ''' Set by the first LoadRecord call and never reset here, so the control keeps its callback
    ''' registration for its whole lifetime however many records are loaded.
    ''' </summary>
    Private _levelHandlerAdded As Boolean

    ''' <summary>
    ''' The index must be stored first, because BindDataSources and locoSelector both read
    ''' _currentParamIndex. LoadRecord runs to its end even when BindDataSources has disabled the
    ''' control and exited early.
    ''' </summary>
    Public Sub LoadRecord(index As Integer)
        _currentParamIndex = index
        ' CByte rounds the level and accepts only 0 to 255. A level such as 300 raises an
        ' OverflowException here, before any binding is attempted.
        _dataBytes(1) = CByte(_deviceSettings.GetLevel(_currentParamIndex))
        BindDataSources()
        locoSelector.BindToValue(_currentParamIndex)
        ' A level handler is registered on the first call to LoadRecord only.
        If Not _levelHandlerAdded Then
            DeviceProtocol.BelrebexDevice.AddLevelHandler(New DeviceProtocol.BelrebexDevice.IntValueCallback(AddressOf HandleInvalidate))
            _levelHandlerAdded = True
        End If
        UpdateActionButtonText()
        LoadFileName()

    End Sub

    ''' <summary>
    ''' Chooses between two resource strings for the power button based on _displayToggle.evm(). It
    ''' does nothing while the control is hosted in the designer.
    ''' </summary>
    Private Sub UpdateActionButtonText()

        If Not Me.DesignMode Then
            If _displayToggle.evm() Then
                powerButton.Text = StringResources.LookupString(1433171775)
            Else
                powerButton.Text = StringResources.LookupString(1433171035)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binding happens in a fixed order: data set, connection strings, DataSource chain,
    ''' DataMember, filters, then property descriptors. After that, several Find steps each depend
    ''' on values captured by the previous one. Row lookups that fail disable the control.
    ''' Exceptions that escape to the outer catch are only logged, and the control stays enabled.
    ''' </summary>
    Private Sub BindDataSources()

        Dim position As Integer

        Try
            ' Set the initialize parameters
            GetPortLabel().Text = String.Empty
            SetDecoderData(DecoderDataSetModule.GetDecoderDataSet())
            ' AcceptChanges marks every row in the newly obtained data set as unchanged, so it
            ' starts with no pending edits.
            GetDecoderData().AcceptChanges()
            ' All three adapters get the same quoted install path as their connection string.
            GetDeviceProfile().bao().ConnectionString = Startup.QuotedInstallPath
            locoValueAdapter.cbg().ConnectionString = Startup.QuotedInstallPath
            opmodeNamesAdapter.gdz().ConnectionString = Startup.QuotedInstallPath

            GetDeviceProfile().__ne248176b7034a9362d75b6cf(__n99fda0a0495f2564efce2a3a().msn())
            locoValueAdapter.__nf1d8fb25f9af4d1ca9af8999(__n99fda0a0495f2564efce2a3a().mso())
            opmodeNamesAdapter.__n6ac6c716f2e4ddd12384afe6(__n99fda0a0495f2564efce2a3a().msc())

            GetDeviceBindings().DataSource = GetDecoderData()
            __ncc8fefa54a8edaeb73d8dd60().DataSource = GetDecoderData()
            GetScheduleBindings().DataSource = GetDecoderData()
            GetLogBindings().DataSource = GetDecoderData()

            GetUserBindings().DataSource = GetDecoderData()
            ' Channel bindings sit on top of another BindingSource, and alarm and selection
            ' bindings sit on channel bindings. Each child therefore lists rows of its DataMember
            ' relative to its parent's current row.
            GetChannelBindings().DataSource = __ncc8fefa54a8edaeb73d8dd60()

            GetAlarmBindings().DataSource = GetChannelBindings()
            GetSelectionBindings().DataSource = GetChannelBindings()

            GetDeviceBindings().DataMember = StringResources.LookupString(1433156602)
            __ncc8fefa54a8edaeb73d8dd60().DataMember = StringResources.LookupString(1433147087)
            GetScheduleBindings().DataMember = StringResources.LookupString(1433157095)
            GetLogBindings().DataMember = StringResources.LookupString(1433156936)
            GetUserBindings().DataMember = StringResources.LookupString(1433156773)
            GetChannelBindings().DataMember = StringResources.LookupString(1433156430)
            GetAlarmBindings().DataMember = StringResources.LookupString(1433156807)
            ' Alarm and selection use the same DataMember, so they list the same rows but keep
            ' separate positions.
            GetSelectionBindings().DataMember = StringResources.LookupString(1433156807)


            ' Both True arguments are formatted as the text "True" inside the filter expression.
            GetDeviceBindings().Filter = String.Format(StringResources.LookupString(1433202793), True, True)

            __ncc8fefa54a8edaeb73d8dd60().Filter = String.Format(StringResources.LookupString(1433202793), True, True)

            GetChannelBindings().Filter = String.Format(StringResources.LookupString(1433174898), StringResources.LookupString(1433156043))
            GetChannelBindings().Sort = StringResources.LookupString(1433156492)

            ' Descriptors are read only after DataSource and DataMember are set, because they
            ' describe the columns of the resulting list. Later Find calls look up columns by name
            ' through these collections.
            _paramProperties = GetDeviceBindings().CurrencyManager.GetItemProperties()
            _bitProperties = __ncc8fefa54a8edaeb73d8dd60().CurrencyManager.GetItemProperties()
            _groupProperties = GetChannelBindings().CurrencyManager.GetItemProperties()
            _addressDescriptors = GetAlarmBindings().CurrencyManager.GetItemProperties()
            _entryKeyDescriptors = locoValueBindingSource.CurrencyManager.GetItemProperties()
            _nameProperties = opmodeNamesBindingSource.CurrencyManager.GetItemProperties()
            _displayProperties = GetScheduleBindings().CurrencyManager.GetItemProperties()

            Dim nameBindings As System.Windows.Forms.BindingSource = opmodeNamesBindingSource
            ' Errors while locating the name row are swallowed, and a miss leaves the position
            ' where it was. Neither case stops binding.
            Try
                position = nameBindings.Find(_nameProperties(StringResources.LookupString(1433148666)), _deviceSettings.GetGroup(_currentParamIndex))
                If position >= 0 Then

                    nameBindings.Position = position

                End If

            Catch ex As Exception
            End Try


            ' The label shows the index when the level is 0 and the level otherwise. For example,
            ' index 5 with level 0 shows "5", and index 5 with level 12 shows "12".
            If _deviceSettings.GetLevel(_currentParamIndex) = 0 Then

                addressLabel.Text = CStr(_currentParamIndex)
            Else
                addressLabel.Text = CStr(_deviceSettings.GetLevel(_currentParamIndex))
            End If


            ' This lookup starts the chain. It finds the row whose key column equals the current
            ' index and reads a Guid and an integer from it. _sessionId and _retryCount then drive
            ' the next lookups and filters.
            Dim belrebexBindings As System.Windows.Forms.BindingSource = GetBelrebexBindings()
            Try
                _valueProperties = belrebexBindings.CurrencyManager.GetItemProperties()
                position = belrebexBindings.Find(_valueProperties(StringResources.LookupString(1433146161)), _currentParamIndex)

                If position >= 0 Then
                    belrebexBindings.Position = position
                    _sessionId = CType(belrebexBindings.Current(StringResources.LookupString(1433167307)), Guid)
                    _retryCount = CInt(belrebexBindings.Current(StringResources.LookupString(1433143339)))
                Else
                    ' Disabling and exiting also skips the tree rebuild and the handler wiring at
                    ' the end of this method.
                    Me.Enabled = False
                    Exit Sub
                End If

            Catch ex As Exception
                Me.Enabled = False
                Exit Sub
            End Try


            Dim bitBindings As System.Windows.Forms.BindingSource = __ncc8fefa54a8edaeb73d8dd60()

            Try

                ' The filter is applied before Find, so Find searches only the rows that match
                ' _retryCount and returns a position within that filtered view.
                bitBindings.Filter = String.Format(StringResources.LookupString(1433181282), _retryCount)
                position = bitBindings.Find(_bitProperties(StringResources.LookupString(1433147032)), _sessionId)

                If position >= 0 Then
                    bitBindings.Position = position
                    typeLabel.Text = CStr(bitBindings.Current(StringResources.LookupString(1433155292)))
                    typeLabel.Visible = True

                Else
                    Me.Enabled = False
                    Exit Sub
                End If

            Catch ex As Exception
                Me.Enabled = False
                Exit Sub
            End Try


            Dim deviceBindings As System.Windows.Forms.BindingSource = GetDeviceBindings()

            Try
                ' The same integer read from the first row selects the device row whose text fills
                ' manufacturerLabel.
                position = deviceBindings.Find(_paramProperties(StringResources.LookupString(1433156550)), _retryCount)

                If position >= 0 Then
                    deviceBindings.Position = position
                    manufacturerLabel.Text = CStr(deviceBindings.Current(StringResources.LookupString(1433155292)))
                    manufacturerLabel.Visible = True

                Else
                    Me.Enabled = False
                    Exit Sub
                End If

            Catch ex As Exception
                Me.Enabled = False
                Exit Sub
            End Try

            ' Limits the value rows to the current index.
            locoValueBindingSource.Filter = String.Format(StringResources.LookupString(1433181221), _currentParamIndex, StringResources.LookupString(1433156043))

            Dim channelBindings As System.Windows.Forms.BindingSource = GetChannelBindings()

            ' Restricts the channel rows to those tied to the current _sessionId.
            channelBindings.Filter = String.Format(StringResources.LookupString(1433202754), StringResources.LookupString(1433156043), StringResources.LookupString(1433174098), StringResources.LookupString(1433174049), _sessionId.ToString())
            If channelBindings.Count > 0 Then

                ' Sorting before MoveFirst makes blockIndex come from the first row in sorted
                ' order rather than storage order.
                channelBindings.Sort = StringResources.LookupString(1433156492)

                channelBindings.MoveFirst()

                Dim blockIndex As Integer = CInt(channelBindings.Current(StringResources.LookupString(1433156492)))
                ' The tree is rebuilt before the block is shown.
                RebuildTree()
                ShowBlock(blockIndex)
            Else
                ' No matching channel rows means there is no block to show, so the control is
                ' disabled.
                Me.Enabled = False
                Exit Sub
            End If

            ' Removing each handler before adding it keeps exactly one subscription when
            ' BindDataSources runs for several records. RemoveHandler does nothing if the handler
            ' was not attached.
            RemoveHandler GetBaudRateBox().ValueChanged, AddressOf OnValueChanged
            RemoveHandler GetTopPanel().VisibleChanged, AddressOf UpdateLevelVisibility
            AddHandler GetBaudRateBox().ValueChanged, AddressOf OnValueChanged
            AddHandler GetTopPanel().VisibleChanged, AddressOf UpdateLevelVisibility
        Catch ex As Exception
            ' Both the full exception text and its message are written to the log file.
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' In simple mode, selecting an expanded top-level node moves the selection to its first child,
    ''' and the tree reports that as a new selection. A collapsed top-level node in simple mode does
    ''' nothing. In every other case the block address is parsed from the node tag and shown.
    ''' </summary>
    Private Sub OnTreeNodeSelected(sender As Object, e As System.Windows.Forms.TreeViewEventArgs)

        Dim node As System.Windows.Forms.TreeNode = GetNodeTree().SelectedNode

        If GetSimpleModeRadio().Checked And node.Level = 0 Then

            If node.IsExpanded Then
                node = node.FirstNode

                If node IsNot Nothing Then
                    GetNodeTree().SelectedNode = CType(node, TreeNode)
                End If

            End If
        Else
            ' Mid is 1-based, so it takes four characters starting at the third. A tag "ID1024"
            ' yields "1024", and the address becomes 1024. A tag without digits there makes CInt
            ' throw.
            _currentAddress = CInt(Mid(CStr(node.Tag), 3, 4))
            ShowBlock(_currentAddress)
        End If

    End Sub

End Class
