Imports ComponentFactory.Krypton.Toolkit
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ChannelConfigPanel
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

'    Friend WithEvents _locoValueAdapter As LocoValueAdapter
'    Friend WithEvents _locoValueBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _typeLabel As KryptonLabel
'    Friend WithEvents _manufacturerLabel As KryptonLabel
'    Friend WithEvents _legacySxLabelExt As Label
'    Friend WithEvents _legacySxLabel As Label
'    Friend WithEvents _activationPanel As KryptonPanel
'    Friend WithEvents _kryptonWrapLabel5 As KryptonWrapLabel
'    Friend WithEvents _kryptonWrapLabel2 As KryptonWrapLabel
'    Friend WithEvents _kryptonLabel5 As KryptonLabel
'    Friend WithEvents _kryptonWrapLabel4 As KryptonWrapLabel
'    Friend WithEvents _kryptonWrapLabel3 As KryptonWrapLabel
'    Friend WithEvents _kryptonWrapLabel1 As KryptonWrapLabel
'    Friend WithEvents _kryptonLabel4 As KryptonLabel
'    Friend WithEvents _kryptonLabel3 As KryptonLabel
'    Friend WithEvents _kryptonLabel2 As KryptonLabel
'    Friend WithEvents _kryptonRadioButton5 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton6 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton7 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton8 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton4 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton3 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton2 As KryptonRadioButton
'    Friend WithEvents _kryptonRadioButton1 As KryptonRadioButton
'    Friend WithEvents _legacySxLabelExtDesc As KryptonLabel
'    Friend WithEvents _kryptonLabel1 As KryptonLabel
'    Friend WithEvents _locoSelector As DashboardPanel
'    Friend WithEvents _powerButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _showManualButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents _opmodeNamesBindingSource As System.Windows.Forms.BindingSource
'    Friend WithEvents _opmodeNamesAdapter As DataAdapterHost
'    Friend WithEvents _addressLabel As KryptonLabel
'    Friend WithEvents _kryptonLabel6 As KryptonLabel
'    Friend WithEvents _kryptonLabel7 As KryptonLabel
'    Friend WithEvents _opmodeLabel As KryptonLabel

    ''' <summary>
    ''' Field initializers run before the constructor body, so each panel fetches its session before
    ''' InitializeComponent has created any control.
    ''' </summary>
    Private _deviceSettings As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Private _displayToggle As DeviceProtocol.ControlGroup = New DeviceProtocol.ControlGroup
    Private _configLoader As New DeviceProtocol.ConfigBlock
    ''' <summary>
    ''' Stays Nothing until a configuration is loaded, so code that reads it has to allow for
    ''' Nothing.
    ''' </summary>
    Private _config As DeviceProtocol.ConfigBlock.ConfigData = Nothing

    Private _paramProperties As PropertyDescriptorCollection
    Private _bitProperties As PropertyDescriptorCollection
    Private _groupProperties As PropertyDescriptorCollection
    Private _addressDescriptors As PropertyDescriptorCollection
    Private _entryKeyDescriptors As PropertyDescriptorCollection
    Private _valueProperties As PropertyDescriptorCollection
    Private _nameProperties As PropertyDescriptorCollection
    Private _displayProperties As PropertyDescriptorCollection

    ''' <summary>
    ''' VB array sizes give the upper bound, so each of these four arrays has 1025 entries, indices
    ''' 0 through 1024. All four share that range.
    ''' </summary>
    Private _dataBytes(1024) As Byte
    Private _bitWritten(1024) As Boolean
    Private _bitRead(1024) As Boolean
    Private _bitColors(1024) As System.Drawing.Color
    Private _currentAddress As Integer
    Private _activeCount As Integer = 0
    Private _isBusy As Boolean = False
    Private _isWriting As Boolean = False
    Private _currentParamIndex As Integer = 0
    Private _sessionId As System.Guid
    Private _retryCount As Integer
    Private _helpFilePath As String

    ''' <summary>
    ''' InitializeComponent creates every control declared above. Until it returns those fields are
    ''' Nothing, so constructor code that uses them belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' e is True only on an explicit Dispose call. On the finalizer path it is False and
            ' the managed components are left alone, because they may already have been finalized.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Runs with the same flag on both the explicit and the finalizer path.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class
