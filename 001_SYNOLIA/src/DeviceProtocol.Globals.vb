Imports System.Threading

Partial Friend Module DeviceProtocol

#Region "Globals that ProcessGuard.Initialize assigns"
    ''' <summary>
    ''' The command-station driver chosen by the licence kind (FirmwareLoadTask or
    ''' LegacyPortSource).
    ''' </summary>
    Friend PacketEncoder As DeviceBase
    ''' <summary>
    ''' The programmer facade (Heartbeat) that the screens use for CVs, parameters and records.
    ''' </summary>
    Friend Logger As ProgrammerBase
    Friend CentralDb As SerialPortController
    Friend DbSync As AlertRule
    Friend ActiveSession As FileRule
    Friend InputHooks As ServerListener
#End Region

    ''' <summary>
    ''' Hardware and feature bits of a command station. Single bits, combined with Or.
    ''' </summary>
    Friend Enum DeviceInfo As UInteger
        NONE = 0
        SX_BUS = &H1UI
        SX_READ = &H2UI
        SX_WRITE = &H4UI
        LOCO_DECODER = &H8UI
        LOCO_PARAMS = &H10UI
        SX1_EXTENDED = &H20UI
        EXT_DECODER = &H40UI
        EXT_PARAMS = &H80UI
        SX2_BUS = &H100UI
        DCC_READ = &H200UI
        DCC_LONG_ADDRESS = &H400UI
        DCC_POM = &H800UI
        DCC_SPEED_STEPS = &H1000UI
        DCC_EXTENDED = &H2000UI
        DCC_RAILCOM = &H4000UI
        DCC_128_STEPS = &H8000UI
        DCC_FULL = &H10000UI
        SX2_DCC = &H20000UI
        SX2_DCC_E4 = &H40000UI
        DCC = &H80000UI
        DCC_E4 = &H100000UI
        P60_C = &H200000UI
        ST = &H400000UI
        MI = &H800000UI
    End Enum

    ''' <summary>
    ''' Base of the programmer facade. Heartbeat overrides the On* members and forwards them to
    ''' PacketEncoder; the other names below are the names the screens call them by.
    ''' </summary>
    Friend MustInherit Class ProgrammerBase

        Public Overridable Function GetDeviceInfo() As DeviceInfo
            Return DeviceInfo.NONE
        End Function

        Public Overridable Function GetProgramCapability() As ProgCap
            Return ProgCap.NONE
        End Function

        Public Overridable Function OnTextReceived(ByVal address As Integer, ByVal value1 As Byte, ByVal value2 As Byte, ByVal text As String, Optional ByVal force As Boolean = False) As Boolean
            Return False
        End Function

        Public Overridable Sub OnIdle()
        End Sub

        Public Overridable Function GetItems(ByRef items() As BelrebexDevice.ChannelUpdate) As Integer
            Return 0
        End Function

        ''' <summary>
        ''' DCC CV: doWrite False reads into value, True writes value.
        ''' </summary>
        Public Overridable Function OnReadRegister(ByVal index As Integer, ByRef value As Byte, Optional ByVal doWrite As Boolean = False, Optional ByVal skipVerify As Boolean = False, Optional ByVal retries As Integer = 0) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' SX2 parameter: doWrite False reads into value, True writes value.
        ''' </summary>
        Public Overridable Function OnWriteRegister(ByVal index As Integer, ByRef value As Byte, Optional ByVal doWrite As Boolean = False, Optional ByVal skipVerify As Boolean = False, Optional ByVal retries As Integer = 0) As Boolean
            Return False
        End Function

        Public Overridable Function OnRecordChanged(ByRef record As ConfigBlock.ChannelConfig, ByVal doWrite As Boolean) As Boolean
            Return False
        End Function

        Public Overridable Function OnPacketReceived(ByVal command As Byte, ByRef result As Byte, ByVal arg1 As Byte, ByVal arg2 As Byte, ByVal arg3 As Byte) As Boolean
            Return False
        End Function

        Public Overridable Function OnBufferReceived(ByVal BytePar() As Byte) As Boolean
            Return False
        End Function

        Public Overridable Function TryReadCounter(ByRef address As Integer, ByRef addressType As Byte) As Boolean
            Return False
        End Function

        Public Overridable Function OnStatusQuery(ByRef manufacturer As Byte, ByRef version As Byte, ByRef sx2Param105 As Byte, ByRef sx2Param102 As Byte, ByRef caps As ProgCap, ByRef info As DeviceInfo) As Boolean
            Return False
        End Function

        Public Overridable Function OnConfigQuery(ByRef address As Integer, ByRef addressType As Byte, ByRef progType As ProgCap, ByRef hasSlots As Boolean, ByRef manufacturer As Byte, ByRef version As Byte, ByRef sx2Param105 As Byte, ByRef sx2Param102 As Byte, ByRef slotIds() As Byte, ByRef slotValues() As Byte, ByRef caps As ProgCap, ByRef info As DeviceInfo, ByVal skipSx2Probe As Boolean, Optional ByVal quiet As Boolean = False) As Boolean
            Return False
        End Function

        Public Overridable Function OnCapabilityChanged(ByVal decoderaddress As Integer, ByVal protocol As Byte, ByVal capabilities As ProgCap, ByVal functions As ProgCap) As Boolean
            Return False
        End Function

        Public Overridable Function sx1_readmem(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByRef errtxt As String) As Boolean
            errtxt = String.Empty
            Return False
        End Function

        Public Overridable Function OnNameReport(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByVal outtxt As String) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' SX2 parameters go through OnWriteRegister (see Heartbeat).
        ''' </summary>
        Public Function OnReadParameter(ByVal index As Integer, ByRef value As Byte, Optional ByVal doWrite As Boolean = False, Optional ByVal skipVerify As Boolean = False, Optional ByVal retries As Integer = 0) As Boolean
            Return OnWriteRegister(index, value, doWrite, skipVerify, retries)
        End Function

#Region "The names the screens call these by"
        Public Function __nfa35a375533ff0dfa95bbdee(ByVal index As Integer, ByRef value As Byte, Optional ByVal doWrite As Boolean = False, Optional ByVal skipVerify As Boolean = False, Optional ByVal retries As Integer = 0) As Boolean
            Return OnReadRegister(index, value, doWrite, skipVerify, retries)
        End Function

        Public Function __n5e1f4e34653e875d656c68cc(ByVal address As Integer, ByVal value1 As Byte, ByVal value2 As Byte, ByVal text As String, Optional ByVal force As Boolean = False) As Boolean
            Return OnTextReceived(address, value1, value2, text, force)
        End Function

        Public Function SetProgram(ByVal address As Integer, ByVal value1 As Byte, ByVal value2 As Byte, ByVal text As String, Optional ByVal force As Boolean = False) As Boolean
            Return OnTextReceived(address, value1, value2, text, force)
        End Function

        Public Function WriteEntry(ByVal address As Integer, ByVal value1 As Byte, ByVal value2 As Byte, ByVal text As String, Optional ByVal force As Boolean = False) As Boolean
            Return OnTextReceived(address, value1, value2, text, force)
        End Function

        Public Function GetPrograms(ByRef items() As BelrebexDevice.ChannelUpdate) As Integer
            Return GetItems(items)
        End Function

        Public Sub ClearPrograms()
            OnIdle()
        End Sub

        Public Function OnNameQuery(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByRef errtxt As String) As Boolean
            Return sx1_readmem(cap, startaddress, endaddress, errtxt)
        End Function

        Public Function ReadNameText(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByRef errtxt As String) As Boolean
            Return sx1_readmem(cap, startaddress, endaddress, errtxt)
        End Function

        Public Function WriteNameText(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByVal outtxt As String) As Boolean
            Return OnNameReport(cap, startaddress, endaddress, outtxt)
        End Function

        Public Function WriteDecoderValue(ByVal decoderaddress As Integer, ByVal protocol As Byte, ByVal capabilities As ProgCap, ByVal functions As ProgCap) As Boolean
            Return OnCapabilityChanged(decoderaddress, protocol, capabilities, functions)
        End Function

        Public Function ReadDecoderSettings(ByRef address As Integer, ByRef addressType As Byte, ByRef progType As ProgCap, ByRef hasSlots As Boolean, ByRef manufacturer As Byte, ByRef version As Byte, ByRef sx2Param105 As Byte, ByRef sx2Param102 As Byte, ByRef slotIds() As Byte, ByRef slotValues() As Byte, ByRef caps As ProgCap, ByRef info As DeviceInfo, ByVal skipSx2Probe As Boolean, Optional ByVal quiet As Boolean = False) As Boolean
            Return OnConfigQuery(address, addressType, progType, hasSlots, manufacturer, version, sx2Param105, sx2Param102, slotIds, slotValues, caps, info, skipSx2Probe, quiet)
        End Function

        ''' <summary>
        ''' Sends a raw DCC packet (count byte first) through the station.
        ''' </summary>
        Public Function ConsoleWrite(ByVal BytePar() As Byte) As Boolean
            Return OnBufferReceived(BytePar)
        End Function

        ''' <summary>
        ''' Track power, which the station reports as bit 7 of SX channel 127 and of its status
        ''' byte. The screens switch it under the names below.
        ''' </summary>
        Public Function IsEnabledFlag() As Boolean
            If PacketEncoder Is Nothing Then Return False
            Return CBool(PacketEncoder.IsEnabled)
        End Function

        Public Sub SetEnabledFlag(ByVal value As Boolean)
            If PacketEncoder Is Nothing Then Return
            If CBool(PacketEncoder.IsEnabled) <> value Then PacketEncoder.SetEnabled(value, False)
        End Sub

        Public Function eet() As Boolean
            Return IsEnabledFlag()
        End Function

        Public Sub eeu(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub

        Public Sub SetEnabled(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub

        Public Sub SetActive(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub

        Public Sub SetBuzzer(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub

        Public Sub SetReset(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub

        Public Sub SetErrorState(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub

        Public Sub SetParameter(ByVal value As Boolean)
            SetEnabledFlag(value)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Decoder records that the screens exchange with the station: the SX1 record
    ''' (ChannelConfig), the eight extended configuration bytes (ConfigData) and a probe entry
    ''' (ProbeResult).
    ''' </summary>
    Friend NotInheritable Class ConfigBlock

        ''' <summary>
        ''' The SX1 decoder record: ProbeX is the address, the others the record bytes.
        ''' </summary>
        Friend Structure ChannelConfig
            Public ProbeX As Byte
            Public ProbeY As Byte
            Public ProbeZ As Byte
            Public ProbeA As Byte
            Public ProbeB As Byte
        End Structure

        ''' <summary>
        ''' Eight extended configuration bytes (SX2 parameters 1 to 8). Level1..8 and
        ''' HasExtendedLevels are the same fields under the names ChannelConfigPanel uses.
        ''' </summary>
        Friend Structure ConfigData
            Public ConfigByte1 As Byte
            Public ConfigByte2 As Byte
            Public ConfigByte3 As Byte
            Public ConfigByte4 As Byte
            Public ConfigByte5 As Byte
            Public ConfigByte6 As Byte
            Public ConfigByte7 As Byte
            Public ConfigByte8 As Byte
            Public HasExtendedBytes As Boolean

            Public Property Level1 As Byte
                Get
                    Return ConfigByte1
                End Get
                Set(ByVal value As Byte)
                    ConfigByte1 = value
                End Set
            End Property
            Public Property Level2 As Byte
                Get
                    Return ConfigByte2
                End Get
                Set(ByVal value As Byte)
                    ConfigByte2 = value
                End Set
            End Property
            Public Property Level3 As Byte
                Get
                    Return ConfigByte3
                End Get
                Set(ByVal value As Byte)
                    ConfigByte3 = value
                End Set
            End Property
            Public Property Level4 As Byte
                Get
                    Return ConfigByte4
                End Get
                Set(ByVal value As Byte)
                    ConfigByte4 = value
                End Set
            End Property
            Public Property Level5 As Byte
                Get
                    Return ConfigByte5
                End Get
                Set(ByVal value As Byte)
                    ConfigByte5 = value
                End Set
            End Property
            Public Property Level6 As Byte
                Get
                    Return ConfigByte6
                End Get
                Set(ByVal value As Byte)
                    ConfigByte6 = value
                End Set
            End Property
            Public Property Level7 As Byte
                Get
                    Return ConfigByte7
                End Get
                Set(ByVal value As Byte)
                    ConfigByte7 = value
                End Set
            End Property
            Public Property Level8 As Byte
                Get
                    Return ConfigByte8
                End Get
                Set(ByVal value As Byte)
                    ConfigByte8 = value
                End Set
            End Property
            Public Property HasExtendedLevels As Boolean
                Get
                    Return HasExtendedBytes
                End Get
                Set(ByVal value As Boolean)
                    HasExtendedBytes = value
                End Set
            End Property
        End Structure

        ''' <summary>
        ''' A decoder found on the programming track: address, type and name.
        ''' </summary>
        Friend Structure ProbeResult
            Public Address As Integer
            Public Status As Integer
            Public Value As Integer
            Public Message As String
        End Structure

        ''' <summary>
        ''' Reads the extended bytes (SX2 parameters 1 to 8). mode 0 reads, any other value writes.
        ''' </summary>
        Public Function Exchange(ByRef data As ConfigData, ByVal mode As Integer) As Boolean
            If mode = 0 Then Return fi_DeviceGenReadXCfg(data, 0)
            Return fi_DeviceGenWriteXCfg(data, 0)
        End Function

        Public Function fi_DeviceGenReadXCfg(ByRef data As ConfigData, ByVal retries As Integer) As Boolean
            Dim values(8) As Byte
            For index As Integer = 1 To 8
                If Not Logger.OnWriteRegister(index, values(index), False, False, retries) Then
                    data.HasExtendedBytes = False
                    Return False
                End If
            Next
            data.ConfigByte1 = values(1) : data.ConfigByte2 = values(2)
            data.ConfigByte3 = values(3) : data.ConfigByte4 = values(4)
            data.ConfigByte5 = values(5) : data.ConfigByte6 = values(6)
            data.ConfigByte7 = values(7) : data.ConfigByte8 = values(8)
            data.HasExtendedBytes = True
            Return True
        End Function

        Public Function fi_DeviceGenWriteXCfg(ByRef data As ConfigData, ByVal retries As Integer) As Boolean
            Dim values() As Byte = {0, data.ConfigByte1, data.ConfigByte2, data.ConfigByte3, data.ConfigByte4, data.ConfigByte5, data.ConfigByte6, data.ConfigByte7, data.ConfigByte8}
            For index As Integer = 1 To 8
                If Not Logger.OnWriteRegister(index, values(index), True, False, retries) Then Return False
            Next
            Return True
        End Function

        ''' <summary>
        ''' Finds the decoder on the programming track: address and type through TryReadCounter,
        ''' the name from SX2 parameters 120 to 139.
        ''' </summary>
        Public Function ecz(ByRef entry As ProbeResult, ByVal retries As Integer) As Boolean
            Dim address As Integer
            Dim addressType As Byte
            Dim text As String = String.Empty
            If Not Logger.TryReadCounter(address, addressType) Then Return False
            entry.Address = address
            entry.Status = addressType
            If Logger.sx1_readmem(ProgCap.SX2_PARAM, 120, 139, text) Then entry.Message = text
            Return True
        End Function

        ''' <summary>
        ''' Writes back what ecz read that can be written: the name into SX2 parameters 120 to
        ''' 139.
        ''' </summary>
        Public Function WriteRegisters(ByRef entry As ProbeResult, ByVal retries As Integer) As Boolean
            Return Logger.OnNameReport(ProgCap.SX2_PARAM, 120, 139, If(entry.Message, String.Empty))
        End Function

    End Class

    ''' <summary>
    ''' The relay session that ControlGroup switches on and off (StartDelayedRelayOn /
    ''' StartDelayedUnlatch). It keeps its running state and reports it as the enabled state of
    ''' the session.
    ''' </summary>
    Friend NotInheritable Class FileRule
        Private _isRunning As Boolean

        Public Function IsRunning() As Boolean
            Return CBool(Interlocked.Read(_isRunning))
        End Function

        Public Sub eej()
            Interlocked.Exchange(_isRunning, True)
            Startup.GetSession().SetIsEnabled(True)
        End Sub

        Public Sub ApplyStatus()
            Interlocked.Exchange(_isRunning, False)
        End Sub

        Public Sub [Stop]()
            ApplyStatus()
            Startup.GetSession().SetIsEnabled(False)
        End Sub

        Public Sub Pause()
            [Stop]()
        End Sub

        Public Sub PrepareUpdate()
            [Stop]()
        End Sub

        Public Sub eem()
            [Stop]()
        End Sub
    End Class

End Module
