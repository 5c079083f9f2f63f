Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo1() As Integer
            Get
                Return CType(Me("LocoNo1"),Integer)
            End Get
            Set
                Me("LocoNo1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo2() As Integer
            Get
                Return CType(Me("LocoNo2"),Integer)
            End Get
            Set
                Me("LocoNo2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo3() As Integer
            Get
                Return CType(Me("LocoNo3"),Integer)
            End Get
            Set
                Me("LocoNo3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo4() As Integer
            Get
                Return CType(Me("LocoNo4"),Integer)
            End Get
            Set
                Me("LocoNo4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property WindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("WindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("WindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus1() As Byte
            Get
                Return CType(Me("WDActiveBus1"),Byte)
            End Get
            Set
                Me("WDActiveBus1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus2() As Byte
            Get
                Return CType(Me("WDActiveBus2"),Byte)
            End Get
            Set
                Me("WDActiveBus2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus3() As Byte
            Get
                Return CType(Me("WDActiveBus3"),Byte)
            End Get
            Set
                Me("WDActiveBus3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus4() As Byte
            Get
                Return CType(Me("WDActiveBus4"),Byte)
            End Get
            Set
                Me("WDActiveBus4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr1() As Byte
            Get
                Return CType(Me("WDAddr1"),Byte)
            End Get
            Set
                Me("WDAddr1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr2() As Byte
            Get
                Return CType(Me("WDAddr2"),Byte)
            End Get
            Set
                Me("WDAddr2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr3() As Byte
            Get
                Return CType(Me("WDAddr3"),Byte)
            End Get
            Set
                Me("WDAddr3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr4() As Byte
            Get
                Return CType(Me("WDAddr4"),Byte)
            End Get
            Set
                Me("WDAddr4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
        Public Property VRMXPort() As String
            Get
                Return CType(Me("VRMXPort"),String)
            End Get
            Set
                Me("VRMXPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VRMXAutoConnect() As Boolean
            Get
                Return CType(Me("VRMXAutoConnect"),Boolean)
            End Get
            Set
                Me("VRMXAutoConnect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("57600")>  _
        Public Property VRMXBaudRate() As Integer
            Get
                Return CType(Me("VRMXBaudRate"),Integer)
            End Get
            Set
                Me("VRMXBaudRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200")>  _
        Public Property VSXTimeout() As Decimal
            Get
                Return CType(Me("VSXTimeout"),Decimal)
            End Get
            Set
                Me("VSXTimeout") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Office 2010 - Blue")>  _
        Public Property KGlobalPalette() As Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager
            Get
                Return CType(Me("KGlobalPalette"),Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager)
            End Get
            Set
                Me("KGlobalPalette") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BELREBEXAutoConnect() As Boolean
            Get
                Return CType(Me("BELREBEXAutoConnect"),Boolean)
            End Get
            Set
                Me("BELREBEXAutoConnect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CentralHeaderVisible() As Boolean
            Get
                Return CType(Me("CentralHeaderVisible"),Boolean)
            End Get
            Set
                Me("CentralHeaderVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MonitorVisible() As Boolean
            Get
                Return CType(Me("MonitorVisible"),Boolean)
            End Get
            Set
                Me("MonitorVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SwitchboardVisible() As Boolean
            Get
                Return CType(Me("SwitchboardVisible"),Boolean)
            End Get
            Set
                Me("SwitchboardVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LocoboardVisible() As Boolean
            Get
                Return CType(Me("LocoboardVisible"),Boolean)
            End Get
            Set
                Me("LocoboardVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
        Public Property BELREBEXPort() As String
            Get
                Return CType(Me("BELREBEXPort"),String)
            End Get
            Set
                Me("BELREBEXPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("57600")>  _
        Public Property BELREBEXBaudRate() As Integer
            Get
                Return CType(Me("BELREBEXBaudRate"),Integer)
            End Get
            Set
                Me("BELREBEXBaudRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
        Public Property VSXPort() As String
            Get
                Return CType(Me("VSXPort"),String)
            End Get
            Set
                Me("VSXPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VSXAutoConnect() As Boolean
            Get
                Return CType(Me("VSXAutoConnect"),Boolean)
            End Get
            Set
                Me("VSXAutoConnect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("19200")>  _
        Public Property VSXBaudRate() As Integer
            Get
                Return CType(Me("VSXBaudRate"),Integer)
            End Get
            Set
                Me("VSXBaudRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
        Public Property HSXPort() As String
            Get
                Return CType(Me("HSXPort"),String)
            End Get
            Set
                Me("HSXPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HSXAutoConnect() As Boolean
            Get
                Return CType(Me("HSXAutoConnect"),Boolean)
            End Get
            Set
                Me("HSXAutoConnect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("57600")>  _
        Public Property HSXBaudRate() As Integer
            Get
                Return CType(Me("HSXBaudRate"),Integer)
            End Get
            Set
                Me("HSXBaudRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HSXIType() As Integer
            Get
                Return CType(Me("HSXIType"),Integer)
            End Get
            Set
                Me("HSXIType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HSXCType() As Integer
            Get
                Return CType(Me("HSXCType"),Integer)
            End Get
            Set
                Me("HSXCType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property VSXBus0() As Integer
            Get
                Return CType(Me("VSXBus0"),Integer)
            End Get
            Set
                Me("VSXBus0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property VSXBus1() As Integer
            Get
                Return CType(Me("VSXBus1"),Integer)
            End Get
            Set
                Me("VSXBus1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HSXBus0() As Integer
            Get
                Return CType(Me("HSXBus0"),Integer)
            End Get
            Set
                Me("HSXBus0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property HSXBus1() As Integer
            Get
                Return CType(Me("HSXBus1"),Integer)
            End Get
            Set
                Me("HSXBus1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property HSXBus2() As Integer
            Get
                Return CType(Me("HSXBus2"),Integer)
            End Get
            Set
                Me("HSXBus2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VSXExpertMode() As Boolean
            Get
                Return CType(Me("VSXExpertMode"),Boolean)
            End Get
            Set
                Me("VSXExpertMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VSXEnhancedTranslater() As Boolean
            Get
                Return CType(Me("VSXEnhancedTranslater"),Boolean)
            End Get
            Set
                Me("VSXEnhancedTranslater") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property VSXEmulationMode() As Integer
            Get
                Return CType(Me("VSXEmulationMode"),Integer)
            End Get
            Set
                Me("VSXEmulationMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MonitorBELREBEXMode() As Boolean
            Get
                Return CType(Me("MonitorBELREBEXMode"),Boolean)
            End Get
            Set
                Me("MonitorBELREBEXMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MonitorSXBus() As Integer
            Get
                Return CType(Me("MonitorSXBus"),Integer)
            End Get
            Set
                Me("MonitorSXBus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo5() As Integer
            Get
                Return CType(Me("LocoNo5"),Integer)
            End Get
            Set
                Me("LocoNo5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo6() As Integer
            Get
                Return CType(Me("LocoNo6"),Integer)
            End Get
            Set
                Me("LocoNo6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo7() As Integer
            Get
                Return CType(Me("LocoNo7"),Integer)
            End Get
            Set
                Me("LocoNo7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo8() As Integer
            Get
                Return CType(Me("LocoNo8"),Integer)
            End Get
            Set
                Me("LocoNo8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo9() As Integer
            Get
                Return CType(Me("LocoNo9"),Integer)
            End Get
            Set
                Me("LocoNo9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo10() As Integer
            Get
                Return CType(Me("LocoNo10"),Integer)
            End Get
            Set
                Me("LocoNo10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo11() As Integer
            Get
                Return CType(Me("LocoNo11"),Integer)
            End Get
            Set
                Me("LocoNo11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LocoNo12() As Integer
            Get
                Return CType(Me("LocoNo12"),Integer)
            End Get
            Set
                Me("LocoNo12") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\BELREBEXData.sdf")>  _
        Public ReadOnly Property BELREBEXDataConnectionString() As String
            Get
                Return CType(Me("BELREBEXDataConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus5() As Byte
            Get
                Return CType(Me("WDActiveBus5"),Byte)
            End Get
            Set
                Me("WDActiveBus5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus6() As Byte
            Get
                Return CType(Me("WDActiveBus6"),Byte)
            End Get
            Set
                Me("WDActiveBus6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus7() As Byte
            Get
                Return CType(Me("WDActiveBus7"),Byte)
            End Get
            Set
                Me("WDActiveBus7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus8() As Byte
            Get
                Return CType(Me("WDActiveBus8"),Byte)
            End Get
            Set
                Me("WDActiveBus8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property WDActiveBus9() As Byte
            Get
                Return CType(Me("WDActiveBus9"),Byte)
            End Get
            Set
                Me("WDActiveBus9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr5() As Byte
            Get
                Return CType(Me("WDAddr5"),Byte)
            End Get
            Set
                Me("WDAddr5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr6() As Byte
            Get
                Return CType(Me("WDAddr6"),Byte)
            End Get
            Set
                Me("WDAddr6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr7() As Byte
            Get
                Return CType(Me("WDAddr7"),Byte)
            End Get
            Set
                Me("WDAddr7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr8() As Byte
            Get
                Return CType(Me("WDAddr8"),Byte)
            End Get
            Set
                Me("WDAddr8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WDAddr9() As Byte
            Get
                Return CType(Me("WDAddr9"),Byte)
            End Get
            Set
                Me("WDAddr9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property HSXBus0Enabled() As Boolean
            Get
                Return CType(Me("HSXBus0Enabled"),Boolean)
            End Get
            Set
                Me("HSXBus0Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HSXBus1Enabled() As Boolean
            Get
                Return CType(Me("HSXBus1Enabled"),Boolean)
            End Get
            Set
                Me("HSXBus1Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HSXBus2Enabled() As Boolean
            Get
                Return CType(Me("HSXBus2Enabled"),Boolean)
            End Get
            Set
                Me("HSXBus2Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SaveBELREBEX0() As Boolean
            Get
                Return CType(Me("SaveBELREBEX0"),Boolean)
            End Get
            Set
                Me("SaveBELREBEX0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SaveBELREBEX1() As Boolean
            Get
                Return CType(Me("SaveBELREBEX1"),Boolean)
            End Get
            Set
                Me("SaveBELREBEX1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StopOnDisconnect() As Boolean
            Get
                Return CType(Me("StopOnDisconnect"),Boolean)
            End Get
            Set
                Me("StopOnDisconnect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SystemPanelCollapsed() As Boolean
            Get
                Return CType(Me("SystemPanelCollapsed"),Boolean)
            End Get
            Set
                Me("SystemPanelCollapsed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VRMXEventHandling() As Boolean
            Get
                Return CType(Me("VRMXEventHandling"),Boolean)
            End Get
            Set
                Me("VRMXEventHandling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BELREBEXWatchDog() As Boolean
            Get
                Return CType(Me("BELREBEXWatchDog"),Boolean)
            End Get
            Set
                Me("BELREBEXWatchDog") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property MainWindowLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("MainWindowLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("MainWindowLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024, 740")>  _
        Public Property MainWindowClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("MainWindowClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("MainWindowClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LocoAlphaSorting() As Boolean
            Get
                Return CType(Me("LocoAlphaSorting"),Boolean)
            End Get
            Set
                Me("LocoAlphaSorting") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NewVersion() As Boolean
            Get
                Return CType(Me("NewVersion"),Boolean)
            End Get
            Set
                Me("NewVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property VSXBus2() As Integer
            Get
                Return CType(Me("VSXBus2"),Integer)
            End Get
            Set
                Me("VSXBus2") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\DecoderData.sdf")>  _
        Public ReadOnly Property DecoderDataConnectionString() As String
            Get
                Return CType(Me("DecoderDataConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VRMXServerAutoConnect() As Boolean
            Get
                Return CType(Me("VRMXServerAutoConnect"),Boolean)
            End Get
            Set
                Me("VRMXServerAutoConnect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("950")>  _
        Public Property VRMXnetPort() As Decimal
            Get
                Return CType(Me("VRMXnetPort"),Decimal)
            End Get
            Set
                Me("VRMXnetPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("951")>  _
        Public Property VRMXWebPort() As Decimal
            Get
                Return CType(Me("VRMXWebPort"),Decimal)
            End Get
            Set
                Me("VRMXWebPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property VRMXnetEnabled() As Boolean
            Get
                Return CType(Me("VRMXnetEnabled"),Boolean)
            End Get
            Set
                Me("VRMXnetEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property VRMXWebEnabled() As Boolean
            Get
                Return CType(Me("VRMXWebEnabled"),Boolean)
            End Get
            Set
                Me("VRMXWebEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\FSymbols.sdf;Persist Security Info=True")>  _
        Public ReadOnly Property FSymbolsConnectionString() As String
            Get
                Return CType(Me("FSymbolsConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\LSymbols.sdf;Persist Security Info=True")>  _
        Public ReadOnly Property LSymbolsConnectionString() As String
            Get
                Return CType(Me("LSymbolsConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SettingsMigrated() As Boolean
            Get
                Return CType(Me("SettingsMigrated"),Boolean)
            End Get
            Set
                Me("SettingsMigrated") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GlobalAllowFormChrome() As Boolean
            Get
                Return CType(Me("GlobalAllowFormChrome"),Boolean)
            End Get
            Set
                Me("GlobalAllowFormChrome") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CustomPalette() As String
            Get
                Return CType(Me("CustomPalette"),String)
            End Get
            Set
                Me("CustomPalette") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
