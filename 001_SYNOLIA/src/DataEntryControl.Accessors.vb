' DataEntryControl: the accessors its pieces call (InitializeLayout in SYNOLIA/DataEntryControl.vb and the logic in
' DataEntryControl.2-.4.vb name the designer fields of DataEntryControl.vb by what they do), the second names
' that DataEntryControl.2.vb uses, and the handlers the layout leaves unwired.
Partial Public NotInheritable Class DataEntryControl

    Friend Function GetInfoLabelOne() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _valueLabel
    End Function
    Friend Sub SetInfoLabelOne(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _valueLabel = value
    End Sub
    Friend Function GetInfoLabelTwo() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _typeLabel
    End Function
    Friend Sub SetInfoLabelTwo(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _typeLabel = value
    End Sub
    Friend Function GetEnableOptionCheckBox() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return _addressCheckBox
    End Function
    Friend Sub SetEnableOptionCheckBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
        _addressCheckBox = value
    End Sub
    Friend Function GetExtendedCheckBox() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return _addressCheckBox
    End Function
    Friend Function GetPrimaryComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _fsComboBox
    End Function
    Friend Sub SetPrimaryComboBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _fsComboBox = value
    End Sub
    Friend Function GetSecondaryComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _formatComboBox
    End Function
    Friend Sub SetSecondaryComboBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _formatComboBox = value
    End Sub
    Friend Function GetValueNumeric() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return _addressNumericUpDown
    End Function
    Friend Sub SetValueNumeric(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown)
        _addressNumericUpDown = value
    End Sub
    Friend Function GetTitleLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _addressLabel
    End Function
    Friend Sub SetTitleLabel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _addressLabel = value
    End Sub
    Friend Function GetActionButtonOne() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return _detectDecoderButton
    End Function
    Friend Sub SetActionButtonOne(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonButton)
        _detectDecoderButton = value
    End Sub
    Friend Function GetContentPanel() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return _mainPanel
    End Function
    Friend Sub SetContentPanel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonPanel)
        _mainPanel = value
    End Sub
    Friend Function GetProgressLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _progressLabel2
    End Function
    Friend Sub SetProgressLabel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _progressLabel2 = value
    End Sub
    Friend Function GetPercentLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _progressLabel2
    End Function
    Friend Function GetActionLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _progressLabel2
    End Function
    Friend Function GetStatusLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _progressLabel1
    End Function
    Friend Sub SetStatusLabel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _progressLabel1 = value
    End Sub
    Friend Function GetProgressIndicator() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Return _progressBar1
    End Function
    Friend Sub SetProgressIndicator(ByVal value As AC.ExtendedRenderer.Toolkit.KryptonProgressBar)
        _progressBar1 = value
    End Sub
    Friend Function GetDataSource() As DashboardPanel
        Return _locoPanel
    End Function
    Friend Sub SetDataSource(ByVal value As DashboardPanel)
        _locoPanel = value
    End Sub
    Friend Function GetClickButtonFour() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return _progLocoButton
    End Function
    Friend Sub SetClickButtonFour(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonButton)
        _progLocoButton = value
    End Sub
    Friend Function GetClickButtonFive() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return _saveLocoButton
    End Function
    Friend Sub SetClickButtonFive(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonButton)
        _saveLocoButton = value
    End Sub
    Friend Function GetClickButtonThree() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return _resetDataButton
    End Function
    Friend Sub SetClickButtonThree(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonButton)
        _resetDataButton = value
    End Sub
    Friend Function GetClickButtonOne() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return _powerButton
    End Function
    Friend Sub SetClickButtonOne(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonButton)
        _powerButton = value
    End Sub
    Friend Function GetClickButtonTwo() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return _saveProgLocoButton
    End Function
    Friend Sub SetClickButtonTwo(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonButton)
        _saveProgLocoButton = value
    End Sub
    Friend Function GetDetailsGroup() As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Return _newDecoderGroupBox
    End Function
    Friend Sub SetDetailsGroup(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonGroupBox)
        _newDecoderGroupBox = value
    End Sub
    Friend Function GetRegionLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _locoNoLabel
    End Function
    Friend Sub SetRegionLabel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _locoNoLabel = value
    End Sub
    Friend Function GetCountNumeric() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return _locoNoNumericUpDown
    End Function
    Friend Sub SetCountNumeric(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown)
        _locoNoNumericUpDown = value
    End Sub
    Friend Function GetAmLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _progTypeLabel
    End Function
    Friend Sub SetAmLabel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _progTypeLabel = value
    End Sub
    Friend Function GetRegionComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _progTypeComboBox
    End Function
    Friend Sub SetRegionComboBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _progTypeComboBox = value
    End Sub
    Friend Function GetOptionCheckBox() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return _fDecCheckBox
    End Function
    Friend Sub SetOptionCheckBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
        _fDecCheckBox = value
    End Sub
    Friend Function GetFieldLabelOne() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _titleLabel
    End Function
    Friend Sub SetFieldLabelOne(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _titleLabel = value
    End Sub
    Friend Function GetInputTextOne() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _locoNameTextBox
    End Function
    Friend Sub SetInputTextOne(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        _locoNameTextBox = value
    End Sub
    Friend Function GetSummaryGroup() As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Return _infoGroupBox
    End Function
    Friend Sub SetSummaryGroup(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonGroupBox)
        _infoGroupBox = value
    End Sub
    Friend Function GetRegionSelect() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _sManufacturerComboBox
    End Function
    Friend Sub SetRegionSelect(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _sManufacturerComboBox = value
    End Sub
    Friend Function GetSusiManufacturersSource() As System.Windows.Forms.BindingSource
        Return _susiManufacturersBindingSource
    End Function
    Friend Sub SetSusiManufacturersSource(ByVal value As System.Windows.Forms.BindingSource)
        _susiManufacturersBindingSource = value
    End Sub
    Friend Function GetItemBindingSource() As System.Windows.Forms.BindingSource
        Return _susiManufacturersBindingSource
    End Function
    Friend Function GetFunctionBindingSource() As System.Windows.Forms.BindingSource
        Return _susiManufacturersBindingSource
    End Function
    Friend Function GetDecoderData() As SYNOLIA.DecoderDataSet
        Return _decoderDataSet
    End Function
    Friend Sub SetDecoderData(ByVal value As SYNOLIA.DecoderDataSet)
        _decoderDataSet = value
    End Sub
    Friend Function GetRegionCheckBox() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return _susiCheckBox
    End Function
    Friend Sub SetRegionCheckBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
        _susiCheckBox = value
    End Sub
    Friend Function GetChoiceComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _manufacturerComboBox
    End Function
    Friend Sub SetChoiceComboBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _manufacturerComboBox = value
    End Sub
    Friend Function GetPageBindingSource() As System.Windows.Forms.BindingSource
        Return _manufacturersBindingSource
    End Function
    Friend Sub SetPageBindingSource(ByVal value As System.Windows.Forms.BindingSource)
        _manufacturersBindingSource = value
    End Sub
    Friend Function GetSelectComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _susiComboBox
    End Function
    Friend Sub SetSelectComboBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _susiComboBox = value
    End Sub
    Friend Function GetSlotComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _susiComboBox
    End Function
    Friend Function GetChannelComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _susiComboBox
    End Function
    Friend Function GetItemListBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _susiComboBox
    End Function
    Friend Function GetFieldLabelSeven() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _cvLabel
    End Function
    Friend Sub SetFieldLabelSeven(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _cvLabel = value
    End Sub
    Friend Function GetSummaryLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _productLabel
    End Function
    Friend Sub SetSummaryLabel(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _productLabel = value
    End Sub
    Friend Function GetFieldLabelSix() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _versionLabel
    End Function
    Friend Sub SetFieldLabelSix(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _versionLabel = value
    End Sub
    Friend Function GetInputTextTwo() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _sVersionTextBox
    End Function
    Friend Sub SetInputTextTwo(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        _sVersionTextBox = value
    End Sub
    Friend Function GetSlotValueText() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _sVersionTextBox
    End Function
    Friend Function GetItemValueTextBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _sVersionTextBox
    End Function
    Friend Function GetRegionHint() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _sVersionTextBox
    End Function
    Friend Function GetItemComboBox() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return _decoderComboBox
    End Function
    Friend Sub SetItemComboBox(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        _decoderComboBox = value
    End Sub
    Friend Function GetDecoderBindingSource() As System.Windows.Forms.BindingSource
        Return _decoderTableBindingSource
    End Function
    Friend Sub SetDecoderBindingSource(ByVal value As System.Windows.Forms.BindingSource)
        _decoderTableBindingSource = value
    End Sub
    Friend Function GetFieldLabelFive() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _articleLabel
    End Function
    Friend Sub SetFieldLabelFive(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _articleLabel = value
    End Sub
    Friend Function GetInputTextFour() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _articleTextBox
    End Function
    Friend Sub SetInputTextFour(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        _articleTextBox = value
    End Sub
    Friend Function GetFieldLabelTwo() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _sVersionLabel
    End Function
    Friend Sub SetFieldLabelTwo(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _sVersionLabel = value
    End Sub
    Friend Function GetInputTextThree() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return _versionTextBox
    End Function
    Friend Sub SetInputTextThree(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        _versionTextBox = value
    End Sub
    Friend Function GetFieldLabelFour() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _numberLabel
    End Function
    Friend Sub SetFieldLabelFour(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _numberLabel = value
    End Sub
    Friend Function GetFieldLabelThree() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return _sManufacturerLabel
    End Function
    Friend Sub SetFieldLabelThree(ByVal value As ComponentFactory.Krypton.Toolkit.KryptonLabel)
        _sManufacturerLabel = value
    End Sub
    Friend Function GetBelrebexBindingSource() As System.Windows.Forms.BindingSource
        Return _locoDecoderBindingSource
    End Function
    Friend Sub SetBelrebexBindingSource(ByVal value As System.Windows.Forms.BindingSource)
        _locoDecoderBindingSource = value
    End Sub
    Friend Function GetBelrebexData() As SYNOLIA.BELREBEXDataDataSet
        Return _belrebexDataDataSet
    End Function
    Friend Sub SetBelrebexData(ByVal value As SYNOLIA.BELREBEXDataDataSet)
        _belrebexDataDataSet = value
    End Sub
    Friend Function GetLoadWorker() As System.ComponentModel.BackgroundWorker
        Return _detectBackgroundWorker
    End Function
    Friend Sub SetLoadWorker(ByVal value As System.ComponentModel.BackgroundWorker)
        _detectBackgroundWorker = value
    End Sub
    Friend Function GetSaveWorker() As System.ComponentModel.BackgroundWorker
        Return _saveProgBackgroundWorker
    End Function
    Friend Sub SetSaveWorker(ByVal value As System.ComponentModel.BackgroundWorker)
        _saveProgBackgroundWorker = value
    End Sub
    Friend Function GetExportWorker() As System.ComponentModel.BackgroundWorker
        Return _saveBackgroundWorker
    End Function
    Friend Sub SetExportWorker(ByVal value As System.ComponentModel.BackgroundWorker)
        _saveBackgroundWorker = value
    End Sub
    Friend Function GetImportWorker() As System.ComponentModel.BackgroundWorker
        Return _progBackgroundWorker
    End Function
    Friend Sub SetImportWorker(ByVal value As System.ComponentModel.BackgroundWorker)
        _progBackgroundWorker = value
    End Sub
    Friend Function GetArSource() As LocoDecoderAdapter
        Return _locoDecoderTableAdapter
    End Function
    Friend Sub SetArSource(ByVal value As LocoDecoderAdapter)
        _locoDecoderTableAdapter = value
    End Sub
    Friend Function GetMeSource() As TableAdapterManager3
        Return _belrebexDataTableAdapterManager
    End Function
    Friend Sub SetMeSource(ByVal value As TableAdapterManager3)
        _belrebexDataTableAdapterManager = value
    End Sub
    Friend Function GetMeBindingSource() As System.Windows.Forms.BindingSource
        Return _locoUserDataBindingSource
    End Function
    Friend Sub SetMeBindingSource(ByVal value As System.Windows.Forms.BindingSource)
        _locoUserDataBindingSource = value
    End Sub
    Friend Function GetAmSource() As LocoUserDataTableAdapter
        Return _locoUserDataTableAdapter
    End Function
    Friend Sub SetAmSource(ByVal value As LocoUserDataTableAdapter)
        _locoUserDataTableAdapter = value
    End Sub
    Friend Function GetDeviceSource() As LocoUserDataTableAdapter
        Return _locoUserDataTableAdapter
    End Function
    Friend Function GetOptionsAdapter() As LocoUserDataTableAdapter
        Return _locoUserDataTableAdapter
    End Function
    Friend Function GetRefreshWorker() As System.ComponentModel.BackgroundWorker
        Return _readAllBackgroundWorker
    End Function
    Friend Sub SetRefreshWorker(ByVal value As System.ComponentModel.BackgroundWorker)
        _readAllBackgroundWorker = value
    End Sub
    Friend Function GetCleanWorker() As System.ComponentModel.BackgroundWorker
        Return _writeAllBackgroundWorker
    End Function
    Friend Sub SetCleanWorker(ByVal value As System.ComponentModel.BackgroundWorker)
        _writeAllBackgroundWorker = value
    End Sub
    Friend Function GetCleanBindingSource() As System.Windows.Forms.BindingSource
        Return _paramTableBindingSource
    End Function
    Friend Sub SetCleanBindingSource(ByVal value As System.Windows.Forms.BindingSource)
        _paramTableBindingSource = value
    End Sub
    Friend Function GetParamBitTableSource() As System.Windows.Forms.BindingSource
        Return _paramBitTableBindingSource
    End Function
    Friend Sub SetParamBitTableSource(ByVal value As System.Windows.Forms.BindingSource)
        _paramBitTableBindingSource = value
    End Sub
    Friend Function GetSpareBindingSource() As System.Windows.Forms.BindingSource
        Return _paramBitTableBindingSource
    End Function
    Friend Function GetParamCommonNamesSource() As System.Windows.Forms.BindingSource
        Return _paramCommonNamesBindingSource
    End Function
    Friend Sub SetParamCommonNamesSource(ByVal value As System.Windows.Forms.BindingSource)
        _paramCommonNamesBindingSource = value
    End Sub
    Friend Function GetParamDisplayTypesSource() As System.Windows.Forms.BindingSource
        Return _paramDisplayTypesBindingSource
    End Function
    Friend Sub SetParamDisplayTypesSource(ByVal value As System.Windows.Forms.BindingSource)
        _paramDisplayTypesBindingSource = value
    End Sub
    Friend Function GetParamGroupsSource() As System.Windows.Forms.BindingSource
        Return _paramGroupsBindingSource
    End Function
    Friend Sub SetParamGroupsSource(ByVal value As System.Windows.Forms.BindingSource)
        _paramGroupsBindingSource = value
    End Sub
    Friend Function GetCommandUnit() As DeviceProtocol.ControlGroup
        Return _commandUnit
    End Function
    Friend Function GetBelrebexDevice() As DeviceProtocol.BelrebexDevice
        Return _decoderLink
    End Function
    Friend Function GetDevice() As DeviceProtocol.BelrebexDevice
        Return _decoderLink
    End Function

    ' The same objects under the names DataEntryControl.2.vb uses.
    Private ReadOnly Property ParamGroupsBindingSource As System.Windows.Forms.BindingSource
        Get
            Return _paramGroupsBindingSource
        End Get
    End Property

    Private ReadOnly Property ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
        Get
            Return _paramDisplayTypesBindingSource
        End Get
    End Property

    Private ReadOnly Property ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
        Get
            Return _paramCommonNamesBindingSource
        End Get
    End Property

    Private ReadOnly Property SUSIManufacturersBindingSource As System.Windows.Forms.BindingSource
        Get
            Return _susiManufacturersBindingSource
        End Get
    End Property

    ''' <summary>The power state changed: the power button's text follows.</summary>
    Private Sub OnCounterChanged(ByRef value As Integer)
        RefreshStatusText()
    End Sub

    ''' <summary>The host form closes: the loco panel is released and the power listener removed.</summary>
    Private Sub HandleParentClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        DeviceProtocol.BelrebexDevice.RemoveLevelHandler(New DeviceProtocol.BelrebexDevice.IntValueCallback(AddressOf OnCounterChanged))
        CloseSession()
    End Sub

    ''' <summary>
    ''' The handlers the pieces hold, hooked to the controls InitializeLayout builds. Buttons: detect a decoder,
    ''' reset the fields, power, program only, save the loco to the database only, program and save.
    ''' </summary>
    Private Sub InitializeHandlers()
        ' DataEntryControl.4.vb reads CVs through _cvReader and Software_Decoder_Commander.vb writes them through
        ' _blockCipher: both are the control's CV channel, _cipher.
        _cvReader = _cipher
        _blockCipher = _cipher
        AddHandler _detectDecoderButton.Click, AddressOf OnStartClicked
        AddHandler _resetDataButton.Click, AddressOf OnPanelLoaded
        AddHandler _powerButton.Click, AddressOf OnToggleExtendedClicked
        AddHandler _progLocoButton.Click, AddressOf OnRestartClick
        AddHandler _saveLocoButton.Click, AddressOf OnStartClick
        AddHandler _saveProgLocoButton.Click, AddressOf OnProgramClicked
        AddHandler _formatComboBox.SelectedIndexChanged, AddressOf RebuildOptionLists
        AddHandler _manufacturerComboBox.SelectedIndexChanged, AddressOf OnFilterChanged
        AddHandler _decoderComboBox.SelectedIndexChanged, AddressOf OnSelectionChanged
        AddHandler _susiComboBox.SelectedIndexChanged, AddressOf OnItemSelectionChanged
        AddHandler _susiCheckBox.CheckedChanged, AddressOf OnChannelToggled
        AddHandler _sManufacturerComboBox.SelectedIndexChanged, AddressOf OnChannelValueChanged
        AddHandler _addressNumericUpDown.ValueChanged, AddressOf OnSpinChanged
        ' Detect: reads address, format, name and the SUSI slots.
        AddHandler _detectBackgroundWorker.DoWork, AddressOf OnWorkerDoWork
        AddHandler _detectBackgroundWorker.ProgressChanged, AddressOf OnPatchProgress
        AddHandler _detectBackgroundWorker.RunWorkerCompleted, AddressOf OnWorkerCompleted
        ' Program and save.
        AddHandler _saveProgBackgroundWorker.DoWork, AddressOf OnProgrammingDoWork
        AddHandler _saveProgBackgroundWorker.ProgressChanged, AddressOf OnRetryProgress
        AddHandler _saveProgBackgroundWorker.RunWorkerCompleted, AddressOf OnProgrammingCompleted
        ' Save the loco to the database only.
        AddHandler _saveBackgroundWorker.DoWork, AddressOf RunSyncWorker
        AddHandler _saveBackgroundWorker.ProgressChanged, AddressOf OnSyncProgress
        AddHandler _saveBackgroundWorker.RunWorkerCompleted, AddressOf OnSyncCompleted
        ' Program only.
        AddHandler _progBackgroundWorker.DoWork, AddressOf RunVerifyWorker
        AddHandler _progBackgroundWorker.ProgressChanged, AddressOf OnVerifyProgress
        AddHandler _progBackgroundWorker.RunWorkerCompleted, AddressOf OnVerifyCompleted
        ' Read all CVs into the cell buffer.
        AddHandler _readAllBackgroundWorker.DoWork, AddressOf RunPollWorker
        AddHandler _readAllBackgroundWorker.ProgressChanged, AddressOf OnPollProgress
        AddHandler _readAllBackgroundWorker.RunWorkerCompleted, AddressOf OnPollCompleted
        ' Write all CVs back from the cell buffer.
        AddHandler _writeAllBackgroundWorker.DoWork, AddressOf OnPollDoWork
        AddHandler _writeAllBackgroundWorker.ProgressChanged, AddressOf OnProgressChanged
        AddHandler _writeAllBackgroundWorker.RunWorkerCompleted, AddressOf OnWorkCompleted
    End Sub

End Class
