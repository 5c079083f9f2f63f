' Declares a sealed WinForms user control built from Krypton toolkit controls, one LBLed, a plain
' PictureBox and a JoystickBridge.JoystickDevice, all held as Friend WithEvents fields. The
' constructor runs InitializeComponent first. Dispose releases the designer component container,
' but only on an explicit dispose, and then always hands off to the base class. The private fields
' keep the control's working state: a ByteBitAccessor, a two-dimensional string array, name and
' flag arrays, a VB Collection, three byte counters and three edit flags. The three counters and
' the three flags all start at 0 or False.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class ConfigurationView
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs InitializeComponent before anything else. Every control field below has no initializer
    ''' except JS, so each one holds Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the component
        ' container throws. Without it, the base control's handle and children could be left
        ' undisposed.
        Try
            ' The e parameter is the usual disposing flag. When it is False, as on the finalizer
            ' path, AndAlso skips the container entirely, because other managed objects may
            ' already be finalized. The Nothing check covers the case where no components were
            ' ever registered.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This runs for both values of e, so the base UserControl always gets to release its
            ' own resources.
            MyBase.Dispose(e)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the same assembly. WithEvents lets
    ''' methods bind to their events with Handles clauses. Assigning a new instance to one of these
    ''' fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ActiveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CentralGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents DriveGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents SwitchGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents CalibrateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents STARTTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents F16Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge8 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F15Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge9 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F14Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge10 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F13Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge11 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F12Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge12 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F11Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge13 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F10Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge14 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    ''' <summary>
    ''' Unlike its neighbours, this button field is named F9 with no Button suffix. Any Handles
    ''' clause must use the name exactly as declared here.
    ''' </summary>
    Friend WithEvents F9 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents F8Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge7 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F7Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F6Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge5 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F5Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F1Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents STARTButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton23 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DirectionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents OFFTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents HoldTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F16TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F15TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F14TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F13TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F12TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F11TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F10TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F9TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F8TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F7TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F6TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F5TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F4TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F3TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F2TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F1TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents F0TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents DigitalRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents AnalogRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents AxisTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents AxisButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents POVTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents POVButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LocoDownTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LocoDownButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LocoUpTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LocoUpButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    ''' <summary>
    ''' This is a Krypton numeric up-down. Its value is a Decimal limited by the control's Minimum
    ''' and Maximum, so code reading it as a Byte or Integer must convert it.
    ''' </summary>
    Friend WithEvents ControlPadNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents DeviceListComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents F3Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents F4Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents F2Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton30 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton31 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton32 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents HoldButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OFFButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DirectionButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents F0Button As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' This is the only control from the LBSoft industrial controls library. It is a different type
    ''' from the Krypton controls, so the Krypton palette settings do not style it.
    ''' </summary>
    Friend WithEvents AttachedLED As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents DeleteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents EditButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' This is a standard WinForms PictureBox, not a Krypton control, so it does not follow the
    ''' Krypton theme.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NoteLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' This grid uses a button column, a combo-box column and two numeric up-down columns. Cell
    ''' values for the numeric columns come back as Decimal, and the combo column only accepts
    ''' values found in its item list.
    ''' </summary>
    Friend WithEvents SwitchDataGridView As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ButtonColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn
    Friend WithEvents BusColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewComboBoxColumn
    Friend WithEvents AddrColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewNumericUpDownColumn
    Friend WithEvents BitColumn As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewNumericUpDownColumn
    Friend WithEvents LocoImpulsNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ExtendedGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SwitchImpulsNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' As New creates the joystick object as part of field initialization, which happens before the
    ''' constructor body calls InitializeComponent. Being WithEvents, its events can be handled
    ''' through Handles clauses as soon as the instance exists.
    ''' </summary>
    Friend WithEvents JS As New JoystickBridge.JoystickDevice

    ''' <summary>
    ''' Also created by its field initializer, so it is never Nothing after construction. It is not
    ''' WithEvents, so none of its events can be bound through Handles.
    ''' </summary>
    Private _deviceSettings As New DeviceProtocol.ByteBitAccessor
    ''' <summary>
    ''' This is declared as a two-dimensional array with no bounds, so it is Nothing until a ReDim
    ''' or an assignment. Indexing it before then throws a NullReferenceException.
    ''' </summary>
    Private _cellValues(,) As String
    ''' <summary>
    ''' This array has no initial size and is Nothing until it is assigned.
    ''' </summary>
    Private _deviceNames() As String
    ''' <summary>
    ''' Both ProfileNames and ProfileFlags start as Nothing. Nothing in this class ties their
    ''' lengths together, so any code that indexes them in parallel must size them consistently.
    ''' </summary>
    Private ProfileNames() As String
    Private ProfileFlags() As Boolean

    ''' <summary>
    ''' This is a Microsoft.VisualBasic.Collection, not a generic list. Its indexes start at 1 and
    ''' its string keys are compared case-insensitively. Adding a duplicate key throws, and the
    ''' field stays Nothing until a new Collection is assigned.
    ''' </summary>
    Private NamedControls As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' All three byte fields start at 0 and can hold 0 to 255. Incrementing one past 255 raises an
    ''' OverflowException, unless integer overflow checks are turned off for the project.
    ''' </summary>
    Private _activeChannel As Byte
    Private _altCounter As Byte
    Private _otherCounter As Byte

    ''' <summary>
    ''' All three edit flags start as False. They are separate fields, so setting one does not
    ''' affect the others.
    ''' </summary>
    Private ValueEdited As Boolean
    Private NameEdited As Boolean
    Private ColorEdited As Boolean
    ''' <summary>
    ''' This starts as an empty string rather than Nothing, so members such as Length or Equals can
    ''' be called on it before any text box has been chosen.
    ''' </summary>
    Private SelectedTextBoxName As String = String.Empty

End Class
