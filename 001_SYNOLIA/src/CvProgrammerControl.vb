' Declares the controls, data components and working state of a user control that edits a set of
' numbered parameter values. The controls are a parameter tree, a numeric value box and eight
' indexed rows of bit labels and check boxes. Values come through two typed data sets, their table
' adapters and a group of binding sources. Four background workers are declared next to progress
' labels and a progress bar. Private arrays of 1025 entries and a set of status flags make up the
' state that the event handlers share. The constructor only builds the layout, so any setup beyond
' that happens in those handlers.
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports System.Timers

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class CvProgrammerControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the component container
        ' throws, so the control's window handle and child controls are released in every case.
        Try
            ' Components are disposed only on the explicit path, where e is True. When the call
            ' comes from finalization, e is False and the container is left alone, because its
            ' members may already have been finalized.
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
    ''' WithEvents lets methods attach to these fields with Handles clauses. Assigning a new
    ''' instance to such a field moves its handlers to the new object, and setting it to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents TitleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamTreeView As ComponentFactory.Krypton.Toolkit.KryptonTreeView
    ''' <summary>
    ''' The typed data set holds the tables, and the binding sources below pass their current rows
    ''' to the bound controls.
    ''' </summary>
    Friend WithEvents DecoderDataSet As SYNOLIA.DecoderDataSet
    Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TableAdapterManager As TableAdapterManager
    Friend WithEvents ParamTableBindingSource As System.Windows.Forms.BindingSource

    Friend WithEvents ParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamCommonNamesTableAdapter As DecoderTableAdapter2

    Friend WithEvents ParamNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' The value box and the rows indexed 0 to 7 form the editing surface. Each index has a number
    ''' label, a check box and a text label that share the same digit.
    ''' </summary>
    Friend WithEvents ParamValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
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
    Friend WithEvents ProgStatusPercentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgStatusTextLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents DescriptionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents WriteAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReadAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents WriteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton

    Friend WithEvents BitDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ParamButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a pool thread. When it is created on the UI thread,
    ''' ProgressChanged and RunWorkerCompleted are raised back on that thread, so controls should be
    ''' touched only from those events and not from DoWork.
    ''' </summary>
    Friend WithEvents ReadAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WriteAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FKParamTableParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamTypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents POMRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ProgTrackRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents LocoValueBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BELREBEXDataDataSet As SYNOLIA.BELREBEXDataDataSet
    Friend WithEvents LocoDecoderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LocoDecoderTableAdapter As LocoDecoderAdapter
    Friend WithEvents TableAdapterManager1 As TableAdapterManager3
    Friend WithEvents LocoValueTableAdapter As LocoValueAdapter
    Friend WithEvents ParamIDLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ManufacturerLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ManufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ReloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CategoryRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents AscendentRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents UpdateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KLoco1 As DashboardPanel
    Friend WithEvents PowerButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Friend WithEvents ShowManualButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OPMODELabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OPMODENamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OPMODENamesTableAdapter As DataAdapterHost
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ADDRESSLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LetterPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ParamLetterTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox

#Region " private variables "
    ''' <summary>
    ''' Field initializers run before the constructor body, so Startup.GetSession is called before
    ''' InitializeComponent creates any control. An exception thrown there stops construction of the
    ''' whole control.
    ''' </summary>
    Private _decoderDatabase As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Private _decoderFamily As String
    Private _cvAccessor As New DeviceProtocol.BlockCipher

    '----------------------------------------------------------------
    'Programming friend TypeVariables
    '----------------------------------------------------------------
    Private _progressTracker As New DeviceProtocol.RegisterAccessor
#End Region

    ''' <summary>
    ''' These reference fields start as Nothing and are not set by declaration or constructor. Code
    ''' that reads them must assign them first.
    ''' </summary>
    Private _updateDialog As SYNOLIA.KDecoderUpdateDialog
    Private _paramDescriptors As PropertyDescriptorCollection
    Private _addressProperties As PropertyDescriptorCollection
    Private _bitProperties As PropertyDescriptorCollection
    Private _paramValueDescriptors As PropertyDescriptorCollection
    Private _bitDescriptors As PropertyDescriptorCollection
    Private _bitLabelDescriptors As PropertyDescriptorCollection
    Private _bitValueDescriptors As PropertyDescriptorCollection
    Private _categoryDescriptors As PropertyDescriptorCollection
    '----------------------------------------------------
    'Programming vars
    '----------------------------------------------------
    Private _cvValues(1024) As Byte
    ''' <summary>
    ''' A new control starts with _isReady True and _isBusy, _aborted, _hasChanges and the dialog
    ''' flags False. That means it begins idle and unchanged.
    ''' </summary>
    Private _isReady As Boolean = True
    Private _dialogActive As Boolean = False
    Private _dialogOkPressed As Boolean = False
    Private _bitEnabled(1024) As Boolean
    Private _bitChanged(1024) As Boolean
    Private _bitSelected(1024) As Boolean
    Private _bitColors(1024) As Color
    Private _paramIndex As Integer
    ''' <summary>
    ''' With _maxParam these give a default span of 1 to 1024, which lies inside the 0 to 1024
    ''' bounds of the arrays above.
    ''' </summary>
    Private _rangeStart As Integer = 1
    Private _maxParam As Integer = 1024
    Private _hasChanges As Boolean = False
    Private _failedCv As Integer = 0
    Private _aborted As Boolean = False
    Private _isBusy As Boolean = False
    Private _address As Integer = 0
    ''' <summary>
    ''' Guid is a value type, so _locoId holds Guid.Empty rather than Nothing until it is assigned.
    ''' A test for an unset id must compare against Guid.Empty.
    ''' </summary>
    Private _locoId As Guid
    Private _decoderNumber As Integer
    Private _secondaryValue As Integer
    Private _primaryValue As Integer
    Private _progCap As DeviceProtocol.ProgCap
    Private _isLocked As Boolean = False
    ''' <summary>
    ''' Each control instance creates its own ControlGroup. Two instances of this control therefore
    ''' hold separate objects and do not share this field.
    ''' </summary>
    Private _portLock As New DeviceProtocol.ControlGroup
    Private _normalColor As Color = Color.Black
    Private _documentPath As String

    ''' <summary>
    ''' Every WithEvents field is Nothing until InitializeComponent returns, so no code that touches
    ''' a control may run before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
