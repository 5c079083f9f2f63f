' Fills a dataset of lookup tables, links a chain of binding sources to it, reads a device on a
' background worker, and then uses the values read to select matching rows in those sources.
' InitializeBindings runs once to wire the data and ends in ResetView. A load runs BeginLoad, then
' EnterBusyState, then the worker (LoadInBackground), then WorkerCompleted, which calls either
' ApplyFilters or ResetView with ResetSelection, and then ExitBusyState. ApplyFilters turns the
' capability and hardware bit flags into filter expressions and finds rows with the property
' descriptors captured in InitializeBindings. It reads and updates shared fields such as
' ParamRegister, ParamStatus, KeyBytes, ValueBytes and _isBusy.
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class CapabilityPickerPanel
    Inherits System.Windows.Forms.UserControl

#Region "Oggetti, properties, costanti, enumerazioni e variabili"


#End Region
#Region "Metodi"

    ''' <summary>
    ''' Esegue l'assegnazione delle risorse e impostazione delle condizioni di base
    ''' </summary>
    Private Sub InitializeBindings()
        ' The dataset is replaced first and AcceptChanges marks all its rows unchanged, so the
        ' flag edits that ApplyFilters makes later are tracked from this point.
        SetDecoderData(DecoderDataSetModule.GetDecoderDataSet())
        GetDecoderData().AcceptChanges()
        ' Each adapter gets its connection string before its Fill call; the three fills load
        ' separate tables of the device dataset and do not depend on one another.
        GetDataLoader().GetConnection().ConnectionString = Startup.QuotedInstallPath
        GetDataLoader().Fill(GetDeviceData().GetLoaderTable())
        GetConfigModel().GetConnection().ConnectionString = Startup.QuotedInstallPath
        GetConfigModel().Fill(GetDeviceData().GetConfigTable())
        GetColorInfo().GetConnection().ConnectionString = Startup.QuotedInstallPath
        GetColorInfo().Fill(GetDeviceData().GetColorTable())

        ' Assegna le risorse
        GetDecoderBindingSource().DataSource = GetDecoderData()
        ' The range source takes the decoder binding source as its data source, so its DataMember
        ' is resolved against the current decoder row, forming a master-detail chain; unit hangs
        ' off range and type off unit in the same way. The other sources bind straight to the
        ' dataset.
        GetRangeBindingSource().DataSource = GetDecoderBindingSource()
        GetPresetSourceBindingSource().DataSource = GetDecoderData()
        GetExtraBindingSource().DataSource = GetDecoderData()
        GetChannelBindingSource().DataSource = GetDecoderData()
        GetUnitBindingSource().DataSource = GetRangeBindingSource()
        GetTypeBindingSource().DataSource = GetUnitBindingSource()
        GetListBindingSource().DataSource = GetDecoderData()

        ' DataMember is assigned only after every DataSource is set, because chained members are
        ' resolved through their parent. The decoder and list sources use the same member, so they
        ' show the same table with separate filters and positions.
        GetDecoderBindingSource().DataMember = StringResources.LookupString(1433156602)
        GetRangeBindingSource().DataMember = StringResources.LookupString(1433156242)
        GetPresetSourceBindingSource().DataMember = StringResources.LookupString(1433157095)
        GetExtraBindingSource().DataMember = StringResources.LookupString(1433156936)
        GetChannelBindingSource().DataMember = StringResources.LookupString(1433156773)
        GetUnitBindingSource().DataMember = StringResources.LookupString(1433156430)
        GetTypeBindingSource().DataMember = StringResources.LookupString(1433156807)
        GetListBindingSource().DataMember = StringResources.LookupString(1433156602)

        ' These descriptor collections are read once here and reused by every
        ' Find(PropertyDescriptor, key) call in ApplyFilters. Each one reflects whatever its
        ' source is bound to at this moment.
        _listProperties = GetDecoderBindingSource().CurrencyManager.GetItemProperties()
        _manufacturerProperties = GetRangeBindingSource().CurrencyManager.GetItemProperties()
        _descriptorsByKey = GetFilterBindingSource().CurrencyManager.GetItemProperties()
        _decoderProperties = GetSourceBindingSource().CurrencyManager.GetItemProperties()
        _lookupProps = GetPresetBindingSource().CurrencyManager.GetItemProperties()

        ' The sort is set before the handler is attached. From then on, every move of the current
        ' range row, including the moves ApplyFilters makes, calls OnShownRefresh.
        GetRangeBindingSource().Sort = StringResources.LookupString(1433167101)
        AddHandler GetRangeBindingSource().PositionChanged, AddressOf OnShownRefresh

        ' Leaves the controls, filters and slot arrays in their initial state before any device
        ' read.
        ResetView()

    End Sub


    ''' <summary>
    ''' Locks the UI before RunWorkerAsync, which raises InvalidOperationException if the worker is
    ''' already running.
    ''' </summary>
    Private Sub BeginLoad(ByVal sender As Object, ByVal e As EventArgs)

        ' EnterBusyState disables the action buttons and details group, so no other operation can
        ' start until WorkerCompleted calls ExitBusyState.
        EnterBusyState()

        DirectCast(GetProgressBar(), AC.StdControls.Toolkit.Common.ProgressBar).Value = 0
        GetStatusLabel().Text = StringResources.LookupString(1433167070)
        GetTitleLabel().Text = StringResources.LookupString(1433166596)

        GetWorker().RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no control. The value returned by ReadDeviceData goes
    ''' into e.Result for WorkerCompleted to read.
    ''' </summary>
    Private Sub LoadInBackground(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        e.Result = ReadDeviceData(worker)
    End Sub

    ''' <summary>
    ''' Conclude la simulazione
    ''' </summary>
    Private Sub WorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)

        ' e.Result holds whatever ReadDeviceData returned. True leads to filtering; any other
        ' value takes the reset path and shows the failure status in red.
        If e.Result = True Then

            ' Filtering runs while the controls are still disabled, and it may itself reset the
            ' view and exit early if the user rejects a mismatch.
            ApplyFilters()

            ExitBusyState()

            DirectCast(GetProgressBar(), AC.StdControls.Toolkit.Common.ProgressBar).Value = 100
            GetTitleLabel().Text = StringResources.LookupString(1433167011)

        Else
            ' Failure path: the view and selection are cleared first, and only then is the red
            ' error text written, so ResetView does not overwrite it.
            ResetView()
            ResetSelection()

            ExitBusyState()

            DirectCast(GetProgressBar(), AC.StdControls.Toolkit.Common.ProgressBar).Value = 100
            GetTitleLabel().Text = StringResources.LookupString(1433167011)

            GetStatusLabel().Text = StringResources.LookupString(1433167032)
            GetStatusLabel().StateCommon.ShortText.Color1 = Color.Red

        End If

    End Sub

    ''' <summary>
    ''' Ripulisce le variabili per iniziare una nuova ricerca
    ''' </summary>
    Private Sub ResetView()
        ' Clears the field directly, not through the IsBusy property that EnterBusyState and
        ' ExitBusyState use; ApplyFilters sets the same field back to True.
        Me._isBusy = False

        DirectCast(GetProgressBar(), AC.StdControls.Toolkit.Common.ProgressBar).Value = 0
        GetStatusLabel().Text = StringResources.LookupString(1433145488)
        ' Copies the title label colour so that any red left by a failed read or a doubtful result
        ' is removed.
        GetStatusLabel().StateCommon.ShortText.Color1 = GetTitleLabel().StateCommon.ShortText.Color1
        DirectCast(GetTitleLabel(), Control).Visible = False
        GetTitleLabel().Text = StringResources.LookupString(1433166596)

        GetNameBox().Text = String.Empty

        ' Both filters are removed before repositioning, so the Find below searches the whole
        ' decoder table.
        GetDecoderBindingSource().RemoveFilter()
        GetRangeBindingSource().RemoveFilter()

        ' Moves the decoder source to the row whose key column equals 0, the same row ApplyFilters
        ' uses as the fallback register.
        GetDecoderBindingSource().Position = GetDecoderBindingSource().Find(StringResources.LookupString(1433156550), 0)

        GetStatusValueBox().Text = String.Empty
        GetTagValueBox().Text = String.Empty

        ' ReDim (2) creates three zeroed elements, indices 0 to 2, matching the three slot loops
        ' and the three channel combo items in ApplyFilters.
        ReDim _slotEnabled(2)
        ReDim KeyBytes(2)
        ReDim ValueBytes(2)

        ' Needs at least one item in the channel combo; ApplyFilters later overwrites items 0 to
        ' 2, so the combo must hold three.
        GetChannelCombo().SelectedIndex = 0
        GetEnableCheck().Checked = False
        GetUnitCombo().Items.Clear()
        GetAutoCheck().Checked = False
        DirectCast(GetAutoCheck(), Control).Visible = False
        GetCountUpDown().Value = 1
        DirectCast(GetLabel8(), Control).Visible = True
        DirectCast(GetTypeCombo(), Control).Visible = True

        ' Called last so the list is rebuilt from the state cleared above.
        Call RebuildItemList()

    End Sub

    ''' <summary>
    ''' Disattiva i controlli e predispone la procedura alle operazioni automatizzate
    ''' </summary>
    Private Sub EnterBusyState()
        ' Sets the property, while ResetView and ApplyFilters write the _isBusy field directly.
        IsBusy = True
        GetStatusLabel().StateCommon.ShortText.Color1 = GetTitleLabel().StateCommon.ShortText.Color1
        DirectCast(GetDetailsGroup(), Control).Enabled = False
        DirectCast(GetDeleteButton(), Control).Enabled = False
        DirectCast(GetThirdButton(), Control).Enabled = False
        DirectCast(GetFirstButton(), Control).Enabled = False
        DirectCast(GetFourthButton(), Control).Enabled = False
        DirectCast(GetSecondButton(), Control).Enabled = False
        DirectCast(GetApplyButton(), Control).Enabled = False
        DirectCast(GetResetButton(), Control).Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The colour is matched on both the Krypton state colour and ForeColor, because
        ' ApplyFilters later marks status through ForeColor.
        DirectCast(GetStatusLabel(), VisualSimpleBase).ForeColor = DirectCast(GetTitleLabel(), VisualSimpleBase).ForeColor
        GetTitleLabel().Text = StringResources.LookupString(1433166596)
        DirectCast(GetTitleLabel(), Control).Visible = True

    End Sub

    ''' <summary>
    ''' Riabilita i controlli sulla procedura
    ''' </summary>
    Private Sub ExitBusyState()
        ' The status label colour is left as is, so red text from a failed read stays visible
        ' after the controls are enabled again.
        IsBusy = False
        DirectCast(GetDetailsGroup(), Control).Enabled = True
        DirectCast(GetDeleteButton(), Control).Enabled = True
        DirectCast(GetThirdButton(), Control).Enabled = True
        DirectCast(GetFirstButton(), Control).Enabled = True
        DirectCast(GetFourthButton(), Control).Enabled = True
        DirectCast(GetSecondButton(), Control).Enabled = True
        DirectCast(GetApplyButton(), Control).Enabled = True
        DirectCast(GetResetButton(), Control).Enabled = True
        Me.Cursor = Cursors.Default
        DirectCast(GetTitleLabel(), Control).Visible = False

    End Sub

    ''' <summary>
    ''' Continua con la specifica decodifica della locomotiva fisica, per trovare il TipoDecoder specifico
    ''' </summary>
    Private Sub ApplyFilters()
        ' Decides whether the device header matches, builds one decoder filter and two range
        ' filters from the flag bits, and selects the decoder row. It then selects a range row,
        ' fills the three register slots, and writes the status text.
        Dim hasDcc As Boolean
        Dim slotUsed(2) As Boolean
        Dim rangeFilters(1) As String
        Dim rangeFound As Boolean
        Dim index As Integer
        Dim headerMatches As Boolean
        Dim decoderFilter As String
        Dim decoderFound As Boolean
        Dim position As Integer

        Dim hasGeneric As Boolean
        Dim hasSx1Enhanced As Boolean
        Dim hasSx2Param As Boolean
        Dim hasSx1Standard As Boolean
        Dim hasSx2Dcc As Boolean

        Dim slotValues(2) As Integer
        Dim slotNames(2) As String

        ' Procedura di verifica riconoscimento del tipo di progetto
        headerMatches = False


        ' The request field compared with NumericValue depends on ModeCode: Status for modes 2, 5,
        ' 9, 12 and 15, and Address for every other mode.
        Select Case ModeCode
            Case 2, 5, 9, 12, 15
                If DeviceRequest.Status = NumericValue Then
                    headerMatches = True
                End If

            Case Else
                If DeviceRequest.Address = NumericValue Then
                    headerMatches = True
                End If

        End Select

        ' Aggiustamento dati Nome Numerazione (per definizione progetto generico)
        If headerMatches Then
            ' Only reached after the numeric check passes. An empty ResultText takes the device
            ' message and counts as a match, an equal text matches, and any other text is a
            ' mismatch.
            Select Case ResultText
                Case DeviceRequest.Message
                    headerMatches = True
                Case String.Empty
                    ResultText = DeviceRequest.Message
                    headerMatches = True
                Case Else
                    headerMatches = False
            End Select
        End If

        If Not headerMatches Then

            ' On a mismatch the user decides: Yes keeps ResultText and carries on, while No resets
            ' the view and selection and leaves without filtering.
            Select Case MsgBox(StringResources.LookupString(1433167516), MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, StringResources.LookupString(1433172829))
                Case MsgBoxResult.Yes
                    GetNameBox().Text = ResultText
                Case MsgBoxResult.No
                    Call Me.ResetView()
                    Call Me.ResetSelection()
                    Exit Sub
            End Select

        Else
            GetNameBox().Text = ResultText

        End If

        decoderFound = False
        rangeFound = False


        ' Definizione addizionali dello SX1
        hasSx1Enhanced = (Me.DeviceCap And DeviceProtocol.ProgCap.SX1_ENHANCED) <> 0

        If hasSx1Enhanced Then
            decoderFilter = String.Format(StringResources.LookupString(1433167619), hasSx1Enhanced)
            rangeFilters(0) = String.Format(StringResources.LookupString(1433167848), hasSx1Enhanced)
        Else
            decoderFilter = String.Empty
            rangeFilters(0) = String.Empty
        End If

        rangeFilters(1) = String.Format(StringResources.LookupString(1433167827), hasSx1Enhanced)


        ' Definizione addizionali dello SX1_STANDARD
        hasSx1Standard = (Me.DeviceCap And DeviceProtocol.ProgCap.SX1_STANDARD) <> 0

        If hasSx1Standard Then
            ' Terms in decoderFilter are joined with the separator string only when something is
            ' already there, so the filter never starts with a separator.
            If Len(decoderFilter) > 0 Then
                decoderFilter &= StringResources.LookupString(1433167773)
            End If
            decoderFilter &= String.Format(StringResources.LookupString(1433167761), hasSx1Standard)

            ' The standard range term is used only without the enhanced flag. Both flags can still
            ' add terms to decoderFilter.
            If Not hasSx1Enhanced Then
                rangeFilters(0) = String.Format(StringResources.LookupString(1433167990), hasSx1Standard)
            End If
        End If

        ' rangeFilters(1) uses one format for its first term and a different one when appending,
        ' and the same pattern repeats for each later flag.
        If Len(rangeFilters(1)) = 0 Then
            rangeFilters(1) = String.Format(StringResources.LookupString(1433167905), hasSx1Standard)
        Else
            rangeFilters(1) &= String.Format(StringResources.LookupString(1433168107), hasSx1Standard)
        End If


        ' Definizione addizionali dei PARAMETRI SPECIALI SX2
        hasSx2Param = (Me.DeviceCap And DeviceProtocol.ProgCap.SX2_PARAM) <> 0

        If hasSx2Param Then
            If Len(decoderFilter) > 0 Then
                decoderFilter &= StringResources.LookupString(1433167773)
            End If
            decoderFilter &= String.Format(StringResources.LookupString(1433168077), hasSx2Param)

            If Len(rangeFilters(0)) = 0 Then
                rangeFilters(0) = String.Format(StringResources.LookupString(1433168083), hasSx2Param)
            Else
                rangeFilters(0) &= String.Format(StringResources.LookupString(1433168031), hasSx2Param)
            End If
        End If

        If Len(rangeFilters(1)) = 0 Then
            rangeFilters(1) = String.Format(StringResources.LookupString(1433168227), hasSx2Param)
        Else
            rangeFilters(1) &= String.Format(StringResources.LookupString(1433168174), hasSx2Param)
        End If

        '---------------------------------------------------------------------------

        ' Definizione addizionali dello SX2 per decodifica DCC
        hasSx2Dcc = (Me.DeviceCap And DeviceProtocol.ProgCap.SX2_PARAM) <> 0 And (Me.HardwareState And (DeviceProtocol.DeviceInfo.SX2_DCC Or DeviceProtocol.DeviceInfo.SX2_DCC_E4)) <> 0

        If hasSx2Dcc Then
            If Len(decoderFilter) > 0 Then
                decoderFilter &= StringResources.LookupString(1433167773)
            End If
            decoderFilter &= String.Format(StringResources.LookupString(1433168177), hasSx2Dcc)

            If Len(rangeFilters(0)) = 0 Then
                rangeFilters(0) = String.Format(StringResources.LookupString(1433168151), hasSx2Dcc)
            Else
                rangeFilters(0) &= String.Format(StringResources.LookupString(1433168323), hasSx2Dcc)
            End If
        End If

        If Len(rangeFilters(1)) = 0 Then
            rangeFilters(1) = String.Format(StringResources.LookupString(1433168295), hasSx2Dcc)
        Else
            rangeFilters(1) &= String.Format(StringResources.LookupString(1433168274), hasSx2Dcc)
        End If

        '-------------------------------------------------------------------------------

        ' Definizione codifica generica
        hasGeneric = (Me.HardwareState And (DeviceProtocol.DeviceInfo.P60_C Or DeviceProtocol.DeviceInfo.ST Or DeviceProtocol.DeviceInfo.MI)) <> 0

        If hasGeneric Then
            If Len(rangeFilters(0)) = 0 Then
                rangeFilters(0) = String.Format(StringResources.LookupString(1433168501), hasGeneric)
            Else
                rangeFilters(0) &= String.Format(StringResources.LookupString(1433168423), hasGeneric)
            End If
        End If

        If Len(rangeFilters(1)) = 0 Then
            rangeFilters(1) = String.Format(StringResources.LookupString(1433168433), hasGeneric)
        Else
            rangeFilters(1) &= String.Format(StringResources.LookupString(1433168610), hasGeneric)
        End If

        ' Definizione codifica generica DCC
        hasDcc = (Me.HardwareState And (DeviceProtocol.DeviceInfo.DCC_E4 Or DeviceProtocol.DeviceInfo.DCC)) <> 0

        If hasDcc Then
            If Len(decoderFilter) > 0 Then
                decoderFilter &= StringResources.LookupString(1433167773)
            End If
            decoderFilter &= String.Format(StringResources.LookupString(1433168587), hasDcc)

            If Len(rangeFilters(0)) = 0 Then
                rangeFilters(0) = String.Format(StringResources.LookupString(1433168600), hasDcc)
            Else
                rangeFilters(0) &= String.Format(StringResources.LookupString(1433168523), hasDcc)
            End If
        End If

        If Len(rangeFilters(1)) = 0 Then
            rangeFilters(1) = String.Format(StringResources.LookupString(1433168534), hasDcc)
        Else
            rangeFilters(1) &= String.Format(StringResources.LookupString(1433168712), hasDcc)
        End If

        ' Pulizia
        If Len(rangeFilters(0)) > 0 Then
            rangeFilters(0) &= StringResources.LookupString(1433168722)
        End If

        If Len(rangeFilters(1)) > 0 Then
            rangeFilters(1) &= StringResources.LookupString(1433168722)
        End If


        ' *** Definizione e correzione campi critici ***
        If (Me.ParamStatus = 220 And (Me.ParamRegister = 131 Or Me.ParamRegister = 97)) Then
            Me.ParamRegister = 53
        End If

        ' -------------------------------------------------------------------------
        ' ADDRESSING
        Try
            With GetDecoderBindingSource()

                ' Find searches only rows that pass the decoder filter. An exact hit then narrows
                ' the filter to that one register and sets decoderFound.
                .Filter = decoderFilter

                If Me.ParamRegister > 0 Then
                    ' The descriptor comes from _listProperties, which was captured from this same
                    ' decoder source, so it belongs to the list being searched.
                    position = .Find(Me._listProperties(StringResources.LookupString(1433156550)), Me.ParamRegister)
                    If position >= 0 Then

                        .Position = position
                        .Filter = String.Format(StringResources.LookupString(1433167245), Me.ParamRegister)
                        decoderFound = True

                    End If
                Else
                    ' With no register read, a default is chosen: 53 when SX1 enhanced is the only
                    ' capability, 131 when SX1 standard is the only one, and 0 otherwise. For
                    ' example, enhanced alone with register 0 gives 53, found below, while
                    ' decoderFound stays False.
                    If (hasSx1Enhanced And Not (hasSx2Param Or hasSx2Dcc Or hasGeneric)) Then
                        Me.ParamRegister = 53
                    ElseIf (hasSx1Standard And Not (hasSx2Param Or hasSx2Dcc Or hasGeneric)) Then
                        Me.ParamRegister = 131
                    Else
                        Me.ParamRegister = 0
                    End If

                End If

                ' Positions the source on the default or unmatched register without narrowing the
                ' filter; this path never counts as found.
                If Not decoderFound Then
                    .Position = .Find(Me._listProperties(StringResources.LookupString(1433156550)), Me.ParamRegister)
                End If

            End With

        Catch ex As Exception
            ' Both the full exception and its message are logged, and the method continues with
            ' whatever decoderFound had been set to.
            LogCore.FileLogWriter.WriteEntry(ex.ToString)
            LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)

        End Try


        ' Controllo indirizzo
        If decoderFound AndAlso Me.ParamStatus > 0 Then

            Try

                With GetRangeBindingSource()

                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156091)), Me.ParamStatus)
                    If position >= 0 Then

                        .Position = position
                        .Filter = String.Format(StringResources.LookupString(1433168681), Me.ParamStatus)
                        rangeFound = True

                    End If

                End With

            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)

            End Try

        End If


        ' Seleziona ADDRESSING
        If Not rangeFound Then
            Try

                With GetRangeBindingSource()

                    ' The number of rows passing rangeFilters(1) picks the strategy. With 0, it
                    ' falls back to rangeFilters(0) and a capability column. With 1, it joins both
                    ' filters and prefers a row whose column is False. With more than 1, it picks
                    ' a capability row under rangeFilters(0) and keeps that row under the joined
                    ' filter.
                    .Filter = rangeFilters(1)

                    Select Case .Count
                        Case 0
                            .Filter = rangeFilters(0)

                            ' CurrentCap chooses which Boolean column is searched for True. For
                            ' SX2_PARAM, ModeCode 7 or 17 selects a separate column.
                            Select Case Me.CurrentCap
                                Case DeviceProtocol.ProgCap.DCC_CV
                                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156055)), True)
                                Case DeviceProtocol.ProgCap.SX1_ENHANCED
                                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433155970)), True)
                                Case DeviceProtocol.ProgCap.SX1_STANDARD
                                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156019)), True)
                                Case DeviceProtocol.ProgCap.SX2_PARAM
                                    If ModeCode = 7 Or ModeCode = 17 Then
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156191)), True)
                                    Else
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433155985)), True)
                                    End If
                            End Select

                            If position >= 0 Then
                                .Position = position
                            End If

                        Case 1
                            ' When both filters are non-empty they are joined with the connector
                            ' string; otherwise simple concatenation yields whichever one is set.
                            If Len(rangeFilters(0)) > 0 And Len(rangeFilters(1)) > 0 Then
                                .Filter = rangeFilters(0) & StringResources.LookupString(1433168691) & rangeFilters(1)
                            Else
                                .Filter = rangeFilters(0) & rangeFilters(1)
                            End If

                            position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433147154)), False)
                            If position >= 0 Then
                                .Position = position
                            Else

                                Select Case Me.CurrentCap
                                    Case DeviceProtocol.ProgCap.DCC_CV
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156055)), True)
                                    Case DeviceProtocol.ProgCap.SX1_ENHANCED
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433155970)), True)
                                    Case DeviceProtocol.ProgCap.SX1_STANDARD
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156019)), True)
                                    Case DeviceProtocol.ProgCap.SX2_PARAM
                                        If ModeCode = 7 Or ModeCode = 17 Then
                                            position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156191)), True)
                                        ElseIf ModeCode = 3 Or ModeCode = 6 Then
                                            position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156143)), True)
                                        Else
                                            position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433155985)), True)
                                        End If
                                End Select

                                If position >= 0 Then
                                    .Position = position
                                End If

                            End If

                        Case Else
                            ' Condizione non prevista
                            .Filter = rangeFilters(0)

                            Select Case Me.CurrentCap
                                Case DeviceProtocol.ProgCap.DCC_CV
                                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156055)), True)
                                Case DeviceProtocol.ProgCap.SX1_ENHANCED
                                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433155970)), True)
                                Case DeviceProtocol.ProgCap.SX1_STANDARD
                                    position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156019)), True)
                                Case DeviceProtocol.ProgCap.SX2_PARAM
                                    If ModeCode = 7 Or ModeCode = 17 Then
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156191)), True)
                                    ElseIf ModeCode = 3 Or ModeCode = 6 Then
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433156143)), True)
                                    Else
                                        position = .Find(Me._manufacturerProperties(StringResources.LookupString(1433155985)), True)
                                    End If
                            End Select

                            ' The row object is kept because positions change when the filter
                            ' changes. IndexOf then finds the same row in the joined view, or
                            ' returns -1 if the joined filter excludes it, in which case the
                            ' position is not moved.
                            Dim rangeRow As Object = Nothing
                            If position >= 0 AndAlso position < .Count Then
                                rangeRow = .Item(position)
                            End If

                            If Len(rangeFilters(0)) > 0 And Len(rangeFilters(1)) > 0 Then
                                .Filter = rangeFilters(0) & StringResources.LookupString(1433168691) & rangeFilters(1)
                            Else
                                .Filter = rangeFilters(0) & rangeFilters(1)
                            End If

                            If rangeRow IsNot Nothing Then
                                position = .IndexOf(rangeRow)
                            End If

                            If position >= 0 Then
                                .Position = position
                            End If

                    End Select

                End With

            Catch ex As Exception
                LogCore.FileLogWriter.WriteEntry(ex.ToString)
                LogCore.FileLogWriter.WriteEntry(ex.Message.ToString)

            End Try

        End If

        ' Verifica campi aggiuntivi
        GetStatusValueBox().Text = CType(Me.ParamStatus, String)


        If Me.ParamLevel > 0 Then
            GetTagValueBox().Text = CType(Me.ParamTag, String) & StringResources.LookupString(1433170903) & Me.ParamLevel.ToString(StringResources.LookupString(1433167469))
        Else
            GetTagValueBox().Text = CType(Me.ParamTag, String)
        End If

        ' Ricava i dati dei registri
        For index = 0 To 2

            ' A key byte of zero or less marks the slot as unused, and its value is forced to 0.
            If Me.KeyBytes(index) > 0 Then
                slotValues(index) = Me.KeyBytes(index)
                slotUsed(index) = True
            Else
                slotValues(index) = 0
                slotUsed(index) = False
            End If
        Next

        With GetListBindingSource()
            ' The filter is removed so Find can reach every row. A used slot with a known key gets
            ' its Boolean column set to True, written only if it is not set yet. An unknown key
            ' falls back to the row with key 0, and the slot value becomes 0.
            .RemoveFilter()

            ' Ricava lo stato dei registri
            For index = 0 To 2

                If slotUsed(index) Then
                    position = .Find(Me._listProperties(StringResources.LookupString(1433156550)), slotValues(index))
                    If position >= 0 Then
                        If Not CBool(.Item(position)(StringResources.LookupString(1433156134))) Then
                            .Item(position)(StringResources.LookupString(1433156134)) = True
                        End If
                    Else
                        position = .Find(Me._listProperties(StringResources.LookupString(1433156550)), 0)
                        slotValues(index) = 0
                    End If

                    slotNames(index) = .Item(position)(StringResources.LookupString(1433155292))
                End If

            Next

            ' The edits are committed and the currency manager refreshed before the new filter is
            ' applied, so the filter is evaluated against the updated column values.
            .EndEdit()
            .CurrencyManager.Refresh()

            .Filter = StringResources.LookupString(1433167460)

        End With

        GetChannelCombo().SelectedIndex = 0

        ' Evidenzia la CV
        If slotUsed(0) Then
            GetEnableCheck().Checked = True
            position = GetListBindingSource().Find(StringResources.LookupString(1433156550), slotValues(0))
            If position >= 0 Then
                GetListBindingSource().Position = position
            End If
            GetValueBox().Text = CType(Me.ValueBytes(0), String)
        End If

        For index = 0 To 2

            ' Each combo entry gets the prefix plus a 1-based number, followed by the separator
            ' and the slot name when the slot is used; unused slot 1 shows only the prefix and 2.
            If slotUsed(index) Then
                GetChannelCombo().Items.Item(index) = StringResources.LookupString(1433167474) & (index + 1) & StringResources.LookupString(1433161004) & slotNames(index)
            Else
                GetChannelCombo().Items.Item(index) = StringResources.LookupString(1433167474) & (index + 1)
            End If

        Next

        ' Set to True before LoadModeSettings runs; ResetView is the place that clears it again.
        Me._isBusy = True

        Me.LoadModeSettings()

        ' A decoder match plus a range match gives the normal status colour. A decoder match
        ' alone, or no match at all, gives red text with different messages.
        If decoderFound And rangeFound Then
            ' Interrogazione riuscita
            GetStatusLabel().Text = StringResources.LookupString(1433168648)
            DirectCast(GetStatusLabel(), VisualSimpleBase).ForeColor = DirectCast(GetTitleLabel(), VisualSimpleBase).ForeColor
        ElseIf decoderFound Then
            ' Interrogazione riuscita ma si ha qualche dubbio
            GetStatusLabel().Text = StringResources.LookupString(1433168868)
            DirectCast(GetStatusLabel(), VisualSimpleBase).ForeColor = Color.Red
        Else
            GetStatusLabel().Text = StringResources.LookupString(1433168853)
            DirectCast(GetStatusLabel(), VisualSimpleBase).ForeColor = Color.Red
        End If

    End Sub

#End Region
End Class
