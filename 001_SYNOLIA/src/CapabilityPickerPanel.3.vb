Imports System.Math
Imports System.Management
Imports System.ComponentModel
Imports DeviceProtocol

Partial Public NotInheritable Class CapabilityPickerPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Controls and data sources are WithEvents so their events can be handled through Handles
    ''' clauses. Replacing one of these fields at run time moves those handlers to the new object.
    ''' </summary>
'    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
'    Friend WithEvents _detectDecoderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _detectBackgroundWorker As System.ComponentModel.BackgroundWorker
'    Friend WithEvents _saveProgLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _resetDataButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _saveProgBackgroundWorker As System.ComponentModel.BackgroundWorker
'    Friend WithEvents _saveLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _saveBackgroundWorker As System.ComponentModel.BackgroundWorker
'    Friend WithEvents _progressLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _progressBar1 As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
'    Friend WithEvents _progressLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _manufacturersBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _decoderDataSet As SYNOLIA.DecoderDataSet
'    Friend WithEvents _decoderTableBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _susiManufacturersBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _locoDecoderBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _belrebexDataDataSet As SYNOLIA.BELREBEXDataDataSet
'    Friend WithEvents _locoDecoderTableAdapter As LocoDecoderAdapter
'    Friend WithEvents _belrebexDataTableAdapterManager As TableAdapterManager3
'    Friend WithEvents _locoUserDataBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _locoUserDataTableAdapter As LocoUserDataTableAdapter
'    Friend WithEvents _infoGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
'    Friend WithEvents _sManufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _susiCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
'    Friend WithEvents _manufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _susiComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _kryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _kryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _versionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _decoderNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
'    Friend WithEvents _decoderComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _articleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _articleTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
'    Friend WithEvents _sVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _versionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
'    Friend WithEvents _kryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _sManufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _newDecoderGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
'    Friend WithEvents _progTypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _progTypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _fDecCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
'    Friend WithEvents _kryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _addressNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
'    Friend WithEvents _kryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _formatComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _locoNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
'    Friend WithEvents _fsComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
'    Friend WithEvents _fAddrCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
'    Friend WithEvents _kryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _kryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _reloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _cancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _locoValueBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _locoValueTableAdapter As LocoValueAdapter
'    Friend WithEvents _kryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents _locoNoNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
'    Friend WithEvents _paramTableBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _paramBitTableBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _paramCommonNamesBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _paramDisplayTypesBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _paramGroupsBindingSource As System.Windows.Forms.BindingSource

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses follow whatever object is assigned to
    ''' them. Assigning a new unit moves the handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents _commandUnit As DeviceProtocol.ControlGroup
    Private WithEvents _belrebexUnit As DeviceProtocol.BelrebexDevice

    ''' <summary>
    ''' Zeroes one channel of the device, copies its level, title and group into DeviceRequest, then
    ''' rebuilds the bindings. adr is not range-checked here and goes unchanged to every call.
    ''' _belrebexUnit must be assigned first, or the first call throws NullReferenceException.
    ''' </summary>
    Public Sub ApplyDecodeState(ByVal adr As Integer)
        ' All five channel fields are set to 0. Calling this twice for the same adr repeats the
        ' same writes.
        _belrebexUnit.SetFlagsB(adr, 0)
        _belrebexUnit.SetStatus(adr, 0)
        _belrebexUnit.SetRank(adr, 0)
        _belrebexUnit.SetWeight(adr, 0)
        _belrebexUnit.SetFlagsA(adr, 0)

        ' DeviceRequest is filled only after the five setters above, so level, title and group are
        ' read from the unit once this channel has been zeroed.
        DeviceRequest.Address = adr
        DeviceRequest.Level = _belrebexUnit.GetLevel(adr)
        DeviceRequest.Title = _belrebexUnit.GetTitle(adr)
        DeviceRequest.Group = _belrebexUnit.GetGroup(adr)

        ' Bindings are rebuilt and state refreshed last, after DeviceRequest already holds this
        ' address and the values just read for it.
        InitializeBindings()
        RefreshState()

    End Sub
End Class
