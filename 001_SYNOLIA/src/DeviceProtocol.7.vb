Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Partial Friend Module DeviceProtocol

    Partial Friend NotInheritable Class ServerListener

        Public Sub Stop4()
            If IsRunning() Then
                SetRunning(False)
                _cleanupThread.Join()
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433253618))
                GetCore().SetIsVisible(False)
            End If
        End Sub

        Public Function IsRunning() As Boolean
            Return CBool(Interlocked.Read(_isRunning))
        End Function

        Public Sub SetRunning(ByVal value As Boolean)
            Interlocked.Exchange(_isRunning, value)
        End Sub

        Private Sub Listen()
            _listener = New TcpListener(IPAddress.Any, _port)
            Dim client As TcpClient
            Dim index As Integer
            Try
                _listener.Start()
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433253590) & CStr(_port))
                Interlocked.Exchange(_isRunning, True)
                SetRunning(True)
                GetCore().SetIsVisible(IsRunning())
                While IsRunning()
                    ' Polling Pending with a 1 ms sleep lets the loop notice SetRunning(False). A
                    ' blocking AcceptTcpClient would not return to check it.
                    If _listener.Pending() Then
                        client = _listener.AcceptTcpClient()
                        If client IsNot Nothing Then
                            ' The limit check and the Add happen under the same lock
                            ' CleanupClients uses, so the list never holds more than ten
                            ' controllers.
                            SyncLock _clients.SyncRoot
                                If _clients.Count < 10 Then
                                    index = _clients.Add(New ClientSession(client))
                                    CType(_clients(index), ClientSession).InitializeTables()
                                Else
                                    LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433253552) & CType(client.Client.RemoteEndPoint, IPEndPoint).Address.ToString() & StringResources.LookupString(1433185224) & CType(client.Client.RemoteEndPoint, IPEndPoint).Port.ToString() & StringResources.LookupString(1433253521))
                                    ' Over the limit, the connection is logged and closed without
                                    ' creating a ChannelController.
                                    client.Client.Close()
                                End If
                            End SyncLock
                        Else
                            LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433253747))
                        End If
                    Else
                        Thread.Sleep(1)
                    End If
                End While
                _listener.Stop()
                _accepting = False
                _acceptThread.Join()
                For Each item As Object In _clients
                    CType(item, ClientSession).Stop5()
                Next
            Catch ex As Exception
                ' Any failure while starting or listening is logged, clears the running flag and
                ' sets visibility to match.
                LogCore.FileLogWriter.WriteEntry(ex.ToString())
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433253669))
                SetRunning(False)
                GetCore().SetIsVisible(IsRunning())
            End Try
        End Sub

        Private Sub CleanupClients()
            ' Runs until Listen clears _accepting after its loop ends, so the Join in Stop4 waits
            ' for the listener to stop.
            While _accepting
                Dim client As Object
                Dim index As Integer
                SyncLock _clients.SyncRoot
                    ' Walking backward keeps the indexes of unvisited entries valid as entries are
                    ' removed.
                    For index = _clients.Count - 1 To 0 Step -1
                        client = _clients(index)
                        If Not CType(client, ClientSession).IsWorkerAlive() Then
                            _clients.Remove(client)
                        End If
                    Next
                End SyncLock
                Thread.Sleep(200)
            End While
        End Sub

        Public Function GetClientCount() As Integer
            Dim count As Integer
            ' Read under the lock shared with Listen and CleanupClients.
            SyncLock _clients.SyncRoot
                count = _clients.Count
            End SyncLock
            Return count
        End Function
    End Class

    Friend NotInheritable Class ByteBitAccessor
        Private _bitTable As New SxDevice()

        Public Function GetBit(ByVal cell As Byte, ByVal bit As Byte, ByVal bank As Byte) As Boolean
            ' bit is 1-based, so bit 1 tests mask 1 and bit 8 tests mask 128. Bit 0 gives 2^-1 =
            ' 0.5, which CByte rounds to 0, so the result is always False. Bit 9 or more overflows
            ' CByte.
            Return (_bitTable.PeekCell(cell, bank) And CByte(2 ^ (bit - 1))) <> 0
        End Function

        Public Sub SetBit(ByVal cell As Byte, ByVal bit As Byte, ByVal bank As Byte, ByVal value As Boolean)
            If value Then
                _bitTable.WriteCell(cell, bank, _bitTable.PeekCell(cell, bank) Or CByte(2 ^ (bit - 1)))
            Else
                ' Clearing uses the complement. For bit 3 that is 255 - 4 = 251.
                _bitTable.WriteCell(cell, bank, _bitTable.PeekCell(cell, bank) And CByte(255 - 2 ^ (bit - 1)))
            End If
        End Sub

        Public Sub WriteBitPattern(ByVal cell As Byte, ByVal bank As Byte, ByVal pattern As SByte())
            ' Any other length leaves the cell unchanged.
            If pattern.GetLength(0) = 7 Then
                Dim value As Byte = _bitTable.PeekCell(cell, bank)
                ' Bit positions here are 0-based, unlike GetBit and SetBit.
                For bit As Byte = 0 To 7
                    ' 0 clears the bit, 1 sets it, and any other value keeps its current state.
                    Select Case pattern(bit)
                        Case 0
                            value = value And CByte(255 - 2 ^ bit)
                        Case 1
                            value = value Or CByte(2 ^ bit)
                    End Select
                Next
                _bitTable.WriteCellReversed(cell, value, bank)
            End If
        End Sub
    End Class

    Private NotInheritable Class DualChannelHandler
        Inherits DeviceDriverBase

        Private WithEvents ComPort As New SerialPort()
        Private _frameLog As New LogCore.ReceiveLogger()
        Private _currentChannel As Byte = 0
        Private _syncLock As Object = New Object()
        Private _contextRunner As New ContextDispatch.ContextDispatchQueue()
        Private _workerThread As Thread
        Private _stopRequested As Boolean
        Private _workerRunning As Boolean

        Public Overrides Function GetBaudRates() As Object()
            ' Fastest rate first.
            Return New Object() {38400, 28800, 19200, 14400, 9600, 4800, 2400}
        End Function

        Public Overrides Function Open2(ByVal portName As String, ByVal baudRate As Integer) As Boolean
            Dim packet As CommandPacket
            Dim channel As Byte
            If Interlocked.Read(IsOpen) = 0 Then
                ComPort.Parity = Parity.None
                ComPort.DataBits = 8
                ComPort.StopBits = StopBits.One
                ' Framing is 8 data bits, no parity and one stop bit, with RTS/CTS hardware flow
                ' control.
                ComPort.Handshake = Handshake.RequestToSend
                ' An empty port name or a zero baud rate leaves the port closed and returns False.
                If Not portName = String.Empty And Not baudRate = 0 Then
                    If TryProbePort(portName, baudRate) Then
                        ComPort.Open()
                        ComPort.Write(New Byte() {255, 0}, 0, 2)
                        _frameLog.LogReceivedBytes(New Byte() {255, 0})
                        packet._command = 113
                        packet._parameter1 = 0
                        packet._channel = 0
                        packet._reserved = 0
                        packet._data = 0
                        packet._length = 1
                        SendPacket(packet)
                        packet._parameter1 = 1
                        SendPacket(packet)
                        Interlocked.Exchange(IsOpen, True)
                        RaiseStatusChanged(True)
                        ' Setup packets go only to channels whose flag is set, and each is four
                        ' bytes long (length 3).
                        For channel = 0 To 1
                            If Flags(channel) Then
                                packet._command = 113
                                packet._parameter1 = 4
                                packet._channel = channel
                                packet._reserved = 0
                                packet._data = 111
                                packet._length = 3
                                SendPacket(packet)
                            End If
                        Next
                        packet._command = 126
                        packet._parameter1 = 0
                        packet._channel = 0
                        packet._reserved = 0
                        packet._data = 0
                        packet._length = 1
                        SendPacket(packet)
                        _workerThread = New Thread(AddressOf ReadLoop)
                        ' The stop flag is cleared before the thread starts, so a flag left set by
                        ' an earlier Close2 does not end the new loop at once.
                        Interlocked.Exchange(_stopRequested, False)
                        _workerThread.Start()
                    Else
                        Interlocked.Exchange(IsOpen, False)
                    End If
                Else
                    Interlocked.Exchange(IsOpen, False)
                End If
            End If
            Return CBool(Interlocked.Read(IsOpen))
        End Function

        Public Overrides Sub Close2()
            Dim packet As CommandPacket = Nothing
            ' True stored through Interlocked into this numeric flag reads back as -1, so -1 means
            ' open and 0 means closed. ReadLoop tests the same value.
            If Interlocked.Read(IsOpen) = -1 Then
                ' Clearing the open flag before the stop request makes ReadLoop's condition fail
                ' even while it is between reads.
                Interlocked.Exchange(IsOpen, False)
                RaiseStatusChanged(False)
                packet._command = 113
                packet._parameter1 = 0
                packet._reserved = 0
                packet._data = 0
                packet._length = 1
                SendPacket(packet)
                Interlocked.Exchange(_stopRequested, True)
                ' Waits for ReadLoop to clear _workerRunning before the port is closed, so no Read
                ' is in progress on a closed port. A failed read still leaves the loop through the
                ' line that clears the flag.
                While Interlocked.Read(_workerRunning) <> 0
                    Thread.Sleep(1)
                End While
                _workerThread = Nothing
                ' Resetting to channel 0 lets the channel-0 packets sent by the next Open2 go out
                ' without a select prefix.
                Interlocked.Exchange(_currentChannel, 0)
                If ComPort.IsOpen Then
                    ComPort.Close()
                End If
            End If
        End Sub

        Public Function TryProbePort(ByVal portName As String, ByVal baudRate As Integer) As Boolean
            Dim request(0) As Byte
            Dim response(1) As Byte
            request(0) = 127
            ComPort.PortName = portName
            ComPort.BaudRate = baudRate
            ComPort.ReadTimeout = 1000
            ComPort.WriteTimeout = 1000
            Dim status As Byte
            Try
                ComPort.Open()
            Catch ex As Exception
                Return False
            End Try
            Try
                ' Clearing both buffers stops stale bytes from being taken as the reply to the 127
                ' request.
                ComPort.DiscardInBuffer()
                ComPort.DiscardOutBuffer()
                _frameLog.LogReceivedBytes(request)
                ComPort.Write(request, 0, 1)
                Thread.Sleep(200)
                ComPort.Read(response, 0, 2)
                _frameLog.LogReceivedPacket(response)
                status = CByte(response(1) And 128)
            Catch ex As Exception
                ComPort.Close()
                Return False
            End Try
            ' The probe always closes the port, so Open2 has to open it again.
            ComPort.Close()
            ' Masking leaves only 0 or 128, so any read that returns without an exception counts
            ' as a successful probe.
            If status = 128 Or status = 0 Then
                Return True
            End If
            Return False
        End Function

        Private Sub SendPacket(ByVal packet As CommandPacket)
            Dim channelSelect() As Byte
            Dim frame(3) As Byte
            channelSelect = New Byte(1) {}
            Select Case packet._command
                ' These three commands go out with their byte unchanged.
                Case 112, 113, 114
                    frame(0) = packet._command
                    frame(1) = packet._parameter1
                    frame(2) = packet._reserved
                    frame(3) = packet._data
                Case Else
                    ' Other commands get the high bit set, so 5 becomes 133. A command of 128 or
                    ' more overflows CByte here, before the Try, so that exception reaches the
                    ' caller.
                    frame(0) = CByte(packet._command + 128)
                    frame(1) = packet._parameter1
                    frame(2) = packet._reserved
                    frame(3) = packet._data
            End Select
            ' The lock is shared with ReadLoop. Reads and writes on the port never overlap, and a
            ' channel select stays directly ahead of its frame.
            SyncLock _syncLock
                Try
                    If packet._command = 126 Then
                        ' 126 And 3 is 2, which is neither channel 0 nor 1, so the next packet for
                        ' either channel is preceded by a channel select.
                        Interlocked.Exchange(_currentChannel, packet._command And 3)
                    Else
                        ' Exchange returns the previous channel. The two-byte select (254,
                        ' channel) is written only when the channel differs from the last one
                        ' sent.
                        If Interlocked.Exchange(_currentChannel, packet._channel) <> packet._channel Then
                            channelSelect(0) = 254
                            channelSelect(1) = packet._channel
                            _frameLog.LogReceivedBytes(channelSelect)
                            ComPort.Write(channelSelect, 0, 2)
                        End If
                    End If
                    ' Trims the frame to _length + 1 bytes. Length 1 sends the command and
                    ' parameter1, and length 3 sends all four bytes.
                    ReDim Preserve frame(packet._length)
                    _frameLog.LogReceivedBytes(frame)
                    ComPort.Write(frame, 0, packet._length + 1)
                Catch ex As Exception
                    _frameLog.LogReceivedText(ex.ToString())
                End Try
            End SyncLock
        End Sub

        Private Sub ReadLoop()
            Dim frame(2) As Byte
            Dim received As Boolean = False
            _frameLog.LogReceivedText(StringResources.LookupString(1433241323))
            Interlocked.Exchange(_workerRunning, True)
            Try
            While Interlocked.Read(IsOpen) = -1 And Interlocked.Read(_stopRequested) = 0
                SyncLock _syncLock
                    ' Reading only when a full three-byte frame is buffered keeps Read from
                    ' blocking while the lock is held.
                    If ComPort.BytesToRead >= 3 Then
                        Try
                            ComPort.Read(frame, 0, 3)
                            received = True
                            _frameLog.LogReceivedPacket(frame)
                        Catch ex As Exception
                            Exit While
                        End Try
                    Else
                        received = False
                    End If
                End SyncLock
                ' A frame is (128 + channel, address, value), and frames whose first byte is below
                ' 128 are skipped. The event fires only when the stored value actually changes.
                If received And frame(0) >= 128 Then
                    If Interlocked.Exchange(StateTable(frame(1), frame(0) - 128), frame(2)) <> frame(2) Then
                        RaiseFrameReceived(frame(1), frame(2), CByte(frame(0) - 128))
                    End If
                Else
                    Thread.Sleep(1)
                End If
            End While
            Catch ex As Exception
                _frameLog.LogReceivedText(ex.ToString())
            End Try
            Interlocked.Exchange(_workerRunning, False)
            _frameLog.LogReceivedText(StringResources.LookupString(1433241331))
        End Sub

        Public Overrides Sub __n773633e284780ee19adee8cc(ByVal address As Byte, ByVal value As Byte, Optional ByVal channel As Byte = 0)
            Dim packet As CommandPacket
            ' Only changed values are queued. The address becomes the command byte, so addresses
            ' 112 to 114 are sent without the 128 offset.
            If Interlocked.Exchange(StateTable(address, channel), value) <> value Then
                packet._command = address
                packet._parameter1 = value
                packet._channel = channel
                packet._reserved = 0
                packet._data = 0
                packet._length = 1
                _contextRunner.Enqueue(AddressOf SendPacket, packet)
            End If
        End Sub

        ''' <summary>
        ''' _length is the index of the last frame byte sent. _channel never appears in the frame
        ''' and only decides the 254 select prefix.
        ''' </summary>
        Friend Structure CommandPacket
            Public _command As Byte
            Public _parameter1 As Byte
            Public _channel As Byte
            Public _reserved As Byte
            Public _data As Byte
            Public _length As Byte
        End Structure
    End Class

    Friend NotInheritable Class RegisterAccessor
        Public Function TryReadValue(ByVal address As Integer, ByRef value As Byte, ByVal mask As Byte, ByVal useTimeout As Boolean, ByVal timeout As Integer) As Boolean
            If useTimeout Then
                ' A zero timeout with useTimeout set fails without attempting the read.
                If timeout = 0 Then
                    Return False
                End If
                Return Logger.__nfa35a375533ff0dfa95bbdee(address, value, False, True, timeout)
            End If
            Return Logger.__nfa35a375533ff0dfa95bbdee(address, value, False, False, 0)
        End Function

        Public Function TryReadValueWide(ByVal address As Integer, ByRef value As Byte, ByVal mask As Byte, ByVal useTimeout As Boolean, ByVal timeout As Integer) As Boolean
            If useTimeout Then
                If timeout = 0 Then
                    Return False
                End If
                Return Logger.__nfa35a375533ff0dfa95bbdee(address, value, True, True, timeout)
            End If
            Return Logger.__nfa35a375533ff0dfa95bbdee(address, value, True, False, 0)
        End Function
    End Class

    Friend NotInheritable Class ControlGroup
        Private _device As BelrebexDevice = Startup.GetSession()
        Private _settingsStore As New DecoderDataSetModule.SettingsStore()

        Public Shared Event StateChanged As StateChangedHandler

        Public Sub StartPollAfterDelay(ByVal delay As Integer)
            ' Each Start method that has a device event raises it before the delay begins, then
            ' does the work on a new thread.
            _device.RaiseStarted()
            ' This thread and the one in StartBackgroundTask are foreground threads, so they keep
            ' the process alive until they finish. The delayed starts below use background
            ' threads.
            Dim worker As New Thread(AddressOf PollSettingAfterDelay)
            worker.Start(delay)
        End Sub

        Private Sub PollSettingAfterDelay(ByVal delay As Integer)
            Thread.Sleep(delay)
            Dim result As Boolean = PacketEncoder.__nf2feabf6f7df87533e7829b4(_settingsStore.GetSettingValue(StringResources.LookupString(1433173471), String.Empty), CInt(_settingsStore.GetSettingValue(StringResources.LookupString(1433173482), StringResources.LookupString(1433173496))))
            _device.SetIsRunning(result)
        End Sub

        Public Sub StartBackgroundTask()
            Dim worker As New Thread(AddressOf RunBackgroundTask)
            worker.Start()
        End Sub

        Private Sub RunBackgroundTask()
            PacketEncoder.__nbd8009f9bc12bdab01309f3a()
        End Sub

        Public Function GetStoredFlag() As Boolean
            Return Logger.IsEnabledFlag()
        End Function

        Public Sub SetStoredFlag(ByVal value As Boolean)
            ApplyStoredFlag(value)
        End Sub

        Private Sub ApplyStoredFlag(ByVal value As Boolean)
            Logger.SetEnabledFlag(value)
        End Sub

        Public Function LoadFlag() As Boolean
            ' A missing setting defaults to "False", which CBool turns back into False.
            Return CBool(_settingsStore.GetSettingValue(StringResources.LookupString(1433192712), CStr(False)))
        End Function

        Public Sub SaveFlag(ByVal value As Boolean)
            _settingsStore.SetSettingValue(StringResources.LookupString(1433192712), CStr(value))
            ' Raised on the shared event after the value is stored, so handlers read the new
            ' value.
            RaiseEvent StateChanged()
        End Sub

        Public Sub StartDelayedRelayOn(ByVal delay As Integer)
            _device.RaiseStopped()
            Dim worker As New Thread(AddressOf DelayedRelayOn)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedRelayOn(ByVal delay As Integer)
            Thread.Sleep(delay)
            ActiveSession.eej()
        End Sub

        Public Sub StartDelayedRelayOff(ByVal delay As Integer)
            _device.RaisePaused()
            Dim worker As New Thread(AddressOf DelayedRelayOff)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedRelayOff(ByVal delay As Integer)
            Thread.Sleep(delay)
            Dim result As Boolean = CentralDb.Connect()
            _device.SetIsLoaded(result)
        End Sub

        Public Sub StartDelayedPulse(ByVal delay As Integer)
            _device.RaiseAborted()
            Dim worker As New Thread(AddressOf DelayedPulse)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedPulse(ByVal delay As Integer)
            Thread.Sleep(delay)
            Dim result As Boolean = DbSync.Start3()
            _device.SetIsSuspended(result)
        End Sub

        Public Sub StartDelayedLatch(ByVal delay As Integer)
            _device.RaiseLoaded()
            Dim worker As New Thread(AddressOf DelayedLatch)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedLatch(ByVal delay As Integer)
            Thread.Sleep(delay)
            Dim result As Boolean = InputHooks.Start2()
            _device.SetIsVisible(result)
        End Sub

        Public Sub StartDelayedUnlatch(ByVal delay As Integer)
            Dim worker As New Thread(AddressOf DelayedUnlatch)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedUnlatch(ByVal delay As Integer)
            Thread.Sleep(delay)
            ActiveSession.ApplyStatus()
            _device.SetIsEnabled(False)
        End Sub

        Public Sub StartDelayedClose(ByVal delay As Integer)
            Dim worker As New Thread(AddressOf DelayedClose)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedClose(ByVal delay As Integer)
            Thread.Sleep(delay)
            CentralDb.Disconnect()
            _device.SetIsLoaded(False)
        End Sub

        Public Sub StartDelayedOpen(ByVal delay As Integer)
            Dim worker As New Thread(AddressOf DelayedOpen)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedOpen(ByVal delay As Integer)
            Thread.Sleep(delay)
            DbSync.Stop3()
            _device.SetIsSuspended(False)
        End Sub

        Public Sub StartDelayedReset(ByVal delay As Integer)
            Dim worker As New Thread(AddressOf DelayedReset)
            worker.IsBackground = True
            worker.Start(delay)
        End Sub

        Private Sub DelayedReset(ByVal delay As Integer)
            Thread.Sleep(delay)
            InputHooks.Stop2()
            _device.SetIsVisible(False)
        End Sub

        Public Delegate Sub StateChangedHandler()
    End Class

    Partial Friend NotInheritable Class DelayedCounter
        Private WithEvents BELREBEX As BelrebexDevice = Startup.GetSession()
        Private _deviceId As Integer
        Private _lastValue As Integer
        Private _minValue As Integer
        Private _maxValue As Integer
        Private _flagsLow As Integer
        Private _flagsMid As Integer
        Private _flagsHigh As Integer
        Private _activeValue As Integer
        Private _channelIndex As Integer = 0
        Private _raiseSteps As Integer = 0
        Private _downRate As Integer = 0
        Private _raiseInterval As Integer = 1
        Private _downInterval As Integer = 1
        Private _pendingStep As Boolean
        Private _savedValue As Integer
        Private _downArmed As Boolean
        Private _timerRunning As Boolean = False
        Private _pendingQueue As New Queue(Of Integer)()
        Private WithEvents FDelayTimer As New System.Timers.Timer()
        Private WithEvents RDelayTimer As New System.Timers.Timer()

        Public Event BitChanged As BitChangedHandler
        Public Event ValueChanged As ValueChangedHandler
        Public Event SlotChanged As SlotChangedHandler
        Public Shared Event ChannelChanged As ChannelChangedHandler
        Public Event StateChanged As StateChangedHandler

        ''' <summary>
        ''' An upper bound of 1000 gives 1001 slots, indices 0 to 1000, shared by all instances.
        ''' </summary>
        Private Shared _channelLimits(1000) As Integer
        Private Shared _channelValues(1000) As Integer
        Private Shared _channelActive(1000) As Boolean
    End Class

End Module
