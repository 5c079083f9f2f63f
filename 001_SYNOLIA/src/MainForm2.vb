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

    Friend WithEvents statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents headerGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents buttonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents headerGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents databaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents editMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printLocoListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents settingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents belrebexSystemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sxSystemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents virtualBelrebexInterfaceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents virtualSxInterfaceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents designMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2007BlueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2007SilverMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2007BlackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2003MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents systemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sparkleBlueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sparkleOrangeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sparklePurpleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents buttonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents kryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents centralControlPanel As StatusPanel
    Friend WithEvents buttonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents headerGroup3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents buttonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents kryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents busMonitor As DeviceTestPanel
    Friend WithEvents centralControlSmall As DecoderStatusControl
    Friend WithEvents separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents startStopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents operationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents showMonitorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents showSwitchPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents showThrottlePanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabPage4b As System.Windows.Forms.TabPage
    Friend WithEvents tabPage3b As System.Windows.Forms.TabPage
    Friend WithEvents locoTable As LocoTable
    Friend WithEvents switchPanel As SwitchBoardControl
    Friend WithEvents systemOptions As ActionPanel
    Friend WithEvents joystickMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents debugModeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lastTestMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents infoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents customQueryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents remoteSupportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2010BlueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2010SilverMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents office2010BlackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents belrebexNetStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents changeLicenseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sortLocoListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents connectButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dccCommanderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents belrebexVisionThrottleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents decoderTypesEditorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents busMapperMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents locoFlowPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flowPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents updateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents windows7MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents asphaltMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chromeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents creamMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents greenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hazelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mcLaneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents plasticMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents belrebexNetServerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents decoderProgrammer As DecoderManagerControl
    Friend WithEvents tabPage5b As System.Windows.Forms.TabPage
    Friend WithEvents functionProgrammer As SettingsView
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly. It also cannot fire while that thread is busy.
    ''' </summary>
    Friend WithEvents locoVisibleTimer As System.Windows.Forms.Timer
    Friend WithEvents switcher As SettingsPage
    Friend WithEvents profileManagerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents designWindowFrameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents closeAndShutDownMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dummyLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents throttleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents openManualMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each MainForm2 instance gets its own settings store, created before InitializeComponent.
    ''' </summary>
    Private _controlLink As DecoderDataSetModule.SettingsStore = New DecoderDataSetModule.SettingsStore()
    ''' <summary>
    ''' The session is fetched once for each MainForm2 instance, while the fields are initialized.
    ''' Assigning a WithEvents field attaches its Handles clauses at that moment, so events the
    ''' session raises can reach this form before InitializeComponent has run.
    ''' </summary>
    Friend WithEvents belrebexInterface As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    ''' <summary>
    ''' The central unit group is created with the form, so it already exists when designer code or
    ''' handlers first reach it.
    ''' </summary>
    Friend WithEvents centralUnit As DeviceProtocol.ControlGroup = New DeviceProtocol.ControlGroup()

    ''' <summary>
    ''' Both are created together with this form, not when first shown. Each MainForm2 instance gets
    ''' its own test dialog and MainForm3, and neither is added to _components.
    ''' </summary>
    Friend WithEvents dccTestDialog As SYNOLIA.DCCTestDialog = New SYNOLIA.DCCTestDialog()
    Friend WithEvents visualDisplay As MainForm3 = New MainForm3()
    ''' <summary>
    ''' In Visual Basic the bound is the upper index. _slots(0) therefore holds exactly one element,
    ''' at index 0, and that element starts as Nothing.
    ''' </summary>
    Private _slots(0) As DashboardPanel

    ''' <summary>
    ''' The index starts at 0 and is independent of the array above until code assigns it.
    ''' </summary>
    Private _currentIndex As Integer = 0
    Private _klocoDialog As SYNOLIA.KlocoDialog = New SYNOLIA.KlocoDialog()
    Private _expandedSplitterDistance As Integer
    Private _expandedHeight As Integer
    Private _initialized As Boolean = False

    ''' <summary>
    ''' Every field initializer in this class runs before InitializeComponent, including the
    ''' Startup.GetSession call and the dialog and form instances below. None of them can rely on
    ''' the designer controls existing yet.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' When e is True, managed components are released. When e is False, they are left alone.
        ' _components stays Nothing when the designer never needed a container, so the check
        ' avoids a null call.
        If e AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call runs whether e is True or False, so the Krypton form always releases its
        ' own resources.
        MyBase.Dispose(e)
    End Sub

End Class
