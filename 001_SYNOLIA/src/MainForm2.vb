' Declares the main window as a Krypton toolkit form, holding references to its menus, status bar,
' header groups, tab pages and the project's own panels, plus the device and dialog objects the
' window works with. Field initializers create the settings store, fetch the device session from
' Startup.GetSession, and build the control group, both dialogs and a MainForm3 as soon as an
' instance is constructed. The constructor then builds the controls with InitializeComponent and
' only afterwards calls WireHandlers, so wiring runs against controls that already exist. Dispose
' releases the designer's component container together with the form.
Imports System.ComponentModel
Imports System.Management
Imports System.Security.Cryptography
Imports System.Threading
Imports LBIndustrialCtrls
Imports System.ComponentModel.Design
Imports System.Xml.XPath
Imports System.Windows.Forms

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to whatever object the
    ''' field currently holds; assigning a new object to a field detaches the handlers from the old
    ''' one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents HeaderGroup4 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents buttonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents headerGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents buttonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents SizeChangedPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SizeChangedPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ExtraComponent As StatusPanel
    Friend WithEvents buttonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents headerGroup3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents buttonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents Panel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ManagerComponent As DeviceTestPanel
    Friend WithEvents StateComponent As DecoderStatusControl
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckedMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents DataComponent As LocoTable
    Friend WithEvents BindingComponent As SwitchBoardControl
    Friend WithEvents SettingsComponent As ActionPanel
    Friend WithEvents ClickMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLabel01 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolButton01 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton02 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlowPanel01 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowPanel02 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents MenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewHost As DecoderManagerControl
    Friend WithEvents TabPage01 As System.Windows.Forms.TabPage
    Friend WithEvents ContentHost As SettingsView
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop, so its handlers
    ''' may touch controls directly but freeze the window for as long as they run.
    ''' </summary>
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents TileHost As SettingsPage
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLabel02 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClickMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Created per form instance during construction, before the constructor body runs, so it is
    ''' never Nothing once New returns.
    ''' </summary>
    Private _controlLink As DecoderDataSetModule.SettingsStore = New DecoderDataSetModule.SettingsStore()
    ''' <summary>
    ''' Startup.GetSession is called once for each MainForm2 instance while fields are initialized;
    ''' because the field is WithEvents, any Handles methods for its events are hooked at the moment
    ''' the value is assigned.
    ''' </summary>
    Friend WithEvents belrebexInterface As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Friend WithEvents centralUnit As DeviceProtocol.ControlGroup = New DeviceProtocol.ControlGroup()

    ''' <summary>
    ''' Both dialogs and the MainForm3 below are built eagerly with this form rather than when first
    ''' shown, so their construction cost is paid at startup.
    ''' </summary>
    Friend WithEvents dccTestDialog As SYNOLIA.DCCTestDialog = New SYNOLIA.DCCTestDialog()
    Friend WithEvents visualDisplay As MainForm3 = New MainForm3()
    ''' <summary>
    ''' An upper bound of 0 gives exactly one element, index 0, which starts as Nothing; storing
    ''' more slots needs a ReDim first.
    ''' </summary>
    Private _slots(0) As DashboardPanel

    Private _currentIndex As Integer = 0
    Private _klocoDialog As SYNOLIA.KlocoDialog = New SYNOLIA.KlocoDialog()
    ''' <summary>
    ''' Both sizes stay 0 until something assigns them, so any code reading them earlier gets zero.
    ''' </summary>
    Private _expandedSplitterDistance As Integer
    Private _expandedHeight As Integer
    Private _initialized As Boolean = False

    ''' <summary>
    ''' In Visual Basic the field initializers above run after the base KryptonForm constructor and
    ''' before this body, so the session, control group and dialogs already exist when
    ''' InitializeComponent builds controls and WireHandlers connects them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        WireHandlers()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' e is the disposing flag: it is True on an explicit Dispose call and False from the
        ' finalizer, where other managed objects must not be touched. The container is checked for
        ' Nothing because it may never have been created.
        If e AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Runs in both cases so the base form still releases its window handle and child controls;
        ' skipping it would leave them alive after the form is gone.
        MyBase.Dispose(e)
    End Sub

End Class
