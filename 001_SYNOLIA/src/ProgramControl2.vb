' Declares the designer-managed half of a sealed WinForms UserControl: Krypton buttons, labels,
' numeric up-downs, a combo box and a progress bar, sixteen LEDs, sixteen check buttons with
' border edges, three background workers, and a typed data set with four binding sources. It also
' holds private byte, flag, counter and array fields alongside the controls. The constructor
' builds the designer controls first. Dispose releases the component container only on an explicit
' dispose, then always passes control to the base class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ProgramControl2
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in other parts of this partial class attach to these controls'
    ''' events with Handles clauses. Assigning a new instance to one of these fields moves those
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ProgramButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProductLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ContinueButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' A BackgroundWorker raises DoWork on a thread-pool thread. ProgressChanged and
    ''' RunWorkerCompleted return to the UI thread when it started the work, so updates to controls
    ''' belong in those two handlers.
    ''' </summary>
    Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' A NumericUpDown exposes its Value as Decimal. Converting it to Byte or Integer needs an
    ''' explicit conversion, and a value outside the target range throws OverflowException.
    ''' </summary>
    Friend WithEvents ADDR1UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ADDR1Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SimpleTypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ADDR2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ADDR2UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents LbLed1 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed4 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed3 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LbLed2 As LBSoft.IndustrialCtrls.Leds.LBLed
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
    ''' <summary>
    ''' A single BackgroundWorker throws InvalidOperationException if RunWorkerAsync is called while
    ''' IsBusy is True, so separate instances are needed for work that overlaps.
    ''' </summary>
    Friend WithEvents ExtendedReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ExtendedWriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Each BindingSource tracks a current row of its data source through Position. When the list
    ''' is empty, Count is zero and Position is -1.
    ''' </summary>
    Friend WithEvents RailwaysBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SignalDataSet As SYNOLIA.SignalDataSet
    Friend WithEvents SoftSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SimpleProgTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HardwareSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PinRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents BitRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents BitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LowerBitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Sixteen check buttons, the same count as the LEDs and as the slots in _addressBuffer and
    ''' _checkButtonIndexMap.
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
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ExtendedModeButton As ComponentFactory.Krypton.Toolkit.KryptonButton

#Region "Declarations"
    ''' <summary>
    ''' Each of these five fields is limited to 0 to 255. With VB's default checked arithmetic,
    ''' storing a result above 255 back into one of them throws OverflowException unless the value
    ''' is masked first.
    ''' </summary>
    Private _controlByte1 As Byte
    Private _controlByte2 As Byte
    Private _controlByte3 As Byte
    Private _controlByte4 As Byte
    Private _controlByte5 As Byte
    ''' <summary>
    ''' The field initializer runs before the constructor body, so SX already exists when
    ''' InitializeComponent is called. WithEvents lets Handles SX methods receive its events.
    ''' </summary>
    Friend WithEvents SX As New DeviceProtocol.SxDevice
    Private _isLoaded As Boolean
    ''' <summary>
    ''' Also created at construction, so it is only Nothing if it is later reassigned.
    ''' </summary>
    Private _decoderCommands As New ByteNotifier
    ''' <summary>
    ''' Not created here, so it stays Nothing until something assigns it.
    ''' </summary>
    Private _controlList As Collection
    Private _activeLed As LBSoft.IndustrialCtrls.Leds.LBLed
    ''' <summary>
    ''' VB array bounds are upper indexes, so (15) gives 16 elements, numbered 0 through 15.
    ''' </summary>
    Private _addressBuffer(15) As Integer
    Private _currentCheckButton As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    ''' <summary>
    ''' Sixteen entries as well, starting at index zero.
    ''' </summary>
    Private _checkButtonIndexMap(15) As Integer
    Private _cancelRequested As Boolean
    Private _isIdle As Boolean
    Private _statusCode As Byte
    Private _retryCount As Integer
    Private _elapsedTicks As Integer
    Private _passCount As Integer
    Private _errorCode As Byte
    Private _isWriting As Boolean
    ''' <summary>
    ''' Starts at 1 rather than the Byte default of 0.
    ''' </summary>
    Private _commandTag As Byte = 1
    ''' <summary>
    ''' Like _progTypes, this array is Nothing until assigned, so reading its Length before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private _channelItems As ChannelItem()
    ''' <summary>
    ''' Eight bytes, indexes 0 through 7.
    ''' </summary>
    Private _frameBytes(7) As Byte
    Private _selectedProgram As Byte
    Private _lastMessage As String
    Private _progTypes As ProgTypeInfo()
#End Region

    ''' <summary>
    ''' Field initializers such as SX and _decoderCommands have already run when this body starts.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Finally guarantees that the base UserControl dispose runs even if releasing the
        ' components throws.
        Try
            ' e is the disposing flag: it is True from an explicit Dispose call and False from
            ' finalization, when other managed objects may already be gone. A container that was
            ' never created is skipped.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Receives the same flag, so the base class releases its own handle and child controls
            ' only when disposing explicitly.
            MyBase.Dispose(e)
        End Try
    End Sub

End Class
