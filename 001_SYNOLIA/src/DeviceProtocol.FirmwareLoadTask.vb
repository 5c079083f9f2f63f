Imports System.Threading

Partial Module DeviceProtocol

    ''' <summary>
    ''' The parts of the driver that its callers and DeviceLink show but the other pieces do not
    ''' hold: construction, the open routine, the accessors, the dispatch targets of the Post*
    ''' routines and the programming-track exchanges.
    '''
    ''' Frames on the line are 7D, LEN, TYPE, payload, XOR (see ReadFrame / SendFrame). The
    ''' programming-track exchanges (CVs, SX2 parameters, the SX1 record, pairs, raw DCC packets)
    ''' go through the 16-byte 0xD0 block of ExchangeBlock:
    '''   request  D0, op, a1, a2, a3, a4 … (16 bytes after the type)
    '''   reply    D0, op, a1, a2, value, … , status (byte 16: 0 = done)
    ''' with op 1/2 = DCC CV read/write, 3/4 = SX2 parameter read/write, 5/6 = SX1 record
    ''' read/write, 7 = pair read, 8 = generic query, 9 = raw DCC packet. Track power is
    ''' {3, 0, 1} (on) and {3, 0, 0} (off); the station answers with its status frame 4, whose bit
    ''' 7 (128) is the power state.
    ''' </summary>
    Partial Friend NotInheritable Class FirmwareLoadTask
        Inherits DeviceBase

        Private _comPort As IO.Ports.SerialPort
        Private _session As BelrebexDevice
        Private _sxChannel As SxDevice
        Private _updateWorker As System.ComponentModel.BackgroundWorker
        Private _blockInfo() As Byte

        Public Sub New()
            MyBase.New()
            _config = New DecoderDataSetModule.SettingsStore
            _logger = New LogCore.PacketDecoder
            _dispatcher = New ContextDispatch.ContextDispatchQueue
            _syncRoot = New Object
            ' Index = locomotive address 1 to 9999 (ToChannelIndex maps larger ones to 0).
            ReDim _channelStates(9999)
            ReDim _flags(9999)
            ' Index = slot number the station hands out (frame 32); SynchronizeTables reads 1 to 103.
            ReDim _channelIndexes(127)
            ' SX channels 0 to 127; only column 1 is used.
            ReDim _channelFlags(127, 1)
            _comPort = New IO.Ports.SerialPort
            _session = Startup.GetSession()
            _sxChannel = New SxDevice
            ' The firmware tables are indexed by CV number up to 1024.
            ReDim State.Mask1(1024), State.Mask2(1024), State.Codes1(1024), State.Codes2(1024)
            ReDim State.Toggles1(1024), State.Toggles2(1024), State.Sequence1(1024), State.Sequence2(1024)
            _updateWorker = New System.ComponentModel.BackgroundWorker
            _updateWorker.WorkerReportsProgress = True
            _updateWorker.WorkerSupportsCancellation = True
            AddHandler _updateWorker.DoWork, AddressOf RunLoadInBackground
            AddHandler _updateWorker.ProgressChanged, AddressOf ReportProgress
            AddHandler _updateWorker.RunWorkerCompleted, AddressOf HandleLoadCompleted
            ' Changes made on the screens reach the station through these. Each Post* routine
            ' queues the frame only for a locomotive with a group.
            BelrebexDevice.AddRecordHandler(AddressOf PostIntegerChange)
            BelrebexDevice.AddDeviceHandler(AddressOf PostLevelChange)
            BelrebexDevice.AddTimeoutHandler(AddressOf PostModeChange)
            BelrebexDevice.AddProgressHandler(AddressOf PostRateChange)
            BelrebexDevice.AddCompleteHandler(AddressOf PostOffsetChange)
            AddHandler SxDevice.CellWritten, AddressOf SetMatrixValue
        End Sub

#Region "Accessors"
        Friend Function GetComPort() As IO.Ports.SerialPort
            Return _comPort
        End Function

        Friend Function GetBelrebexChannel() As BelrebexDevice
            Return _session
        End Function

        Friend Function GetSxChannel() As SxDevice
            Return _sxChannel
        End Function

        Friend Function GetUpdateWorker() As System.ComponentModel.BackgroundWorker
            Return _updateWorker
        End Function
#End Region

#Region "Open and close"
        ''' <summary>
        ''' The open routine (ControlGroup calls it under its hidden name). Opens the port, drains
        ''' it, resets and probes the station and shakes hands. Only a status reply with bit 16
        ''' counts as a station; then the link is marked busy, {3, 0, 8} and the 0xD0 block query
        ''' go out, the saved tables are applied and the poll loop starts.
        ''' </summary>
        Public Overrides Function OpenPort(ByVal PortName As String, ByVal BaudRate As Integer) As Boolean
            ' An already active link counts as connected, and the port is not reopened.
            If IsBusy() Then Return True
            Try
                If _comPort.IsOpen Then _comPort.Close()
                _comPort = New IO.Ports.SerialPort
                _comPort.PortName = PortName
                _comPort.BaudRate = BaudRate
                _comPort.Handshake = IO.Ports.Handshake.None
                _comPort.Parity = IO.Ports.Parity.None
                _comPort.DataBits = 8
                _comPort.StopBits = IO.Ports.StopBits.One
                Label = _comPort.PortName & " (" & CStr(_comPort.BaudRate) & ")"
                _logger.LogFrameText(Label)
                _comPort.Open()
            Catch ex As Exception
                _logger.LogFrameText(ex.ToString)
                SetBusy(False)
                Return False
            End Try
            AddHandler _comPort.ErrorReceived, AddressOf OnErrorReceived
            AddHandler _comPort.PinChanged, AddressOf OnPinChanged
            Try
                _comPort.DiscardInBuffer()
            Catch ex As Exception
                _logger.LogFrameText(ex.Message)
            End Try
            Interlocked.Exchange(_stopRequested, False)
            Interlocked.Exchange(_isPolling, False)
            Interlocked.Exchange(_pollPending, True)
            Interlocked.Exchange(_currentMode, 0)
            ProbeChannels()
            If Not (Interlocked.Read(_pollPending) AndAlso (_currentMode And 16) = 16) Then
                ' No station answered: the port is closed so a later open can try again.
                RemoveHandler _comPort.ErrorReceived, AddressOf OnErrorReceived
                RemoveHandler _comPort.PinChanged, AddressOf OnPinChanged
                Try
                    _comPort.Close()
                Catch ex As Exception
                    _logger.LogFrameText(ex.Message)
                End Try
                SetBusy(False)
                GetBelrebexChannel().SetIsRunning(False)
                _logger.LogFrameText("ERROR.")
                Return False
            End If
            _logger.LogFrameText("OK.")
            SetBusy(True)
            SendInitialization()
            _blockInfo = ReadResponse()
            ' The saved layout and SX table (MainForm answers the Param event) are applied now.
            Dim table(,) As Integer = Nothing
            Dim flags() As Byte = Nothing
            GetBelrebexChannel().RaiseLayoutA(table, flags)
            SynchronizeTables(table, flags)
            _lastActivity = Now
            _workerThread = New Thread(AddressOf PollLoop)
            _workerThread.IsBackground = True
            _workerThread.Start()
            Return True
        End Function

        ''' <summary>
        ''' ClosePort is the shutdown routine under its hidden name.
        ''' </summary>
        Public Overrides Sub ClosePort()
            __nbd8009f9bc12bdab01309f3a()
        End Sub
#End Region

#Region "Dispatch targets"
        Private Sub OnCoordinatesChanged(ByVal state As Object)
            ProcessChannelChange(CType(state, ChannelChange))
        End Sub

        Private Sub OnStatusChanged(ByVal state As Object)
            ApplyLevelChange(CType(state, ChannelChange))
        End Sub

        Private Sub OnFrameChanged(ByVal state As Object)
            ApplyModeChange(CType(state, ChannelChange))
        End Sub

        Private Sub OnErrorRaised(ByVal state As Object)
            ApplyRateChange(CType(state, ChannelChange))
        End Sub

        Private Sub OnResultChanged(ByVal state As Object)
            ApplyOffsetChange(CType(state, ChannelChange))
        End Sub

        Private Sub OnBytesReceived(ByVal state As Object)
            SendCommand(CType(state, Byte()))
        End Sub

        ''' <summary>
        ''' Queued by CheckConnectionState while the link is busy: the station is reset.
        ''' </summary>
        Private Sub OnAbort(ByVal state As Object)
            ResetDevice()
        End Sub

        ''' <summary>
        ''' Queued by InvokeOnDispatcher: the station is asked to start again.
        ''' </summary>
        Private Sub OnCancelRequested(ByVal state As Object)
            SendInitialization()
        End Sub
#End Region

#Region "Track power"
        Public Overrides Property IsEnabled() As Boolean
            Get
                Return (Interlocked.Read(_currentMode) And 128) = 128
            End Get
            Set(ByVal value As Boolean)
                SetPower(value, False)
            End Set
        End Property

        Public Overrides Sub SetEnabled(ByVal value As Boolean, Optional ByVal force As Boolean = False)
            SetPower(value, force)
        End Sub

        ''' <summary>
        ''' Sends {3, 0, 1} or {3, 0, 0} and waits for the status frame that reports the new
        ''' state. Without force nothing goes out unless the link is busy (SendFrame).
        ''' </summary>
        Private Sub SetPower(ByVal value As Boolean, ByVal force As Boolean)
            Dim request(2), response() As Byte
            response = New Byte(20) {}
            request(0) = 3
            request(1) = 0
            request(2) = CByte(If(value, 1, 0))
            SyncLock _syncRoot
                If Not SendFrame(request, force) Then Return
                Do
                    Select Case ReadFrame(response, 2000)
                        Case 1, 255
                            Exit Do
                        Case 4
                            HandleFrame(response)
                            Exit Do
                        Case Else
                            HandleFrame(response)
                    End Select
                Loop
            End SyncLock
        End Sub

        Private Sub ehy(ByVal value As Boolean, ByVal force As Boolean)
            SetPower(value, force)
        End Sub

        ''' <summary>
        ''' SX channel 127 is not a bus channel: bit 7 of a value written there is track power.
        ''' </summary>
        Private Sub __n4a1f7ba453dacb33f428e114(ByVal value As Boolean)
            SetPower(value, False)
        End Sub
#End Region

        ''' <summary>
        ''' After a cancelled update in the mode that stopped the poll loop, the station is probed
        ''' again and the poll loop restarts.
        ''' </summary>
        Private Sub CancelVerification()
            ProbeChannels()
            Interlocked.Exchange(_stopRequested, False)
            If IsBusy() AndAlso _workerThread Is Nothing Then
                _lastActivity = Now
                _workerThread = New Thread(AddressOf PollLoop)
                _workerThread.IsBackground = True
                _workerThread.Start()
            End If
        End Sub

#Region "Slots"
        ''' <summary>
        ''' Returns the slot the station gave the locomotive (frame 32 stores it in _b6). Without
        ''' one, {32, high, low} asks for a slot and the type 32 reply is handled as usual. 0 means
        ''' no slot.
        ''' </summary>
        Friend Overrides Function AcquireSlot(ByVal LokAdr As Integer) As Byte
            If LokAdr < 1 OrElse LokAdr > 9999 Then Return 0
            If Interlocked.Read(_channelStates(LokAdr)._b6) > 0 Then Return _channelStates(LokAdr)._b6
            Dim request(2), response() As Byte
            Dim attempts As Integer = 0
            response = New Byte(20) {}
            request(0) = 32
            request(1) = CByte(LokAdr \ 256)
            request(2) = CByte(LokAdr Mod 256)
            SyncLock _syncRoot
                If Not SendFrame(request, False) Then Return 0
                Do
                    Select Case ReadFrame(response, 500)
                        Case 32
                            HandleFrame(response)
                            If ToChannelIndex(response(1), response(2)) = LokAdr Then Exit Do
                        Case 1, 255
                            Exit Do
                        Case Else
                            HandleFrame(response)
                    End Select
                    attempts += 1
                    If attempts >= 1000 Then Exit Do
                Loop
            End SyncLock
            Return _channelStates(LokAdr)._b6
        End Function

        ''' <summary>
        ''' Forgets every slot; the station frees them on its own.
        ''' </summary>
        Public Overrides Sub ClearSlots()
            For slot As Integer = 1 To UBound(_channelIndexes)
                Dim address As Integer = _channelIndexes(slot)
                If address > 0 Then
                    Interlocked.Exchange(_channelStates(address)._b6, 0)
                    Interlocked.Exchange(_channelIndexes(slot), 0)
                    GetBelrebexChannel().SetBalance(address, 0)
                End If
            Next
        End Sub

        Public Overrides Function FillSnapshot(ByRef jfAd() As BelrebexDevice.ChannelUpdate) As Integer
            Dim count As Integer = GetBelrebexChannel().GetLevelOneIds().Count
            Dim index As Integer = 0
            If count > 0 Then
                ReDim jfAd(0 To count - 1)
                For Each address As Integer In GetBelrebexChannel().GetLevelOneIds()
                    jfAd(index).Address = address
                    jfAd(index).Status = GetBelrebexChannel().GetLevel(address)
                    jfAd(index).Message = GetBelrebexChannel().GetTitle(address)
                    jfAd(index).Value = GetBelrebexChannel().GetGroup(address)
                    index += 1
                Next
            End If
            Return count
        End Function

        ''' <summary>
        ''' Stores a locomotive in the station: {8, high, low, De0, De3, name}. The station answers
        ''' with the same frame 8, which is handled like any other.
        ''' </summary>
        Public Overrides Function SetValue(ByVal Adr As Integer, ByVal De0 As Byte, ByVal De3 As Byte, ByVal De4 As String, Optional ByVal FahrE As Boolean = False) As Boolean
            Dim name() As Byte
            name = System.Text.Encoding.GetEncoding(20106).GetBytes(If(De4, String.Empty))
            If name.Length > 12 Then ReDim Preserve name(11)
            Dim request(4 + name.Length), response() As Byte
            response = New Byte(20) {}
            request(0) = 8
            request(1) = CByte(Adr \ 256)
            request(2) = CByte(Adr Mod 256)
            ' The reply (DeviceProtocol.vb, frame 8) reads byte 3 as the status and byte 4 as the value, in the order
            ' the callers pass them (De0 the status, De3 the value).
            request(3) = De0
            request(4) = De3
            Array.Copy(name, 0, request, 5, name.Length)
            SyncLock _syncRoot
                If Not SendFrame(request, FahrE) Then Return False
                Do
                    Select Case ReadFrame(response, 500)
                        Case 8
                            HandleFrame(response)
                            Return True
                        Case 1, 255
                            Return False
                        Case Else
                            HandleFrame(response)
                    End Select
                Loop
            End SyncLock
        End Function
#End Region

#Region "Programming track"
        ''' <summary>
        ''' One 0xD0 exchange, tried retries + 1 times. The reply counts when it carries the same
        ''' op and status 0.
        ''' </summary>
        Private Function TryBlock(ByVal request() As Byte, ByRef reply() As Byte, ByVal retries As Integer) As Boolean
            Dim block(15) As Byte
            Array.Copy(request, block, Math.Min(request.Length, 16))
            For attempt As Integer = 0 To Math.Max(retries, 0)
                reply = ExchangeBlock(block)
                If reply(0) = block(0) AndAlso reply(15) = 0 Then Return True
            Next
            Return False
        End Function

        Private Function CellRequest(ByVal op As Byte, ByVal address As Integer, ByVal value As Byte) As Byte()
            Dim request(15) As Byte
            request(0) = op
            request(1) = CByte((address \ 256) And 255)
            request(2) = CByte(address And 255)
            request(3) = value
            Return request
        End Function

        ''' <summary>
        ''' DCC CV on the programming track: verify False reads into value, True writes value.
        ''' </summary>
        Public Overrides Function TryReadCell(ByVal address As Integer, ByRef value As Byte, ByVal verify As Boolean, ByVal force As Boolean, ByVal retries As Integer) As Boolean
            Dim reply() As Byte = Nothing
            If Not TryBlock(CellRequest(CByte(If(verify, 2, 1)), address, value), reply, retries) Then Return False
            value = reply(3)
            Return True
        End Function

        ''' <summary>
        ''' SX2 parameter: verify False reads into value, True writes value.
        ''' </summary>
        Public Overrides Function TryWriteCell(ByVal address As Integer, ByRef value As Byte, ByVal verify As Boolean, ByVal force As Boolean, ByVal retries As Integer) As Boolean
            Dim reply() As Byte = Nothing
            If Not TryBlock(CellRequest(CByte(If(verify, 4, 3)), address, value), reply, retries) Then Return False
            value = reply(3)
            Return True
        End Function

        ''' <summary>
        ''' The SX1 record: force False reads it into record, True writes it.
        ''' </summary>
        Public Overrides Function ApplyRecord(ByRef record As ConfigBlock.ChannelConfig, ByVal force As Boolean) As Boolean
            Dim request(15), reply() As Byte
            reply = Nothing
            request(0) = CByte(If(force, 6, 5))
            request(1) = record.ProbeX
            request(2) = record.ProbeY
            request(3) = record.ProbeZ
            request(4) = record.ProbeA
            request(5) = record.ProbeB
            If Not TryBlock(request, reply, 0) Then Return False
            record.ProbeX = reply(1)
            record.ProbeY = reply(2)
            record.ProbeZ = reply(3)
            record.ProbeA = reply(4)
            record.ProbeB = reply(5)
            Return True
        End Function

        ''' <summary>
        ''' Reads one value of a station table: first selects the table, second the row and
        ''' command the column; the value comes back in third.
        ''' </summary>
        Public Overrides Function TryReadPair(ByRef first As Byte, ByRef second As Byte, ByRef third As Byte, ByVal command As Byte) As Boolean
            Dim request(15), reply() As Byte
            reply = Nothing
            request(0) = 7
            request(1) = first
            request(2) = second
            request(3) = command
            If Not TryBlock(request, reply, 0) Then Return False
            third = reply(4)
            Return True
        End Function

        Public Overrides Function TryEncodeFrame(ByVal command As Byte, ByRef result As Byte, ByVal first As Byte, ByVal second As Byte, ByVal third As Byte) As Boolean
            Dim request(15), reply() As Byte
            reply = Nothing
            request(0) = 8
            request(1) = command
            request(2) = first
            request(3) = second
            request(4) = third
            If Not TryBlock(request, reply, 0) Then Return False
            result = reply(5)
            Return True
        End Function

        ''' <summary>
        ''' Sends a raw DCC packet. EnArray(0) is the byte count, up to 14 bytes follow.
        ''' </summary>
        Public Overrides Function ValidateFrame(ByVal EnArray() As Byte) As Boolean
            Dim request(15), reply() As Byte
            reply = Nothing
            If EnArray Is Nothing OrElse EnArray.Length = 0 Then Return False
            request(0) = 9
            Array.Copy(EnArray, 0, request, 1, Math.Min(EnArray.Length, 14))
            Return TryBlock(request, reply, 0)
        End Function
#End Region

    End Class

End Module
