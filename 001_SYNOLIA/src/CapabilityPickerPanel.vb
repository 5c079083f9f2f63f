' A Windows Forms user control that holds designer-declared Krypton controls, data bindings and
' background workers, together with state fields for working with a device session. Construction
' runs in a fixed order. The field initializers run first, creating the ControlGroup and fetching
' the device object from Startup.GetSession. InitializeComponent runs next, and WireHandlers runs
' last. Dispose releases the designer's component container before handing off to the base
' control. Because most fields are WithEvents, any Handles clauses bound to them follow whatever
' object each field currently references.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class CapabilityPickerPanel
    Inherits System.Windows.Forms.UserControl

#Region " Fields"

    ''' <summary>
    ''' A new ControlGroup is created for each panel instance. Because the field is WithEvents,
    ''' assigning a different object moves any Handles-bound handlers to the new one.
    ''' </summary>
    Friend WithEvents CU As New DeviceProtocol.ControlGroup

    ''' <summary>
    ''' The initializer runs once per instance, before the constructor body. Its result comes from
    ''' Startup.GetSession at that moment, so a session created later is not picked up unless the
    ''' field is reassigned.
    ''' </summary>
    Friend WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()

    ''' <summary>
    ''' These descriptor collections start as Nothing and stay that way until code assigns them, so
    ''' readers must allow for Nothing.
    ''' </summary>
    Private _manufacturerProperties As System.ComponentModel.PropertyDescriptorCollection
    Private _decoderProperties As System.ComponentModel.PropertyDescriptorCollection
    Private xCVBitPropertyDesriptors As System.ComponentModel.PropertyDescriptorCollection
    Private _descriptorsByKey As System.ComponentModel.PropertyDescriptorCollection

    Private _lookupProps As System.ComponentModel.PropertyDescriptorCollection

    ''' <summary>
    ''' These fields start at the type defaults: 0 for the numbers and Nothing for the string.
    ''' </summary>
    Private NumericValue As Integer
    Private ModeCode As Byte
    Private ResultText As String

    Private _sessionGuid As System.Guid

    ''' <summary>
    ''' Both initialisers restate the Boolean default. The flag stays False until code sets it.
    ''' </summary>
    Private b_flgFullInit As Boolean = False
    Private _isBusy As Boolean = False

    Private ParamRegister As Byte
    Private ParamStatus As Byte
    Private ParamTag As Byte
    Private ParamLevel As Byte

    ''' <summary>
    ''' VB array declarations give the upper bound, not the length. For example, KeyBytes(2) has
    ''' three elements, indexed 0 through 2, and the same holds for the other two arrays.
    ''' </summary>
    Private KeyBytes(2) As Byte
    Private ValueBytes(2) As Byte
    Private _slotEnabled(2) As Boolean

    Private CurrentCap As Object

    ''' <summary>
    ''' SelectedCap is Friend, so other code in the same assembly can read or set it. DeviceCap
    ''' stays private to the panel.
    ''' </summary>
    Friend SelectedCap As DeviceProtocol.ProgCap
    Private DeviceCap As DeviceProtocol.ProgCap

    Private HardwareState As DeviceProtocol.DeviceInfo

    ''' <summary>
    ''' Both requests start as Nothing, so code must check them before use.
    ''' </summary>
    Private Request As DeviceProtocol.BelrebexDevice.ChannelUpdate = Nothing
    Private DeviceRequest As DeviceProtocol.BelrebexDevice.ChannelUpdate = Nothing

    Private IsBusy As Boolean = False

    Private IsCompleted As Boolean = False

#End Region


#Region " Component Desiger"

    ''' <summary>
    ''' The field initializers for CU and BELREBEX have already run by the time InitializeComponent is
    ''' called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' WireHandlers runs after InitializeComponent, so the designer-created controls already
        ' exist by the time it runs.
        WireHandlers()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' When e is True, the call came through Dispose(), so managed components are released.
            ' When e is False, the call came from finalization, and they are left alone. AndAlso
            ' skips the Nothing check entirely on that path.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Designer controls are declared WithEvents so that Handles clauses can bind to them. Each
    ''' field is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents DetectDecoderButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Work placed in a BackgroundWorker's DoWork runs off the UI thread. ProgressChanged and
    ''' RunWorkerCompleted are raised on the UI thread when the worker is started from it. Only
    ''' those two handlers should touch the Krypton controls.
    ''' </summary>
    Friend WithEvents DetectBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveProgLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ResetDataButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveProgBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveLocoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgressBar1 As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents ProgressLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Each BindingSource sits between a data set table and the bound controls. Moving its current
    ''' position changes which row every control bound to it shows.
    ''' </summary>
    Friend WithEvents ManufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DecoderDataSet As SYNOLIA.DecoderDataSet
    Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SUSIManufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LocoDecoderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BELREBEXDataDataSet As SYNOLIA.BELREBEXDataDataSet
    ''' <summary>
    ''' The table adapters move rows between the typed data sets and their backing store. The
    ''' manager coordinates saving across adapters.
    ''' </summary>
    Friend WithEvents LocoDecoderTableAdapter As Global.LocoDecoderAdapter
    Friend WithEvents BELREBEXDataTableAdapterManager As Global.TableAdapterManager3
    Friend WithEvents LocoUserDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LocoUserDataTableAdapter As Global.LocoUserDataTableAdapter
    Friend WithEvents InfoGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents SManufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents SUSICheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ManufacturerComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents SUSIComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SVersionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents DecoderComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ArticleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ArticleTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents SVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VersionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SManufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NewDecoderGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents ProgTypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgTypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents FDecCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' The numeric up-down controls clamp entered values to their configured Minimum and Maximum.
    ''' </summary>
    Friend WithEvents AddressNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FormatComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents LocoNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents FSComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents FAddrCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ReloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LocoValueBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LocoValueTableAdapter As Global.LocoValueAdapter
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LocoNoNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' These binding sources all share the same binding rules: setting their DataSource or
    ''' DataMember changes what their bound controls list.
    ''' </summary>
    Friend WithEvents ParamTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
#End Region

End Class
