' Declares the designer-managed parts of a Windows Forms user control for byte-sized values held
' by address: Krypton labels, numeric up-downs, eight bit check boxes, buttons, binding sources
' over DecoderDataSet, table adapters and six background workers. It also holds per-address state
' arrays, the session from Startup.GetSession, and edit, write and error flags shared by the rest
' of the class. The constructor builds the control tree through InitializeComponent, and Dispose
' releases the component container before the base control. With Option Strict On, a Decimal from
' a numeric up-down's Value needs an explicit conversion such as CByte before it can go into a
' Byte slot.
Option Explicit On
Option Strict On

Imports System.Environment
Imports System.ComponentModel

Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KDCCProgramControlNew
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the designer fields WithEvents lets handlers written with Handles clauses attach
    ''' automatically when InitializeComponent assigns each field, and detach if the field is later
    ''' reassigned.
    ''' </summary>
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents TitleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecoderDataSet As DecoderDataSet
    Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ParamNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' The suffixes 0 to 7 on these labels, the check boxes and the bit labels below match the
    ''' eight bit positions of a Byte, where bit n has weight 2^n; for example, bits 0 and 7
    ''' together give 1 + 128 = 129.
    ''' </summary>
    Friend WithEvents BitNoLabel0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitNoLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' The check boxes are declared from bit 7 down to bit 0, but each suffix still names the bit
    ''' position, not the declaration order.
    ''' </summary>
    Friend WithEvents BitCheckBox7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitCheckBox0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents BitLabel0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LongAddressRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ParamRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ProgStatusPercentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgStatusTextLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents DescriptionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents WriteAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReadAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents WriteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LongAddressNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BitDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ParamButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Each BackgroundWorker runs its DoWork handler on a thread-pool thread. Control updates
    ''' therefore belong in ProgressChanged or RunWorkerCompleted, which run on the UI thread when
    ''' the worker is started from it.
    ''' </summary>
    Friend WithEvents ReadAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LongReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LongWriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WriteAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FKParamTableParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecoderResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CategoryRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents AscendentRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ShowManualButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents EditParamsButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveChangesButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelEditButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents EditParamButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DeleteParamButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ManufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AddParamButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgrammerToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LetterPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ParamLetterTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GUIDTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The Global qualifier resolves these adapter types from the root namespace, so they are not
    ''' looked up inside the enclosing SYNOLIA namespace.
    ''' </summary>
    Friend WithEvents ParamGroupsTableAdapter As Global.ParamGroupsTableAdapter
    Friend WithEvents TableAdapterManager As Global.TableAdapterManager
    Friend WithEvents KDCCProgramControlNewBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ManufacturersTableAdapter As Global.ManufacturersTableAdapter
    Friend WithEvents DecoderTableTableAdapter As Global.DecoderTableAdapter3
    Friend WithEvents ParamTableTableAdapter As Global.DecoderTableAdapter
    Friend WithEvents ParamTreeView As ComponentFactory.Krypton.Toolkit.KryptonTreeView

    ''' <summary>
    ''' Starting as String.Empty means the key is never Nothing before its first assignment, so
    ''' string members can be called on it safely.
    ''' </summary>
    Private SelectedFileKey As String = String.Empty

#Region "Global variables"
    ''' <summary>
    ''' Field initializers run at construction time, before the constructor body calls
    ''' InitializeComponent. The session is therefore already assigned when the designer code runs.
    ''' Because the field is WithEvents, any Handles BELREBEX handlers attach at this assignment. They
    ''' move to the new object if the field is reassigned.
    ''' </summary>
    Friend WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    ''' <summary>
    ''' Both objects are created once per control instance when the fields are initialized, before
    ''' the constructor body runs.
    ''' </summary>
    Private _classicDriver As DeviceProtocol.BlockCipher = New DeviceProtocol.BlockCipher()
    Private _coils As DeviceProtocol.RegisterAccessor = New DeviceProtocol.RegisterAccessor()
    ''' <summary>
    ''' These descriptor collections stay Nothing until they are assigned, so any code that reads
    ''' them must run after that assignment.
    ''' </summary>
    Private _paramDescriptors As PropertyDescriptorCollection
    Private _bitDescriptors As PropertyDescriptorCollection
    Private _addressDescriptors As PropertyDescriptorCollection
    Private _displayTypeDescriptors As PropertyDescriptorCollection
    Private _commonNameDescriptors As PropertyDescriptorCollection
    ''' <summary>
    ''' In VB an array declared with (1024) has upper bound 1024 and holds 1025 elements, indexed 0
    ''' to 1024. Every address from _minParamAddress to _maxParamAddress, that is 1 to 1024, can
    ''' therefore index this array directly, and element 0 lies outside that range.
    ''' </summary>
    Private _paramValues(1024) As Byte
    ''' <summary>
    ''' These three flag arrays and _cellColors share the bounds of _paramValues, so one address
    ''' selects matching entries in all five arrays; they start all False or all empty colors.
    ''' </summary>
    Private _changedFlags(1024) As Boolean
    Private _pendingFlags(1024) As Boolean
    Private _editedFlags(1024) As Boolean
    ''' <summary>
    ''' Defaults to 0, which is below _minParamAddress, until a value is assigned.
    ''' </summary>
    Private _selectedAddress As Integer
    Private _isLoading As Boolean = False
    Private _allowEdit As Boolean = False
    Private _activeColor As Color
    Private _contentTextColor As Color
    Private _cellColors(1024) As Color
    Private _currentParamText As String
    Private _deleteConfirmed As Boolean = False
    ''' <summary>
    ''' The inclusive range 1 to 1024 covers 1024 addresses, so a loop from min to max runs 1024
    ''' times and never reaches index 0.
    ''' </summary>
    Private _minParamAddress As Integer = 1
    Private _maxParamAddress As Integer = 1024
    Private _isWriting As Boolean = False
    Private _isCancelled As Boolean = False
    Private _confirmWrite As Boolean = False
    ''' <summary>
    ''' The starting value 0 is below _minParamAddress and so matches no address in that range.
    ''' </summary>
    Private _errorIndex As Integer = 0
    Private _hasError As Boolean = False
    Private _hasUnlisted As Boolean = False
    Private _isAllWriting As Boolean = False
    Private _isDecoderReset As Boolean = False
    ''' <summary>
    ''' Keys is a flags enumeration, so modifier keys combine with Or; for example, Keys.Control Or
    ''' Keys.A holds both. These two fields are Friend, so other code in the assembly can read and
    ''' set them.
    ''' </summary>
    Friend _pressedKeys As Keys
    Friend _isKeyDown As Boolean = False
    ''' <summary>
    ''' The delegate field holds Nothing until it is assigned, and invoking it while it is Nothing
    ''' throws, so any call needs a Nothing check first.
    ''' </summary>
    Private _editStartedCallback As EditStartedHandler
    Private _bitEditState As BitEditState
#End Region

#Region "Constructor and destructor"

    ''' <summary>
    ''' Initializes the control
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    '''  Destroys the control
    ''' </summary>
    ''' <param name="disposing"></param>
    ''' <remarks></remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' disposing is True for an explicit Dispose call and False on the finalizer path,
            ' where other managed objects may already be finalized and must not be touched.
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Control's Dispose releases the child controls and the window handle, so it runs
            ' last, after the components this class owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
End Class
End Namespace
