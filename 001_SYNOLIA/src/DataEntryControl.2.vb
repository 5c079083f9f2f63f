' Binds the control's binding sources to a decoder dataset once the parent form is shown, reads
' the connected decoder on a background worker, and turns what was read into filters and positions
' that pick the matching decoder type, name and slot rows. Load only hooks the form's Shown event,
' and the binding happens in OnFormShown. The start button resets the display, disables input and
' starts the load worker, whose result decides in OnWorkerCompleted between RefreshCvDisplay and a
' red failure message. The fields read back from the decoder (the CV bytes, capability masks, slot
' keys and values) are shared between the worker and the display code. RefreshCvDisplay depends on
' the property descriptor caches that OnFormShown builds, so it must not run before the form has
' been shown.
Imports System.ComponentModel

Partial Public NotInheritable Class DataEntryControl
    Inherits UserControl

#Region "Properties"

#End Region

    ''' <summary>
    ''' Only subscribes here. The real binding is deferred to OnFormShown, when the parent form
    ''' exists and is on screen.
    ''' </summary>
    Private Sub HookFormShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Me.ParentForm.Shown, AddressOf OnFormShown
    End Sub

    ''' <summary>
    ''' Order matters here: each BindingSource gets its DataSource before its DataMember, and
    ''' chained sources are bound after their parent. The descriptor caches are taken only after
    ''' every DataMember is set, so they describe the member rows rather than the dataset.
    ''' </summary>
    Private Sub OnFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' In the designer the existing dataset is kept, but everything below still runs against
        ' it.
        If Not Me.DesignMode Then
            SetDecoderData(DecoderDataSetModule.GetDecoderDataSet())
        End If
        ' Marks every loaded row as unchanged, so later edits, such as the flags RefreshCvDisplay
        ' sets on manufacturer rows, are the only pending changes.
        GetDecoderData().AcceptChanges()
        GetPageBindingSource().DataSource = GetDecoderData()
        ' The decoder source is chained to the page source, so its DataMember resolves against the
        ' page source's current row and its list follows that row.
        GetDecoderBindingSource().DataSource = GetPageBindingSource()
        ' Mono drops a relation DataMember set before its parent is bound (InitializeLayout): set it once the parent is.
        GetDecoderBindingSource().DataMember = StringResources.LookupString(1433156242)
        ParamGroupsBindingSource.DataSource = GetDecoderData()
        ParamDisplayTypesBindingSource.DataSource = GetDecoderData()
        ParamCommonNamesBindingSource.DataSource = GetDecoderData()
        ' The clean and spare sources form a further chain below the decoder source, so each one
        ' follows its parent's current item.
        GetCleanBindingSource().DataSource = GetDecoderBindingSource()
        GetSpareBindingSource().DataSource = GetCleanBindingSource()
        SUSIManufacturersBindingSource.DataSource = GetDecoderData()
        GetPageBindingSource().DataMember = StringResources.LookupString(1433156602)
        GetDecoderBindingSource().DataMember = StringResources.LookupString(1433156242)
        ParamGroupsBindingSource.DataMember = StringResources.LookupString(1433157095)
        ParamDisplayTypesBindingSource.DataMember = StringResources.LookupString(1433156936)
        ParamCommonNamesBindingSource.DataMember = StringResources.LookupString(1433156773)
        GetCleanBindingSource().DataMember = StringResources.LookupString(1433156430)
        GetSpareBindingSource().DataMember = StringResources.LookupString(1433156807)
        SUSIManufacturersBindingSource.DataMember = StringResources.LookupString(1433156602)
        ' This filter is removed temporarily in RefreshCvDisplay and then put back with the same
        ' string.
        SUSIManufacturersBindingSource.Filter = StringResources.LookupString(1433167460)
        ' Both adapters use Startup.QuotedInstallPath as their connection string before they fill
        ' the units and devices tables.
        GetArSource().GetConnection().ConnectionString = Startup.QuotedInstallPath
        GetArSource().Fill(GetBelrebexData().GetUnitsTable())
        GetDeviceSource().GetConnection().ConnectionString = Startup.QuotedInstallPath
        GetDeviceSource().Fill(GetBelrebexData().GetDevicesTable())
        ' These descriptor collections are later indexed by column name to build the
        ' PropertyDescriptor argument for BindingSource.Find.
        _bitTableProperties = GetPageBindingSource().CurrencyManager.GetItemProperties()
        _commonNameProperties = GetDecoderBindingSource().CurrencyManager.GetItemProperties()
        _bitKeys = GetBelrebexBindingSource().CurrencyManager.GetItemProperties()
        _bitDescriptors = GetMeBindingSource().CurrencyManager.GetItemProperties()
        ' The sort is applied after the DataMember, so it sorts the member rows.
        GetDecoderBindingSource().Sort = StringResources.LookupString(1433167101)
        DeviceProtocol.BelrebexDevice.AddLevelHandler(New DeviceProtocol.BelrebexDevice.IntValueCallback(AddressOf OnCounterChanged))
        ' From here on, every Position change on the decoder source, including those made in
        ' RefreshCvDisplay, raises OnModeChanged.
        AddHandler GetDecoderBindingSource().PositionChanged, AddressOf OnModeChanged
        UpdateStatusText()
        ' The data source is opened only at run time, and the FormClosing hook lets
        ' HandleParentClosing react when the form closes.
        If Not Me.DesignMode Then
            GetDataSource().Open()
            AddHandler Me.ParentForm.FormClosing, AddressOf HandleParentClosing
        End If
        ' Leaves the control in the same cleared state that the start button produces.
        ResetDisplay()
    End Sub

    ''' <summary>
    ''' Closes the data source that OnFormShown opened.
    ''' </summary>
    Private Sub CloseSession()
        GetDataSource().Close()
    End Sub

    ''' <summary>
    ''' The display is cleared and the controls disabled before the worker starts, so the background
    ''' read never overlaps user edits made through these controls.
    ''' </summary>
    Private Sub OnStartClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        _busy = False
        ResetDisplay()
        EnterBusyState()
        GetProgressIndicator().Value = 0
        GetStatusLabel().Text = StringResources.LookupString(1433167070)
        GetProgressLabel().Text = StringResources.LookupString(1433166596)
        ' RunWorkerAsync throws if the worker is still running. EnterBusyState has already
        ' disabled the controls that could start it again.
        GetLoadWorker().RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. The Boolean from ReadDecoderInfo travels
    ''' to OnWorkerCompleted through e.Result.
    ''' </summary>
    Private Sub OnWorkerDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        e.Result = ReadDecoderInfo(worker)
    End Sub

    ''' <summary>
    ''' Raised on the thread that started the worker, here the UI thread through the start button,
    ''' so controls can be updated directly.
    ''' </summary>
    Private Sub OnWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        _busy = False
        GetProgressIndicator().Value = 100
        GetProgressLabel().Text = StringResources.LookupString(1433167011)
        If e.Result = True Then
            RefreshCvDisplay()
            ' _busy was cleared at the top of this handler, so the refresh worker starts only if
            ' it has been set again in the meantime. Otherwise the controls are simply re-enabled.
            If _busy Then
                InitializeSession()
                GetRefreshWorker().RunWorkerAsync()
            Else
                ExitBusyState()
            End If
        Else
            ' On failure the partial results are discarded, input is re-enabled, and the status is
            ' shown in red. EnterBusyState resets that colour on the next start.
            ResetDisplay()
            ExitBusyState()
            GetStatusLabel().Text = StringResources.LookupString(1433167032)
            GetStatusLabel().StateCommon.ShortText.Color1 = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Returns the control to its empty state: it clears the loaded flag and the inputs, removes
    ''' the page and decoder filters, and positions the page source on the row whose key column
    ''' equals 0.
    ''' </summary>
    Private Sub ResetDisplay()
        _dataLoaded = False
        GetProgressIndicator().Value = 0
        GetStatusLabel().Text = StringResources.LookupString(1433145488)
        GetProgressLabel().Visible = False
        GetProgressLabel().Text = StringResources.LookupString(1433166596)
        GetInputTextOne().Text = String.Empty
        GetPageBindingSource().Filter = String.Empty
        GetDecoderBindingSource().Filter = String.Empty
        GetPageBindingSource().Position = GetPageBindingSource().Find(StringResources.LookupString(1433156550), 0)
        GetInputTextFour().Text = String.Empty
        GetInputTextThree().Text = String.Empty
        GetFieldLabelFive().Visible = False
        GetFieldLabelSix().Visible = False
        GetInputTextFour().Visible = False
        GetInputTextThree().Visible = False
        ' A bound of 2 gives three elements, indices 0 to 2, one per slot entry in the slot combo
        ' box. The new arrays start as all False or 0, which RefreshCvDisplay treats as unused
        ' slots.
        _cvChanged = New Boolean(2) {}
        _itemKeys = New Byte(2) {}
        _itemValues = New Byte(2) {}
        GetSlotComboBox().SelectedIndex = 0
        GetRegionCheckBox().Checked = False
        GetPrimaryComboBox().Items.Clear()
        GetOptionCheckBox().Checked = False
        GetOptionCheckBox().Visible = False
        GetValueNumeric().Value = 1
        GetAmLabel().Visible = True
        GetRegionComboBox().Visible = True
        ' Runs last, so the checklist is rebuilt from the already cleared state.
        RefreshChecklist()
    End Sub

    ''' <summary>
    ''' Copies the progress label's text colour onto the status label, undoing any red left from an
    ''' earlier failure, then disables every input and shows the progress label.
    ''' </summary>
    Private Sub EnterBusyState()
        _isBusy = True
        GetStatusLabel().StateCommon.ShortText.Color1 = GetProgressLabel().StateCommon.ShortText.Color1
        GetDetailsGroup().Enabled = False
        GetSummaryGroup().Enabled = False
        GetDataSource().Enabled = False
        GetClickButtonThree().Enabled = False
        GetActionButtonOne().Enabled = False
        GetClickButtonFour().Enabled = False
        GetClickButtonFive().Enabled = False
        GetClickButtonTwo().Enabled = False
        GetClickButtonOne().Enabled = False
        Me.Cursor = Cursors.WaitCursor
        GetProgressIndicator().Value = 0
        GetProgressLabel().Text = StringResources.LookupString(1433166596)
        GetProgressLabel().Visible = True
    End Sub

    ''' <summary>
    ''' Mirrors EnterBusyState but leaves the status text and colour alone, so a red failure message
    ''' stays visible after input is re-enabled.
    ''' </summary>
    Private Sub ExitBusyState()
        _isBusy = False
        GetDetailsGroup().Enabled = True
        GetSummaryGroup().Enabled = True
        GetDataSource().Enabled = True
        GetClickButtonThree().Enabled = True
        GetActionButtonOne().Enabled = True
        GetClickButtonFour().Enabled = True
        GetClickButtonFive().Enabled = True
        GetClickButtonTwo().Enabled = True
        GetClickButtonOne().Enabled = True
        Me.Cursor = Cursors.Default
        GetProgressLabel().Visible = False
    End Sub

    ''' <summary>
    ''' Builds three filter strings from the capability bits: typeFilter for the page source, and
    ''' commonFilters(0) and commonFilters(1) for the decoder source. It then selects the type row
    ''' from _cvHighByte, the name row from _cvLowByte or a default chosen by capability, marks the
    ''' slot manufacturer rows, and sets the result texts.
    ''' </summary>
    Private Sub RefreshCvDisplay()
        Dim hasFeatureB As Boolean
        Dim slotUsed(2) As Boolean
        Dim commonFilters(1) As String
        Dim nameFound As Boolean
        Dim i As Integer
        Dim typeFilter As String
        Dim typeFound As Boolean
        Dim versionText As String
        Dim index As Integer
        Dim hasFeatureA, hasEnhanced, hasParam, hasStandard, hasExtParam As Boolean
        Dim slotKeys(2) As Integer
        Dim slotNames(2) As String

        GetInputTextOne().Text = _lastReport
        typeFound = False
        nameFound = False
        ' Each flag is a bitwise AND of a mask with _defaultCap or _deviceSession. Each format
        ' string receives the flag as its argument.
        hasEnhanced = (_defaultCap And DeviceProtocol.ProgCap.SX1_ENHANCED) <> 0
        If hasEnhanced Then
            typeFilter = String.Format(StringResources.LookupString(1433167619), hasEnhanced)
            commonFilters(0) = String.Format(StringResources.LookupString(1433167848), hasEnhanced)
        Else
            typeFilter = String.Empty
            commonFilters(0) = String.Empty
        End If
        ' commonFilters(1) gets a term for every flag, whether True or False, while typeFilter and
        ' commonFilters(0) get terms only for flags that are set. With only the standard flag set,
        ' typeFilter and commonFilters(0) each hold one term, and commonFilters(1) holds five.
        commonFilters(1) = String.Format(StringResources.LookupString(1433167827), hasEnhanced)
        hasStandard = (_defaultCap And DeviceProtocol.ProgCap.SX1_STANDARD) <> 0
        If hasStandard Then
            ' The separator is added only when typeFilter already has a term, so the joined filter
            ' never starts with a separator.
            If Len(typeFilter) > 0 Then
                typeFilter &= StringResources.LookupString(1433167773)
            End If
            typeFilter &= String.Format(StringResources.LookupString(1433167761), hasStandard)
            If Not hasEnhanced Then
                commonFilters(0) = String.Format(StringResources.LookupString(1433167990), hasStandard)
            End If
        End If
        ' The Len check picks between a first-term format and a joining format, depending on
        ' whether earlier terms exist.
        If Len(commonFilters(1)) = 0 Then
            commonFilters(1) = String.Format(StringResources.LookupString(1433167905), hasStandard)
        Else
            commonFilters(1) &= String.Format(StringResources.LookupString(1433168107), hasStandard)
        End If

        hasParam = (_defaultCap And DeviceProtocol.ProgCap.SX2_PARAM) <> 0
        If hasParam Then
            If Len(typeFilter) > 0 Then
                typeFilter &= StringResources.LookupString(1433167773)
            End If
            typeFilter &= String.Format(StringResources.LookupString(1433168077), hasParam)
            If Len(commonFilters(0)) = 0 Then
                commonFilters(0) = String.Format(StringResources.LookupString(1433168083), hasParam)
            Else
                commonFilters(0) &= String.Format(StringResources.LookupString(1433168031), hasParam)
            End If
        End If
        If Len(commonFilters(1)) = 0 Then
            commonFilters(1) = String.Format(StringResources.LookupString(1433168227), hasParam)
        Else
            commonFilters(1) &= String.Format(StringResources.LookupString(1433168174), hasParam)
        End If

        ' Needs both the SX2_PARAM capability and a session bit, so hasExtParam True always
        ' implies hasParam True.
        hasExtParam = (_defaultCap And DeviceProtocol.ProgCap.SX2_PARAM) <> 0 And (_deviceSession And CType(131200UI, DeviceProtocol.DeviceInfo)) <> 0
        If hasExtParam Then
            If Len(typeFilter) > 0 Then
                typeFilter &= StringResources.LookupString(1433167773)
            End If
            typeFilter &= String.Format(StringResources.LookupString(1433168177), hasExtParam)
            If Len(commonFilters(0)) = 0 Then
                commonFilters(0) = String.Format(StringResources.LookupString(1433168151), hasExtParam)
            Else
                commonFilters(0) &= String.Format(StringResources.LookupString(1433168323), hasExtParam)
            End If
        End If
        If Len(commonFilters(1)) = 0 Then
            commonFilters(1) = String.Format(StringResources.LookupString(1433168295), hasExtParam)
        Else
            commonFilters(1) &= String.Format(StringResources.LookupString(1433168274), hasExtParam)
        End If

        ' This flag comes only from the session bits and adds no term to typeFilter.
        hasFeatureA = (_deviceSession And CType(112128UI, DeviceProtocol.DeviceInfo)) <> 0
        If hasFeatureA Then
            If Len(commonFilters(0)) = 0 Then
                commonFilters(0) = String.Format(StringResources.LookupString(1433168501), hasFeatureA)
            Else
                commonFilters(0) &= String.Format(StringResources.LookupString(1433168423), hasFeatureA)
            End If
        End If
        If Len(commonFilters(1)) = 0 Then
            commonFilters(1) = String.Format(StringResources.LookupString(1433168433), hasFeatureA)
        Else
            commonFilters(1) &= String.Format(StringResources.LookupString(1433168610), hasFeatureA)
        End If

        hasFeatureB = (_deviceSession And CType(72UI, DeviceProtocol.DeviceInfo)) <> 0
        If hasFeatureB Then
            If Len(typeFilter) > 0 Then
                typeFilter &= StringResources.LookupString(1433167773)
            End If
            typeFilter &= String.Format(StringResources.LookupString(1433168587), hasFeatureB)
            If Len(commonFilters(0)) = 0 Then
                commonFilters(0) = String.Format(StringResources.LookupString(1433168600), hasFeatureB)
            Else
                commonFilters(0) &= String.Format(StringResources.LookupString(1433168523), hasFeatureB)
            End If
        End If
        If Len(commonFilters(1)) = 0 Then
            commonFilters(1) = String.Format(StringResources.LookupString(1433168534), hasFeatureB)
        Else
            commonFilters(1) &= String.Format(StringResources.LookupString(1433168712), hasFeatureB)
        End If

        ' The same closing text is appended to each filter that received any term. Empty filters
        ' stay empty and later mean no filter.
        If Len(commonFilters(0)) > 0 Then
            commonFilters(0) &= StringResources.LookupString(1433168722)
        End If
        If Len(commonFilters(1)) > 0 Then
            commonFilters(1) &= StringResources.LookupString(1433168722)
        End If

        ' A low byte of 220 with a high byte of 131 or 97 has its high byte replaced by 53 before
        ' any lookup.
        If _cvLowByte = 220 And (_cvHighByte = 131 Or _cvHighByte = 97) Then
            _cvHighByte = 53
        End If

        Try
            With GetPageBindingSource()
                .Filter = typeFilter
                If _cvHighByte > 0 Then
                    ' Find searches only the rows left by typeFilter, so a high byte whose row
                    ' that filter excludes is treated as not found.
                    index = .Find(_bitTableProperties(StringResources.LookupString(1433156550)), _cvHighByte)
                    If index >= 0 Then
                        .Position = index
                        ' On success the page list is narrowed to the single matching key, which
                        ' also narrows the chained decoder source to that type's children.
                        .Filter = String.Format(StringResources.LookupString(1433167245), _cvHighByte)
                        typeFound = True
                    End If
                ElseIf hasEnhanced And Not (hasParam Or hasExtParam Or hasFeatureA) Then
                    _cvHighByte = 53
                ElseIf hasStandard And Not (hasParam Or hasExtParam Or hasFeatureA) Then
                    _cvHighByte = 131
                Else
                    _cvHighByte = 0
                End If
                ' Positions the page source on the row for the current high byte. That value is
                ' the default chosen above when none was read, or the unmatched byte otherwise, in
                ' which case Find yields -1.
                If Not typeFound Then
                    .Position = .Find(_bitTableProperties(StringResources.LookupString(1433156550)), _cvHighByte)
                End If
            End With
        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString())
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString())
        End Try

        ' The name lookup runs only after a type row was found and when a low byte was read.
        If typeFound AndAlso _cvLowByte > 0 Then
            Try
                With GetDecoderBindingSource()
                    ' Searches only the decoder rows that belong to the selected type, because the
                    ' decoder source follows the page source's current row.
                    index = .Find(_commonNameProperties(StringResources.LookupString(1433156091)), _cvLowByte)
                    If index >= 0 Then
                        .Position = index
                        .Filter = String.Format(StringResources.LookupString(1433168681), _cvLowByte)
                        nameFound = True
                    End If
                End With
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(ex.ToString())
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString())
            End Try
        End If

        ' Falls back on how many decoder rows pass commonFilters(1). With none, it uses
        ' commonFilters(0) and a capability default. With one, it combines both filters. With
        ' more, it combines them but keeps the capability default row.
        If Not nameFound Then
            Try
                With GetDecoderBindingSource()
                    .Filter = commonFilters(1)
                    Select Case .Count
                        Case 0
                            .Filter = commonFilters(0)
                            ' _capability picks which Boolean column marks the default row. For
                            ' SX2_PARAM, _decoderFamily 7 or 17, 3 or 6, and any other value each
                            ' pick a different column. For any other capability, index keeps its
                            ' previous value.
                            Select Case _capability
                                Case DeviceProtocol.ProgCap.DCC_CV
                                    index = .Find(_commonNameProperties(StringResources.LookupString(1433156055)), True)
                                Case DeviceProtocol.ProgCap.SX1_ENHANCED
                                    index = .Find(_commonNameProperties(StringResources.LookupString(1433155970)), True)
                                Case DeviceProtocol.ProgCap.SX1_STANDARD
                                    index = .Find(_commonNameProperties(StringResources.LookupString(1433156019)), True)
                                Case DeviceProtocol.ProgCap.SX2_PARAM
                                    If _decoderFamily = 7 Or _decoderFamily = 17 Then
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433156191)), True)
                                    ElseIf _decoderFamily = 3 Or _decoderFamily = 6 Then
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433156143)), True)
                                    Else
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433155985)), True)
                                    End If
                            End Select
                            If index >= 0 Then
                                .Position = index
                            End If
                        Case 1
                            If Len(commonFilters(0)) > 0 And Len(commonFilters(1)) > 0 Then
                                ' The two filters are joined with a connector only when both are
                                ' non-empty. Otherwise plain concatenation leaves whichever one is
                                ' non-empty.
                                .Filter = commonFilters(0) & StringResources.LookupString(1433168691) & commonFilters(1)
                            Else
                                .Filter = commonFilters(0) & commonFilters(1)
                            End If
                            ' Prefers a row whose column is False, and uses the capability default
                            ' only when no such row exists.
                            index = .Find(_commonNameProperties(StringResources.LookupString(1433147154)), False)
                            If index >= 0 Then
                                .Position = index
                            Else
                                Select Case _capability
                                    Case DeviceProtocol.ProgCap.DCC_CV
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433156055)), True)
                                    Case DeviceProtocol.ProgCap.SX1_ENHANCED
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433155970)), True)
                                    Case DeviceProtocol.ProgCap.SX1_STANDARD
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433156019)), True)
                                    Case DeviceProtocol.ProgCap.SX2_PARAM
                                        If _decoderFamily = 7 Or _decoderFamily = 17 Then
                                            index = .Find(_commonNameProperties(StringResources.LookupString(1433156191)), True)
                                        ElseIf _decoderFamily = 3 Or _decoderFamily = 6 Then
                                            index = .Find(_commonNameProperties(StringResources.LookupString(1433156143)), True)
                                        Else
                                            index = .Find(_commonNameProperties(StringResources.LookupString(1433155985)), True)
                                        End If
                                End Select
                                If index >= 0 Then
                                    .Position = index
                                End If
                            End If
                        Case Else
                            .Filter = commonFilters(0)
                            Select Case _capability
                                Case DeviceProtocol.ProgCap.DCC_CV
                                    index = .Find(_commonNameProperties(StringResources.LookupString(1433156055)), True)
                                Case DeviceProtocol.ProgCap.SX1_ENHANCED
                                    index = .Find(_commonNameProperties(StringResources.LookupString(1433155970)), True)
                                Case DeviceProtocol.ProgCap.SX1_STANDARD
                                    index = .Find(_commonNameProperties(StringResources.LookupString(1433156019)), True)
                                Case DeviceProtocol.ProgCap.SX2_PARAM
                                    If _decoderFamily = 7 Or _decoderFamily = 17 Then
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433156191)), True)
                                    ElseIf _decoderFamily = 3 Or _decoderFamily = 6 Then
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433156143)), True)
                                    Else
                                        index = .Find(_commonNameProperties(StringResources.LookupString(1433155985)), True)
                                    End If
                            End Select
                            ' The default row is held as an item object rather than an index,
                            ' because changing the filter renumbers the rows. IndexOf then returns
                            ' -1 if the combined filter excludes it.
                            Dim defaultRow As Object = Nothing
                            If index >= 0 Then
                                defaultRow = .Item(index)
                            End If
                            If Len(commonFilters(0)) > 0 And Len(commonFilters(1)) > 0 Then
                                .Filter = commonFilters(0) & StringResources.LookupString(1433168691) & commonFilters(1)
                            Else
                                .Filter = commonFilters(0) & commonFilters(1)
                            End If
                            ' If no default row was found, index is still the -1 from Find, so
                            ' Position is left unchanged.
                            If defaultRow IsNot Nothing Then
                                index = .IndexOf(defaultRow)
                            End If
                            If index >= 0 Then
                                .Position = index
                            End If
                    End Select
                End With
            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(ex.ToString())
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString())
            End Try
        End If

        GetInputTextFour().Text = CStr(_cvLowByte)
        ' Example: with _baseValue 3 and _extraValue 5, the text is 3, then the separator, then 5
        ' formatted with the resource format. With _extraValue 0 it is just 3.
        If _extraValue > 0 Then
            versionText = CStr(_baseValue) & StringResources.LookupString(1433170903) & _extraValue.ToString(StringResources.LookupString(1433167469))
        Else
            versionText = CStr(_baseValue)
        End If
        GetInputTextThree().Text = versionText
        GetFieldLabelFive().Visible = True
        GetFieldLabelSix().Visible = True
        GetInputTextFour().Visible = True
        GetInputTextThree().Visible = True

        ' A slot key of 0 means the slot is unused.
        For i = 0 To 2
            If _itemKeys(i) > 0 Then
                slotKeys(i) = _itemKeys(i)
                slotUsed(i) = True
            Else
                slotKeys(i) = 0
                slotUsed(i) = False
            End If
        Next

        With SUSIManufacturersBindingSource
            ' The filter is dropped so Find can reach every manufacturer row. Each used slot's row
            ' then has its flag column set True, so it passes the filter restored below.
            .RemoveFilter()
            For i = 0 To 2
                If slotUsed(i) Then
                    index = .Find(_bitTableProperties(StringResources.LookupString(1433156550)), slotKeys(i))
                    If index >= 0 Then
                        ' The write happens only when the flag is not yet True, so rows already
                        ' flagged get no new edit.
                        If Not CBool(.Item(index)(StringResources.LookupString(1433156134))) Then
                            .Item(index)(StringResources.LookupString(1433156134)) = True
                        End If
                    Else
                        ' An unknown key falls back to the row with key 0, and the slot key is
                        ' reset to 0, so the slot shows that row's name.
                        index = .Find(_bitTableProperties(StringResources.LookupString(1433156550)), 0)
                        slotKeys(i) = 0
                    End If
                    slotNames(i) = CStr(.Item(index)(StringResources.LookupString(1433155292)))
                End If
            Next
            ' EndEdit commits the flag edits and Refresh pushes them to bound controls before the
            ' original filter is applied again.
            .EndEdit()
            .CurrencyManager.Refresh()
            .Filter = StringResources.LookupString(1433167460)
        End With

        ' Selects the first slot. If that slot is used, the check box is ticked, the manufacturer
        ' source is positioned on its key, and the slot's stored value is shown.
        GetSlotComboBox().SelectedIndex = 0
        If slotUsed(0) Then
            GetRegionCheckBox().Checked = True
            index = SUSIManufacturersBindingSource.Find(StringResources.LookupString(1433156550), slotKeys(0))
            If index >= 0 Then
                SUSIManufacturersBindingSource.Position = index
            End If
            GetSlotValueText().Text = CStr(_itemValues(0))
        End If

        For i = 0 To 2
            If slotUsed(i) Then
                ' Item text is the prefix, the 1-based slot number and, for used slots, a
                ' separator and the manufacturer name. For example, i equal to 1 is labelled with
                ' 2.
                GetSlotComboBox().Items(i) = StringResources.LookupString(1433167474) & CStr(i + 1) & StringResources.LookupString(1433161004) & slotNames(i)
            Else
                GetSlotComboBox().Items(i) = StringResources.LookupString(1433167474) & CStr(i + 1)
            End If
        Next

        ' Set before ApplyDecoderDefaults, so the loaded state is already in effect during that
        ' call.
        _dataLoaded = True
        ApplyDecoderDefaults()
        ' nameFound can only be True when typeFound is True. A found type without a name, or no
        ' type at all, gets its own message in red.
        If typeFound And nameFound Then
            GetStatusLabel().Text = StringResources.LookupString(1433168648)
        ElseIf typeFound Then
            GetStatusLabel().Text = StringResources.LookupString(1433186930)
            GetStatusLabel().StateCommon.ShortText.Color1 = Color.Red
        Else
            GetStatusLabel().Text = StringResources.LookupString(1433186875)
            GetStatusLabel().StateCommon.ShortText.Color1 = Color.Red
        End If
    End Sub

End Class
