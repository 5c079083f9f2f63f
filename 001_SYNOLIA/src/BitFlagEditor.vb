' Declares the designer half of a user control that shows a parameter tree, a numeric value box,
' and eight rows of bit number label, checkbox and label for suffixes 0 to 7, along with buttons,
' a progress bar, status labels, grid columns and binding sources over a typed dataset. Six
' background workers are declared for read, write, read-all, write-all, long-read and long-write
' work. The class also holds editor state: a device session taken from Startup.GetSession() when
' the instance is built, a config block, property descriptor collections and four parallel per-bit
' arrays. Construction builds the controls first and then wires handlers, and Dispose releases the
' component container before the base control.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class BitFlagEditor
    Inherits System.Windows.Forms.UserControl

    'Windows 窗体设计器所必需的

    Friend WithEvents DecoderGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ParamTreeView As ComponentFactory.Krypton.Toolkit.KryptonTreeView
    Friend WithEvents DecoderDataSet As SYNOLIA.DecoderDataSet
    Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' BitNoLabel, BitCheckBox and BitLabel are three separate sets of fields, each running from
    ''' suffix 0 to 7 rather than being arrays, so code that walks the bits must address the
    ''' matching suffix in all three sets by hand.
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
    Friend WithEvents ReloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BitDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BitPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ParamButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' On a BackgroundWorker, DoWork runs on a thread-pool thread, while ProgressChanged and
    ''' RunWorkerCompleted are raised on the context that started it. Calling RunWorkerAsync while a
    ''' worker is still busy throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents ReadAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LongReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LongWriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WriteAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FkParamTableParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecoderResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AscendentRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents CategoryRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents LegacySxLabelExt As System.Windows.Forms.Label
    Friend WithEvents LegacySxLabel As System.Windows.Forms.Label
    Friend WithEvents ActivationPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonWrapLabel5 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonWrapLabel4 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel3 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonRadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton8 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

    ''' <summary>
    ''' The field initializer runs inside the constructor, after MyBase.New() and before
    ''' InitializeComponent, so each editor instance takes its session from Startup.GetSession() at
    ''' that moment. Because the field is WithEvents, any Handles clauses on it follow whatever
    ''' object is later assigned to the field.
    ''' </summary>
    Friend WithEvents BelrebexDevice As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    ''' <summary>
    ''' Each editor builds its own config block, while _configData stays Nothing until some code
    ''' assigns it, so anything that reads it earlier gets Nothing.
    ''' </summary>
    Private _configStore As DeviceProtocol.ConfigBlock = New DeviceProtocol.ConfigBlock()
    Private _configData As DeviceProtocol.ConfigBlock.ConfigData = Nothing
    ''' <summary>
    ''' All five descriptor collections start as Nothing and hold nothing until they are assigned.
    ''' </summary>
    Private _paramPropertyDescriptors As System.ComponentModel.PropertyDescriptorCollection
    Private _bitPropertyDescriptors As System.ComponentModel.PropertyDescriptorCollection
    Private _groupPropertyDescriptors As System.ComponentModel.PropertyDescriptorCollection
    Private _chapterProperties As System.ComponentModel.PropertyDescriptorCollection
    Private _commonNamePropertyDescriptors As System.ComponentModel.PropertyDescriptorCollection
    ''' <summary>
    ''' In VB the 1024 is the upper index, not the length, so each of these four arrays has 1025
    ''' entries, 0 through 1024. Sharing that bound lets one index address matching value, active,
    ''' changed and colour entries, and any index outside 0..1024 raises IndexOutOfRangeException.
    ''' </summary>
    Private _bitValues(1024) As Byte
    Private _activeFlags(1024) As Boolean
    Private _bitChanged(1024) As Boolean
    Private _bitColors(1024) As System.Drawing.Color
    ''' <summary>
    ''' Defaults to 0, the first entry of the per-bit arrays, until it is assigned.
    ''' </summary>
    Private _currentBitIndex As Integer
    Private _channelCount As Integer = 0
    ''' <summary>
    ''' The two busy flags are independent and both start False.
    ''' </summary>
    Private _isBusy As Boolean = False
    Private _isBusy2 As Boolean = False
    Private _filePath As String
    ''' <summary>
    ''' Friend scope lets other code in the same assembly read or set the loaded flag; it starts
    ''' False.
    ''' </summary>
    Friend _isLoaded As Boolean = False
    Private _paramState As ActionHandler

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' The controls only exist once InitializeComponent has run, so this call must stay after
        ' it for any wiring that touches them.
        WireHandlers()
    End Sub

    'UserControl 重写了 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base control is disposed even if disposing the
        ' component container throws.
        Try
            ' When disposing is False, as on a finalizer path, the container is left alone.
            ' AndAlso skips the Dispose call when no container was ever created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This line runs on every path, passing the same disposing flag on to the base
            ' control.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
