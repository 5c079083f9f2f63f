' Declares a Krypton-styled Windows Forms window whose fields hold its buttons, check buttons,
' LEDs, list and combo boxes, two background workers, a typed data set with three binding sources,
' and a device object, while the private region keeps readings, flags, counters and buffers. The
' constructor runs InitializeComponent, so the controls exist before any other code can use them,
' and Dispose releases the component container before handing off to the base form. The class is
' Partial, so the compiler merges it with any other declaration of SignalMonitorForm.
Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class SignalMonitorForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so Handles clauses bind to whichever instance
    ''' the field currently holds, and assigning a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents CloseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork off the UI thread, so code there should not touch these
    ''' controls directly; progress and completion events are where UI updates belong.
    ''' </summary>
    Friend WithEvents ExtendedReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ExtendedWriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SignalDataSet As SYNOLIA.SignalDataSet
    Friend WithEvents RailwaysBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HardwareSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SoftSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SignalListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents SwitchOffTypeCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents RequiresHPCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents RailwayNamesCombobox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents CancelExtendedWriteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ContinueExtendedWriteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RemoveSignalButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AddSignalButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ExtendedSignalTypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CancelExtendedReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents VersionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ContinueExtendedReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TestButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SignalTypesEditButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ExtendedReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ExtendedProgButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LowerBitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Sixteen check buttons and sixteen LEDs are declared, numbered 1 to 16, the same count as the
    ''' slots in the Integer arrays of the private region.
    ''' </summary>
    Friend WithEvents KryptonCheckButton16 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge8 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton15 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge9 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton14 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge10 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton13 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge11 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton12 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge12 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton11 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge13 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton10 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge14 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton9 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents UpperBitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonCheckButton8 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge7 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton7 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton6 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge5 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton5 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton4 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LbLed3 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed16 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed10 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed11 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed12 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed13 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed14 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed15 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed9 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed8 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed7 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed6 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed5 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed4 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed2 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed1 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel

#Region "Private Stuff"
    ''' <summary>
    ''' These Byte fields all start at 0 until something stores a reading or flag in them.
    ''' </summary>
    Private FirstReading As Byte
    Private SecondReading As Byte
    Private _byteFlagC As Byte
    Private _byteFlagD As Byte
    Private DeviceId As Byte

    ''' <summary>
    ''' Created during field initialisation, which runs before the constructor body, so this object
    ''' exists and its WithEvents handlers are attached before InitializeComponent builds any
    ''' control.
    ''' </summary>
    Friend WithEvents SX As DeviceProtocol.SxDevice = New DeviceProtocol.SxDevice

    Private _isRunning As Boolean

    ''' <summary>
    ''' Built at the same moment as the device object, but without WithEvents, so no Handles clause
    ''' can react to its events.
    ''' </summary>
    Private ResultSink As ByteNotifier = New ByteNotifier

    ''' <summary>
    ''' Stays Nothing until assigned; reaching a member through it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private _pendingItems As Collection

    ''' <summary>
    ''' Nothing until a LED is assigned, so readers must check for Nothing first.
    ''' </summary>
    Private _activeLed As LBLed

    ''' <summary>
    ''' In Visual Basic the number is the upper bound, so each array has 16 Integer slots, indices 0
    ''' through 15, all starting at 0.
    ''' </summary>
    Private _addressValues(15) As Integer
    Private _writeBuffer(15) As Integer
    ''' <summary>
    ''' Nothing until a check button is stored, like the LED reference above.
    ''' </summary>
    Private _selectedCheckButton As KryptonCheckButton
    Private IsBusy As Boolean
    Private ThirdReading As Byte
    Private SignalLenBits As Integer
    Private SumSecondary As Integer
    Private StepCount As Integer
    Private ErrorFlags As Byte
    Private _isConnected As Boolean
    ''' <summary>
    ''' The only numeric field here with a non-zero start value; it begins at 1, not 0.
    ''' </summary>
    Private Channel As Byte = 1
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or sized with ReDim.
    ''' </summary>
    Private Steps() As ChannelState
    ''' <summary>
    ''' Upper bound 7 gives eight Byte slots, indices 0 through 7, all starting at 0.
    ''' </summary>
    Private StepHistory(7) As Byte
    ''' <summary>
    ''' Nothing until assigned; string operations through it before then would throw.
    ''' </summary>
    Private ItemFilter As String

#End Region

    ''' <summary>
    ''' Field initialisers such as the device object and result sink have already run when this body
    ''' starts.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the disposing path releases managed components; the Nothing check covers a form
        ' whose container was never assigned.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Called in every case, so the base form always gets to release its own resources and
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
