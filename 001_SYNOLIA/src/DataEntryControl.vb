' Declares the fields of a sealed Windows Forms user control: Krypton panels, labels, combo boxes,
' text boxes, buttons and a progress bar, six BackgroundWorker components, binding sources, two
' typed data sets with table adapters and an adapter manager, and device protocol objects. All of
' these are Friend WithEvents fields, so event handlers can attach to them through Handles
' clauses. Private fields hold the control's working state: fixed-size byte and flag buffers,
' programming-capability values, session and entry objects, and busy flags and counters.
' Construction runs every field initializer first, then InitializeLayout, then InitializeHandlers.
' Dispose releases the component container before handing off to the base class.
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary
Imports AC.ExtendedRenderer.Toolkit


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class DataEntryControl
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind with Handles clauses, and assigning a new object to any of
    ''' these fields moves those handlers from the old object to the new one. Replacing a control at
    ''' runtime therefore keeps its handlers wired, while assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _addressCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _fsComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _formatComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _addressNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _addressLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _detectDecoderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _cvLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _valueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Each BackgroundWorker runs DoWork off the UI thread. When a worker is started from the UI
    ''' thread, its ProgressChanged and RunWorkerCompleted events are raised back on that thread, so
    ''' labels and the progress bar should be updated only from those events, not from DoWork.
    ''' </summary>
    Friend WithEvents _detectBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _decoderComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _typeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _locoNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _sVersionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _versionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _articleTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _sVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _sManufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _numberLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _articleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _versionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _titleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _newDecoderGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _infoGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _productLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _powerButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _saveProgLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _fDecCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _susiComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _resetDataButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _manufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _saveProgBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _progLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _saveLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _locoPanel As DashboardPanel
    Friend WithEvents _saveBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _progBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _progressLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progressBar1 As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents _progressLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _manufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _decoderDataSet As SYNOLIA.DecoderDataSet
    Friend WithEvents _decoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _locoDecoderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _belrebexDataDataSet As SYNOLIA.BELREBEXDataDataSet
    Friend WithEvents _locoDecoderTableAdapter As LocoDecoderAdapter
    Friend WithEvents _belrebexDataTableAdapterManager As TableAdapterManager3
    Friend WithEvents _locoUserDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _locoUserDataTableAdapter As LocoUserDataTableAdapter
    Friend WithEvents _progTypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progTypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _susiCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _sManufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _locoNoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _locoNoNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _readAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _writeAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _paramTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _susiManufacturersBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Created by a field initializer, which VB runs after the base UserControl constructor and
    ''' before the body of New. Because the field is WithEvents, any Handles-bound methods are
    ''' already connected before InitializeLayout runs.
    ''' </summary>
    Friend WithEvents _commandUnit As DeviceProtocol.ControlGroup = New DeviceProtocol.ControlGroup()
    ''' <summary>
    ''' Obtained from Startup.GetSession() at the same point as the line above, so if that call
    ''' throws, the control cannot be constructed at all.
    ''' </summary>
    Friend WithEvents _decoderLink As DeviceProtocol.BelrebexDevice = Startup.GetSession()

#Region " Private Variables "

    Private _commonNameProperties As System.ComponentModel.PropertyDescriptorCollection
    Private _bitDescriptors As System.ComponentModel.PropertyDescriptorCollection
    Private _bitTableProperties As System.ComponentModel.PropertyDescriptorCollection
    Private _bitKeys As System.ComponentModel.PropertyDescriptorCollection
    Private _cvValue As Integer
    Private _decoderFamily As Byte
    Private _lastReport As String
    Private _sessionId As System.Guid
    Private _extendedAddressing As Boolean = False
    Private _dataLoaded As Boolean = False
    Private _cvHighByte As Byte
    Private _cvLowByte As Byte
    Private _baseValue As Byte
    Private _extraValue As Byte
    ''' <summary>
    ''' VB array bounds give the highest index, so New Byte(2) holds three entries, indices 0 to 2.
    ''' _itemKeys, _itemValues and _cvChanged share that length, so any index from 0 to 2 is valid
    ''' in all three.
    ''' </summary>
    Private _itemKeys As Byte() = New Byte(2) {}
    Private _itemValues As Byte() = New Byte(2) {}
    Private _cvChanged As Boolean() = New Boolean(2) {}
    Private _capability As DeviceProtocol.ProgCap
    Private _selectedCap As DeviceProtocol.ProgCap
    Private _defaultCap As DeviceProtocol.ProgCap
    Private _deviceSession As DeviceProtocol.DeviceInfo
    ''' <summary>
    ''' Starts as Nothing, so code that reads it must handle that case until an entry has been
    ''' assigned.
    ''' </summary>
    Private _currentBelrebexEntry As DeviceProtocol.BelrebexDevice.ChannelUpdate = Nothing
    Private _isBusy As Boolean = False
    Private _pendingId As Integer = 0
    Private _filterName As String = String.Empty
    ''' <summary>
    ''' The cipher, register accessor and config block are created once for each control instance by
    ''' these initializers, so they already exist when the constructor body runs.
    ''' </summary>
    Private _cipher As DeviceProtocol.BlockCipher = New DeviceProtocol.BlockCipher()
    Private _session As DeviceProtocol.RegisterAccessor = New DeviceProtocol.RegisterAccessor()
    Private _catalog As DeviceProtocol.ConfigBlock = New DeviceProtocol.ConfigBlock()
    ''' <summary>
    ''' New Byte(896) allocates 897 entries, indices 0 to 896. _cvLoaded is created with the same
    ''' bound, so an index valid in one array is valid in the other, and an index of 897 or more
    ''' throws IndexOutOfRangeException in both.
    ''' </summary>
    Private _cellBuffer As Byte() = New Byte(896) {}
    Private _cvLoaded As Boolean() = New Boolean(896) {}
    ''' <summary>
    ''' Also starts as Nothing and needs the same check as _currentBelrebexEntry before use.
    ''' </summary>
    Private _currentEntry As DeviceProtocol.ConfigBlock.ProbeResult = Nothing
    Private _errorCount As Integer = 0
    Private _busy As Boolean = False

#End Region

    ''' <summary>
    ''' The order is fixed: InitializeLayout runs before InitializeHandlers, and both run after all
    ''' the field initializers above. The device objects, buffers and worker fields are therefore
    ''' already in place when either method executes.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeLayout()
        InitializeHandlers()

    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when Dispose is called from a finalizer; the managed component
            ' container is then left alone. The Nothing check covers a control whose container was
            ' never created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base UserControl is disposed even if disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
