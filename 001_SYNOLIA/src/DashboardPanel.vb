' Declares the dashboard control's designer-created parts (Krypton panels, buttons and border
' edges, two digital meters, a segment bar, sixteen F-numbered latch buttons, picture boxes, data
' binding components and a timer), plus the device objects and private state the rest of the class
' works with. The constructor runs InitializeComponent, then creates Lok, takes BELREBEX from
' Startup.GetSession and registers InitializeOnce through the shared AddTicked hook. Dispose
' releases the component container and the two speed timers created in field initializers, and the
' Finally block always hands off to the base UserControl.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class DashboardPanel
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, Handles clauses elsewhere in the class attach
    ''' to whatever object InitializeComponent assigns here, and assigning a different object moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents LbDigitalMeter1 As LBSoft.IndustrialCtrls.Meters.LBDigitalMeter
    Friend WithEvents KryptonVerticalProgressBar1 As SegmentBar
    Friend WithEvents LbDigitalMeter2 As LBSoft.IndustrialCtrls.Meters.LBDigitalMeter
    Friend WithEvents LightButton As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents F1F8Panel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents F8Button As LatchCheckButton
    Friend WithEvents F7Button As LatchCheckButton
    Friend WithEvents F6Button As LatchCheckButton
    Friend WithEvents F5Button As LatchCheckButton
    Friend WithEvents F4Button As LatchCheckButton
    Friend WithEvents F3Button As LatchCheckButton
    Friend WithEvents F2Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge7 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge5 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F9F16Panel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents F16Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge8 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F15Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge9 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F14Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge10 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F13Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge11 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F12Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge12 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F11Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge13 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F10Button As LatchCheckButton
    Friend WithEvents KryptonBorderEdge14 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents F9Button As LatchCheckButton
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonDomainUpDown1 As ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown
    Friend WithEvents F1Button As LatchCheckButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonTrackBar2 As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents BELREBEXDataDataSet As SYNOLIA.BELREBEXDataDataSet
    Friend WithEvents LocoUserDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LocoUserDataTableAdapter As Global.LocoUserDataTableAdapter
    Friend WithEvents TableAdapterManager As TableAdapterManager3
    Friend WithEvents LocoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LocoIconPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents KLocoToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These two are assigned in the constructor rather than in InitializeComponent, so any
    ''' Handles-wired events on them can fire only after the constructor reaches those assignments.
    ''' </summary>
    Friend WithEvents Lok As DeviceProtocol.DelayedCounter
    Friend WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
    Private _stateByte1 As Byte
    Private _stateByte2 As Byte
    Private _stateByte3 As Byte
    Private _stateByte4 As Byte
    Private _currentMode As Byte
    Private _activeChannel As Integer
    ''' <summary>
    ''' The array is declared with an upper bound of 23, so it holds 24 flags at indices 0 through
    ''' 23, and index 24 throws IndexOutOfRangeException.
    ''' </summary>
    Private _channelFlags(23) As Boolean
    Private _savedLevel As Integer
    ''' <summary>
    ''' Field initializers run before the constructor body, so both timers and KLFB exist before
    ''' InitializeComponent. They are not added to _components, so the Dispose below releases the
    ''' two timers itself.
    ''' </summary>
    Friend WithEvents SpeedUpTimer As System.Windows.Forms.Timer = New System.Windows.Forms.Timer()
    Friend WithEvents SpeedDownTimer As System.Windows.Forms.Timer = New System.Windows.Forms.Timer()
    Friend WithEvents KLFB As LatchCheckButton = New LatchCheckButton()
    Private _isHandlingChange As Boolean = False
    Private _categoryIndex As Integer = 100
    Private _imageLoaded As Boolean = False
    Private _hideCountdown As Integer = 40
    Private _isEnabled As Boolean = True
    Private _isInitializing As Boolean = False
    Private _isLoaded As Boolean = False
    Private _lokState As IndexCallback
    Private _dataRefreshed As DataRefreshedHandler
    ''' <summary>
    ''' Because this field is Shared, one flag is common to every DashboardPanel instance in the
    ''' process rather than one per panel.
    ''' </summary>
    Private Shared _isDialogOpen As Boolean

    ''' <summary>
    ''' InitializeComponent runs first so every designer control exists before the device objects
    ''' are set up and before InitializeOnce is registered.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Lok = New DeviceProtocol.DelayedCounter()
        ' The device object comes from Startup.GetSession instead of being created here, and the
        ' Dispose below disposes neither it nor Lok.
        BELREBEX = Startup.GetSession()
        ' AddTicked is Shared, so the callback is registered on the type, not on the BELREBEX instance.
        ' Lok and BELREBEX are set first so both exist if InitializeOnce runs.
        DeviceProtocol.BelrebexDevice.AddTicked(New DeviceProtocol.BelrebexDevice.StartCallback(AddressOf InitializeOnce))
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container or a timer
        ' throws, so the base UserControl is still disposed.
        Try
            ' Managed objects are released only when e is True, meaning an explicit Dispose call
            ' rather than finalization, and the Nothing check covers the case where no container
            ' was ever assigned.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
            If e Then
                ' Disposing a Windows Forms Timer stops it, so neither speed timer can raise Tick
                ' on this control after it is disposed.
                If SpeedUpTimer IsNot Nothing Then SpeedUpTimer.Dispose()
                If SpeedDownTimer IsNot Nothing Then SpeedDownTimer.Dispose()
            End If
        Finally
            ' The same flag is passed on, so the base class frees its own resources on both the
            ' disposing path and the finalizing path.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class
