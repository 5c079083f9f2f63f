''' <summary>
''' The names the logic pieces of the decoder-identity panel reach the controls of its layout
''' (CapabilityPickerPanel.2.vb) by, the steps they call that no piece held, the handler wiring,
''' and what the loco record calls the panel by.
''' </summary>
Partial Public NotInheritable Class CapabilityPickerPanel

#Region "names"
    Private Function GetAddressUpDown() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return DelayUpDown
    End Function
    Private Function GetApplyButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return ApplyButton
    End Function
    Private Function GetAutoCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return AutoCheck
    End Function
    Private Function GetCategoryCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return ListCombo
    End Function
    Private Function GetChannelBindingSource() As BindingSource
        Return ChannelBindingSource
    End Function
    Private Function GetChannelCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return ChannelCombo
    End Function
    Private Function GetColorInfo() As LocoValueAdapter
        Return ColorInfo
    End Function
    Private Function GetConfigModel() As LocoUserDataTableAdapter
        Return ConfigModel
    End Function
    Private Function GetConnectionSet() As TableAdapterManager3
        Return FilterModel
    End Function
    Private Function GetCountUpDown() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return CountUpDown
    End Function
    Private Function GetDataLoader() As LocoDecoderAdapter
        Return DataLoader
    End Function
    Private Function GetDecodeEngine() As DeviceProtocol.BelrebexDevice
        Return BELREBEX
    End Function
    Private Function GetDecodeSession() As DeviceProtocol.ControlGroup
        Return CU
    End Function
    Private Function GetDecoderBindingSource() As BindingSource
        Return DecoderBindingSource
    End Function
    Private Function GetDecoderData() As SYNOLIA.DecoderDataSet
        Return DecoderData
    End Function
    Private Function GetDeleteButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return ThirdButton
    End Function
    Private Function GetDetailsGroup() As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Return DetailsGroup
    End Function
    Private Function GetDeviceData() As SYNOLIA.BELREBEXDataDataSet
        Return BelrebexData
    End Function
    Private Function GetEnableCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return EnableCheck
    End Function
    Private Function GetExtraBindingSource() As BindingSource
        Return FormatBindingSource
    End Function
    Private Function GetFilterBindingSource() As BindingSource
        Return FilterBindingSource
    End Function
    Private Function GetFirstButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return FirstButton
    End Function
    Private Function GetFourthButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return FourthButton
    End Function
    Private Function GetLabel5() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return Label5
    End Function
    Private Function GetLabel7() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return Label7
    End Function
    Private Function GetLabel8() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return Label8
    End Function
    Private Function GetLimitUpDown() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return DelayUpDown
    End Function
    Private Function GetListBindingSource() As BindingSource
        Return ListBindingSource
    End Function
    Private Function GetModuleCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return ListCombo
    End Function
    Private Function GetNameBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return NameBox
    End Function
    Private Function GetPresetBindingSource() As BindingSource
        Return PresetBindingSource
    End Function
    Private Function GetPresetCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return PresetCombo
    End Function
    Private Function GetPresetSourceBindingSource() As BindingSource
        Return PresetSourceBindingSource
    End Function
    Private Function GetProgressBar() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Return ProgressBar
    End Function
    Private Function GetRangeBindingSource() As BindingSource
        Return RangeBindingSource
    End Function
    Private Function GetResetButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return ResetButton
    End Function
    Private Function GetSecondButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return SecondButton
    End Function
    Private Function GetSecondWorker() As System.ComponentModel.BackgroundWorker
        Return SecondWorker
    End Function
    Private Function GetSourceBindingSource() As BindingSource
        Return SourceBindingSource
    End Function
    Private Function GetStatusLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return StatusLabel
    End Function
    Private Function GetStatusValueBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return HeightBox
    End Function
    Private Function GetTagValueBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return WidthBox
    End Function
    Private Function GetThirdButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return ThirdButton
    End Function
    Private Function GetThirdWorker() As System.ComponentModel.BackgroundWorker
        Return ThirdWorker
    End Function
    Private Function GetTitleLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return TitleLabel
    End Function
    Private Function GetTypeBindingSource() As BindingSource
        Return TypeBindingSource
    End Function
    Private Function GetTypeCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return TypeCombo
    End Function
    Private Function GetUnitBindingSource() As BindingSource
        Return UnitBindingSource
    End Function
    Private Function GetUnitCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return UnitCombo
    End Function
    Private Function GetValueBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return OffsetBox
    End Function
    Private Function GetWorker() As System.ComponentModel.BackgroundWorker
        Return Worker
    End Function
    Private Sub SetDecoderData(ByVal value As SYNOLIA.DecoderDataSet)
        DecoderData = value
    End Sub

    ''' <summary>Shows the loco with this record number (the loco record's other capabilities).</summary>
    Public Sub LocoData_Browser_Inz(ByVal locoId As Integer)
        ApplyDecodeState(locoId)
    End Sub
#End Region

#Region "steps no piece held"
    ''' <summary>After ApplyDecodeState: a clean panel showing the loco's address and name.</summary>
    Private Sub RefreshState()
        ResetView()
        If DeviceRequest.Address >= GetAddressUpDown().Minimum And DeviceRequest.Address <= GetAddressUpDown().Maximum Then
            GetAddressUpDown().Value = DeviceRequest.Address
        End If
        GetNameBox().Text = DeviceRequest.Title
        IsCompleted = False
    End Sub

    ''' <summary>Drops the preset chosen for the decoder that was read.</summary>
    Private Sub ResetSelection()
        GetPresetCombo().SelectedIndex = -1
        GetUnitCombo().Items.Clear()
        GetTypeCombo().Items.Clear()
    End Sub

    ''' <summary>Cancel: the dialog that hosts the panel is closed without a result.</summary>
    Private Sub ClosePanel()
        If Me.ParentForm IsNot Nothing Then
            Me.ParentForm.DialogResult = DialogResult.Cancel
            Me.ParentForm.Close()
        End If
    End Sub

    ''' <summary>Buttons: 1 read the decoder, 2 program and store, 3 reset, 4 store only, Reset = OK, Apply = cancel.</summary>
    Private Sub WireHandlers()
        _belrebexUnit = BELREBEX
        _commandUnit = CU
        FilterModel.LocoDecoderTableAdapter = DataLoader
        FilterModel.LocoUserDataTableAdapter = ConfigModel
        FilterModel.LocoValueTableAdapter = ColorInfo
        AddHandler FirstButton.Click, AddressOf BeginLoad
        AddHandler SecondButton.Click, AddressOf OnStartClicked
        AddHandler ThirdButton.Click, AddressOf OnRefreshRequested
        AddHandler FourthButton.Click, AddressOf OnStartClick
        AddHandler ResetButton.Click, AddressOf OnOkClick
        AddHandler ApplyButton.Click, AddressOf OnCloseClick
        AddHandler Worker.DoWork, AddressOf LoadInBackground
        AddHandler Worker.ProgressChanged, AddressOf OnProgressUpdate
        AddHandler Worker.RunWorkerCompleted, AddressOf WorkerCompleted
        AddHandler SecondWorker.DoWork, AddressOf OnWorkDoWork
        AddHandler SecondWorker.ProgressChanged, AddressOf OnProgressRefresh
        AddHandler SecondWorker.RunWorkerCompleted, AddressOf OnWorkCompleted
        AddHandler ThirdWorker.DoWork, AddressOf OnDoWork
        AddHandler ThirdWorker.ProgressChanged, AddressOf OnProgressStep
        AddHandler ThirdWorker.RunWorkerCompleted, AddressOf OnWorkCompleted2
        AddHandler PresetCombo.SelectedIndexChanged, AddressOf OnModeChanged
        AddHandler ChannelCombo.SelectedIndexChanged, AddressOf OnListSelectionChanged
        AddHandler EnableCheck.CheckedChanged, AddressOf OnSlotToggled
        AddHandler ListCombo.SelectedIndexChanged, AddressOf OnSlotValueChanged
        AddHandler CountUpDown.ValueChanged, AddressOf OnLimitChanged
        AddHandler RangeBindingSource.DataSourceChanged, AddressOf OnSourceChanged
        AddHandler RangeBindingSource.CurrentChanged, AddressOf OnCurrentChanged
        AddHandler RangeBindingSource.PositionChanged, AddressOf OnPositionChanged
        AddHandler RangeBindingSource.ListChanged, AddressOf OnListChanged
    End Sub
#End Region

End Class
