' Accessors that the logic parts of KDCCProgramControlNew call (numbered in the order the controls are declared in
' SYNOLIA/KDCCProgramControlNew.vb), the IsLoaded flag DecoderManagerControl asks for, and the wiring of the handlers
' that carry no Handles clause.
Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew

    Friend Function GetBindingSource01() As System.Windows.Forms.BindingSource
        Return DecoderTableBindingSource
    End Function

    Friend Function GetBindingSource02() As System.Windows.Forms.BindingSource
        Return ParamTableBindingSource
    End Function

    Friend Function GetBindingSource03() As System.Windows.Forms.BindingSource
        Return ParamBitTableBindingSource
    End Function

    Friend Function GetBindingSource04() As System.Windows.Forms.BindingSource
        Return ParamGroupsBindingSource
    End Function

    Friend Function GetBindingSource05() As System.Windows.Forms.BindingSource
        Return ParamDisplayTypesBindingSource
    End Function

    Friend Function GetBindingSource06() As System.Windows.Forms.BindingSource
        Return ParamCommonNamesBindingSource
    End Function

    Friend Function GetManufacturersBindingSource() As System.Windows.Forms.BindingSource
        Return ManufacturersBindingSource
    End Function

    Friend Function GetDecoderData() As DecoderDataSet
        Return DecoderDataSet
    End Function

    Friend Function GetNumericUpDown01() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return ParamNumericUpDown
    End Function

    Friend Function GetNumericUpDown02() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return ParamValueNumericUpDown
    End Function

    Friend Function GetValueUpDown() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return ParamValueNumericUpDown
    End Function

    Friend Function GetByteValueUpDown() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return ParamValueNumericUpDown
    End Function

    Friend Function GetNumericUpDown03() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return LongAddressNumericUpDown
    End Function

    Friend Function GetRadioButton01() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return LongAddressRadioButton
    End Function

    Friend Function GetRadioButton02() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return ParamRadioButton
    End Function

    Friend Function GetCategoryRadioButton() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return CategoryRadioButton
    End Function

    Friend Function GetParamTreeView() As ComponentFactory.Krypton.Toolkit.KryptonTreeView
        Return ParamTreeView
    End Function

    Friend Function GetPanel01() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return BitPanel
    End Function

    Friend Function GetPanel02() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return ParamButtonPanel
    End Function

    Friend Function GetLetterPanel() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return LetterPanel
    End Function

    Friend Function GetParamLetterTextBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return ParamLetterTextBox
    End Function

    Friend Function GetTextBox01() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return DescriptionTextBox
    End Function

    Friend Function GetProgressBar01() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Return ProgProgressBar
    End Function

    Friend Function GetLabel01() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return TitleLabel
    End Function

    Friend Function GetLabel02() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return ParamNameLabel
    End Function

    Friend Function GetLabel03() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return ValueLabel
    End Function

    Friend Function GetLabel04() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel0
    End Function

    Friend Function GetLabel05() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel1
    End Function

    Friend Function GetLabel06() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel2
    End Function

    Friend Function GetLabel07() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel3
    End Function

    Friend Function GetLabel08() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel4
    End Function

    Friend Function GetLabel09() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel5
    End Function

    Friend Function GetLabel10() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel6
    End Function

    Friend Function GetLabel11() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitNoLabel7
    End Function

    Friend Function GetLabel14() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel0
    End Function

    Friend Function GetLabel15() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel1
    End Function

    Friend Function GetLabel16() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel2
    End Function

    Friend Function GetLabel17() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel3
    End Function

    Friend Function GetLabel18() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel4
    End Function

    Friend Function GetLabel19() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel5
    End Function

    Friend Function GetLabel20() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel6
    End Function

    Friend Function GetLabel21() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel7
    End Function

    Friend Function GetLabel12() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitValueLabel
    End Function

    Friend Function GetLabel13() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return BitLabel
    End Function

    Friend Function GetLabel22() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return ProgStatusPercentLabel
    End Function

    Friend Function GetLabel23() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return ProgStatusTextLabel
    End Function

    Friend Function GetCheckBox01() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox7
    End Function

    Friend Function GetCheckBox02() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox6
    End Function

    Friend Function GetCheckBox03() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox5
    End Function

    Friend Function GetCheckBox04() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox4
    End Function

    Friend Function GetCheckBox05() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox3
    End Function

    Friend Function GetCheckBox06() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox2
    End Function

    Friend Function GetCheckBox07() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox1
    End Function

    Friend Function GetCheckBox08() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return BitCheckBox0
    End Function

    Friend Function GetSendButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return WriteAllButton
    End Function

    Friend Function GetButton05() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return CancelButton
    End Function

    Friend Function GetDecoderResetButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return DecoderResetButton
    End Function

    Friend Function GetShowManualButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return ShowManualButton
    End Function

    Friend Function GetProgramFieldButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return EditParamsButton
    End Function

    Friend Function GetSaveEditButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return SaveChangesButton
    End Function

    Friend Function GetCancelEditButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return CancelEditButton
    End Function

    Friend Function GetEditParamButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return EditParamButton
    End Function

    Friend Function GetDeleteParamButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return DeleteParamButton
    End Function

    Friend Function GetAddParamButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return AddParamButton
    End Function

    Friend Function GetBackgroundWorker01() As System.ComponentModel.BackgroundWorker
        Return ReadAllBackgroundWorker
    End Function

    Friend Function GetBackgroundWorker02() As System.ComponentModel.BackgroundWorker
        Return ReadBackgroundWorker
    End Function

    Friend Function GetBackgroundWorker04() As System.ComponentModel.BackgroundWorker
        Return LongReadBackgroundWorker
    End Function

    Friend Function GetShortWriteWorker() As System.ComponentModel.BackgroundWorker
        Return WriteBackgroundWorker
    End Function

    Friend Function GetLongWriteWorker() As System.ComponentModel.BackgroundWorker
        Return LongWriteBackgroundWorker
    End Function

    Friend Function GetWriteAllWorker() As System.ComponentModel.BackgroundWorker
        Return WriteAllBackgroundWorker
    End Function

    Friend Sub SetDecoderData(ByVal value As DecoderDataSet)
        DecoderDataSet = value
    End Sub

    Friend Sub SetBindingSource02(ByVal value As System.Windows.Forms.BindingSource)
        ParamTableBindingSource = value
    End Sub

    Friend Sub SetBindingSource03(ByVal value As System.Windows.Forms.BindingSource)
        ParamBitTableBindingSource = value
    End Sub

    ''' <summary>
    ''' True once InitializeEditState has bound the data sources.
    ''' </summary>
    Friend ReadOnly Property IsLoaded() As Boolean
        Get
            Return Initialized
        End Get
    End Property

    ''' <summary>
    ''' The key last pressed on the page (set by the main window); kept in _pressedKeys.
    ''' </summary>
    Friend Property LastKeyCode() As Keys
        Get
            Return _pressedKeys
        End Get
        Set(ByVal value As Keys)
            _pressedKeys = value
            _isKeyDown = True
        End Set
    End Property

    Private Sub WireHandlers()
        AddHandler ReadButton.Click, AddressOf OnReadClick
        AddHandler WriteButton.Click, AddressOf OnWriteClick
        AddHandler ReadAllButton.Click, AddressOf OnRangeClick
        AddHandler WriteAllButton.Click, AddressOf OnSendClicked
        AddHandler ReloadButton.Click, AddressOf OnSelectionChanged
        AddHandler DecoderResetButton.Click, AddressOf OnResetClick
        AddHandler CancelButton.Click, AddressOf OnCancelClick
        AddHandler ShowManualButton.Click, AddressOf OpenLinkClicked
        AddHandler EditParamsButton.Click, AddressOf OnApplyEdit
        AddHandler SaveChangesButton.Click, AddressOf OnDeleteFileClicked
        AddHandler CancelEditButton.Click, AddressOf OnCancelEdit
        AddHandler AddParamButton.Click, AddressOf OnAddParam
        AddHandler EditParamButton.Click, AddressOf OnEditParam
        AddHandler DeleteParamButton.Click, AddressOf OnDeleteParamClicked
        AddHandler ParamLetterTextBox.TextChanged, AddressOf OnAsciiInputChanged
        AddHandler LongAddressNumericUpDown.ValueChanged, AddressOf OnValueChanged
        AddHandler LongAddressRadioButton.CheckedChanged, AddressOf OnAdvancedToggled
        AddHandler ParamRadioButton.CheckedChanged, AddressOf OnAdvancedToggled
        AddHandler CategoryRadioButton.CheckedChanged, AddressOf OnSelectionRefresh
        AddHandler BitCheckBox0.CheckedChanged, AddressOf OnBit0Changed
        AddHandler BitCheckBox1.CheckedChanged, AddressOf OnBit1Changed
        AddHandler BitCheckBox2.CheckedChanged, AddressOf OnBit2Changed
        AddHandler BitCheckBox3.CheckedChanged, AddressOf OnBit3Changed
        AddHandler BitCheckBox4.CheckedChanged, AddressOf OnBit4Changed
        AddHandler BitCheckBox5.CheckedChanged, AddressOf OnBit5Changed
        AddHandler BitCheckBox6.CheckedChanged, AddressOf OnBit6Changed
        AddHandler BitCheckBox7.CheckedChanged, AddressOf OnBit7Changed
        AddHandler ReadAllBackgroundWorker.DoWork, AddressOf OnSyncDoWork
        AddHandler ReadAllBackgroundWorker.ProgressChanged, AddressOf OnSyncProgressChanged
        AddHandler ReadAllBackgroundWorker.RunWorkerCompleted, AddressOf OnSyncCompleted
        AddHandler ReadBackgroundWorker.DoWork, AddressOf OnReadDoWork
        AddHandler ReadBackgroundWorker.ProgressChanged, AddressOf OnWriteProgressChanged
        AddHandler ReadBackgroundWorker.RunWorkerCompleted, AddressOf OnWriteCompleted
        AddHandler WriteBackgroundWorker.DoWork, AddressOf OnReadCellDoWork
        AddHandler WriteBackgroundWorker.ProgressChanged, AddressOf OnReadProgressChanged
        AddHandler WriteBackgroundWorker.RunWorkerCompleted, AddressOf OnReadCompleted
        AddHandler LongReadBackgroundWorker.DoWork, AddressOf OnScanDoWork
        AddHandler LongReadBackgroundWorker.ProgressChanged, AddressOf OnScanProgressChanged
        AddHandler LongReadBackgroundWorker.RunWorkerCompleted, AddressOf OnScanCompleted
        AddHandler LongWriteBackgroundWorker.DoWork, AddressOf OnPairDoWork
        AddHandler LongWriteBackgroundWorker.ProgressChanged, AddressOf OnPairProgressChanged
        AddHandler LongWriteBackgroundWorker.RunWorkerCompleted, AddressOf OnLimitCompleted
        AddHandler WriteAllBackgroundWorker.DoWork, AddressOf OnDoWork
        AddHandler WriteAllBackgroundWorker.ProgressChanged, AddressOf OnProgressChanged
        AddHandler WriteAllBackgroundWorker.RunWorkerCompleted, AddressOf OnWorkerCompleted
    End Sub

End Class
End Namespace
