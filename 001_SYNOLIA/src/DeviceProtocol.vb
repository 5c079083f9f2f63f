' Runs a framed serial link to a device: a polling loop reads incoming frames, dispatches them by
' command code into per-channel state arrays, and forwards each change to the channel objects
' returned by GetBelrebexChannel and GetSxChannel. Frames start with byte 125, carry their total
' length in the second byte and end with an XOR checksum; ReadFrame and SendFrame build and check
' this format, and HandleFrame interprets the payload. PollLoop, the serial event handlers and the
' two shutdown routines share the port, so port access is serialised on _syncRoot. The busy flag
' and stop flag together decide when PollLoop exits, and the shutdown routine waits on _isPolling
' before closing the port.
Imports System.Threading

Partial Friend Module DeviceProtocol

    Partial Friend NotInheritable Class FirmwareLoadTask
        Inherits DeviceBase

        ''' <summary>
        ''' Read for the dataFileResData, dataFileFaults and dataFileResConfig switches during
        ''' shutdown; a missing setting falls back to the text of False.
        ''' </summary>
        Private _config As DecoderDataSetModule.SettingsStore
        ''' <summary>
        ''' Busy flag, read through IsBusy and set through SetBusy; PollLoop runs only while it is
        ''' True, and OnErrorReceived and the two send methods act only while it is True.
        ''' </summary>
        Private _callbackPending As Boolean
        ''' <summary>
        ''' When True, PollLoop sends a heartbeat after three idle seconds; when False, it only
        ''' moves _lastActivity forward.
        ''' </summary>
        Private _pollPending As Boolean
        Private _logger As LogCore.PacketDecoder
        Private _workerThread As Thread
        ''' <summary>
        ''' Set by the shutdown routine so that PollLoop leaves its loop even if the busy flag is
        ''' still set.
        ''' </summary>
        Private _stopRequested As Boolean
        ''' <summary>
        ''' True while PollLoop is inside its loop; the shutdown routine spins on it before touching
        ''' the port.
        ''' </summary>
        Private _isPolling As Boolean
        Private _dispatcher As ContextDispatch.ContextDispatchQueue
        ''' <summary>
        ''' Per-channel records indexed 1 to 9999 by the value from ToChannelIndex; index 0 receives
        ''' frames whose address is out of range.
        ''' </summary>
        Private _channelStates() As ChannelState
        ''' <summary>
        ''' Maps a fault slot number sent by the device to a channel index in _channelStates; 0
        ''' means the slot is empty.
        ''' </summary>
        Private _channelIndexes As Integer()
        Private _flags As Boolean()
        Private _currentMode As Byte
        ''' <summary>
        ''' Rows 0 to 111 mirror cells written through GetSxChannel; only column 1 is filled by
        ''' HandleFrame and read at shutdown.
        ''' </summary>
        Private _channelFlags(,) As Byte
        ''' <summary>
        ''' Time of the last heartbeat; inbound data is read only within three seconds of it, and a
        ''' heartbeat is due once three seconds have passed.
        ''' </summary>
        Private _lastActivity As DateTime
        ''' <summary>
        ''' Serialises port use between PollLoop and OnPinChanged so that a connection is never torn
        ''' down in the middle of a frame read.
        ''' </summary>
        Private _syncRoot As Object

        ''' <summary>
        ''' Stops the link and publishes the final state. It clears the busy flag and sets the stop
        ''' flag, then waits until PollLoop clears _isPolling, so the port is closed only after the
        ''' loop has stopped using it. It then drains pending input, closes and disposes the port,
        ''' builds the fault and config snapshots that RaiseLayoutB publishes, and resets every
        ''' channel's balance and every cell in column 1 to zero.
        ''' </summary>
        Public Overrides Sub __nbd8009f9bc12bdab01309f3a()
            Dim index As Integer
            Dim count As Integer
            ' Each row holds index, _b0, _b7, _b2, _b3 and _b4 for one faulty channel, packed from
            ' row 0 upward; rows after the last match stay zero.
            Dim faults(9999, 5) As Integer 'assume fault data
            Dim configData(111) As Byte
            count = 0
            index = 0
            GetBelrebexChannel().RaiseStarted()
            If CBool(_config.GetSettingValue("dataFileResData", CStr(False))) Then
                ehy(False, False)
            End If
            ResetDevice()
            RemoveHandler GetComPort().ErrorReceived, AddressOf OnErrorReceived
            RemoveHandler GetComPort().PinChanged, AddressOf OnPinChanged
            SetBusy(False)
            Dim closeError As Exception
            ' PollLoop checks this flag on each pass, and the loop below holds shutdown until
            ' PollLoop reports that it has left.
            Interlocked.Exchange(_stopRequested, True)
            While Interlocked.Read(_isPolling) = True
                Thread.Sleep(1)
            End While
            _workerThread = Nothing
            ReadPendingInput()
            Try
                If GetComPort().IsOpen Then
                    GetComPort().Close()
                    GetComPort().Dispose()
                End If
            Catch ex As Exception
                closeError = ex
                _logger.LogFrameText(closeError.ToString())
            End Try
            _logger.LogFrameText("Serial Thread Terminated")
            If CBool(_config.GetSettingValue("dataFileFaults", CStr(False))) Then
                'record no faults held in FR
                For index = 1 To 9999
                    ' A channel is recorded only when _b0 is non-zero and at least one of _b7,
                    ' _b2, _b3 or _b4 has a set bit, since the four values are combined with a
                    ' bitwise Or.
                    If _channelStates(index)._b0 > 0 AndAlso (_channelStates(index)._b7 Or _channelStates(index)._b2 Or _channelStates(index)._b3 Or _channelStates(index)._b4) > 0 Then
                        Interlocked.Exchange(faults(count, 0), index)
                        Interlocked.Exchange(faults(count, 1), _channelStates(index)._b0)
                        Interlocked.Exchange(faults(count, 2), _channelStates(index)._b7)
                        Interlocked.Exchange(faults(count, 3), _channelStates(index)._b2)
                        Interlocked.Exchange(faults(count, 4), _channelStates(index)._b3)
                        Interlocked.Exchange(faults(count, 5), _channelStates(index)._b4)
                        count = count + 1
                    End If
                Next
            Else : ReDim faults(0, 5)
            End If
            If CBool(_config.GetSettingValue("dataFileResConfig", CStr(False))) Then
                For index = 0 To 111
                    ' Copies column 1 of _channelFlags, the only column filled by command 6
                    ' frames.
                    Interlocked.Exchange(configData(index), _channelFlags(index, 1))
                Next
            End If
            GetBelrebexChannel().RaiseLayoutB(faults, configData)
            ' Replaces the state array with fresh zeroed records, so no fault data survives into
            ' the next session.
            ReDim _channelStates(9999)
            For index = 1 To 9999
                GetBelrebexChannel().SetBalance(index, 0)
            Next
            For index = 0 To 111
                GetSxChannel().WriteCell(index, 1, 0)
            Next
            GetBelrebexChannel().SetIsRunning(False)
        End Sub

        ''' <summary>
        ''' Tears down the session after a serial event or a read failure, without waiting on
        ''' PollLoop, because it can be called from PollLoop itself. The port is closed only when e
        ''' is True and is never disposed here. Otherwise it publishes the same fault and config
        ''' snapshots and resets the same channel state as the shutdown routine.
        ''' </summary>
        Private Sub CloseConnection(ByVal e As Boolean)
            Dim index As Integer
            Dim count As Integer
            Dim faults(9999, 5) As Integer 'assume fault data
            Dim configData(111) As Byte
            count = 0
            index = 0
            GetBelrebexChannel().RaiseStarted()
            RemoveHandler GetComPort().ErrorReceived, AddressOf OnErrorReceived
            RemoveHandler GetComPort().PinChanged, AddressOf OnPinChanged
            ' Clearing the busy flag makes PollLoop exit on its next loop check and stops
            ' SendFrame and TrySendFrame from writing.
            SetBusy(False)
            Dim closeError As Exception
            Try
                If e And GetComPort().IsOpen Then
                    GetComPort().Close()
                End If
            Catch ex As Exception
                closeError = ex
                _logger.LogFrameText(closeError.ToString())
            End Try
            _logger.LogFrameText("Serial Thread Terminated")
            If CBool(_config.GetSettingValue("dataFileFaults", CStr(False))) Then
                'record no faults held in FR
                For index = 1 To 9999
                    If _channelStates(index)._b0 > 0 AndAlso (_channelStates(index)._b7 Or _channelStates(index)._b2 Or _channelStates(index)._b3 Or _channelStates(index)._b4) > 0 Then
                        Interlocked.Exchange(faults(count, 0), index)
                        Interlocked.Exchange(faults(count, 1), _channelStates(index)._b0)
                        Interlocked.Exchange(faults(count, 2), _channelStates(index)._b7)
                        Interlocked.Exchange(faults(count, 3), _channelStates(index)._b2)
                        Interlocked.Exchange(faults(count, 4), _channelStates(index)._b3)
                        Interlocked.Exchange(faults(count, 5), _channelStates(index)._b4)
                        count = count + 1
                    End If
                Next
            Else : ReDim faults(0, 5)
            End If
            If CBool(_config.GetSettingValue("dataFileResConfig", CStr(False))) Then
                For index = 0 To 111
                    Interlocked.Exchange(configData(index), _channelFlags(index, 1))
                Next
            End If
            GetBelrebexChannel().RaiseLayoutB(faults, configData)
            ReDim _channelStates(9999)
            For index = 1 To 9999
                GetBelrebexChannel().SetBalance(index, 0)
            Next
            For index = 0 To 111
                GetSxChannel().WriteCell(index, 1, 0)
            Next
            GetBelrebexChannel().SetIsRunning(False)
        End Sub

        ''' <summary>
        ''' Builds three strings from four values per row read by TryReadPair with code 53; column 3
        ''' is never read. Each value is padded to four digits in the order column 0, 4, 1, 2; for
        ''' example, values 1, 2, 3 and 4 in columns 0, 1, 2 and 4 give "0001-0004-0002-0003".
        ''' </summary>
        Public Overrides Sub CopyPortNames(ByRef e() As String)
            ReDim e(2), Ports(2)
            Dim values(2, 4) As Byte
            For row As Integer = 0 To 2
                For col As Integer = 0 To 4
                    If col <> 3 Then TryReadPair(53, row + 1, values(row, col), col)
                Next
                Ports(row) = values(row, 0).ToString("0000") + "-" + values(row, 4).ToString("0000") + "-" + values(row, 1).ToString("0000") + "-" + values(row, 2).ToString("0000")
            Next
            e = Ports
        End Sub

        ''' <summary>
        ''' Any change on a serial control line ends the session; the lock waits for a frame read in
        ''' progress to finish, and the port is left open.
        ''' </summary>
        Private Sub OnPinChanged(ByVal sender As Object, ByVal e As IO.Ports.SerialPinChangedEventArgs)
            'Serial Line status Change
            _logger.LogFrameText("Spurious Serial Pin Event " + e.EventType.ToString())
            _logger.LogFrameText("Closing connection")
            SyncLock _syncRoot
                CloseConnection(False)
            End SyncLock
            GetBelrebexChannel().RenameAsync("SP#007")
        End Sub

        Private Sub OnErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs)
            'Serial Line Error
            _logger.LogFrameText("Serial Error Event Received " + e.EventType.ToString())
            ' Errors that arrive after the session has ended are only logged, so a second teardown
            ' does not occur.
            If Interlocked.Read(_callbackPending) Then
                If Not GetComPort().IsOpen Then
                    _logger.LogFrameText("Port closed")
                    _logger.LogFrameText("Closing connection")
                    ' The port has already closed, so only the session state is torn down.
                    CloseConnection(False)
                Else : CloseConnection(True)
                End If
                GetBelrebexChannel().RenameAsync("SP#007")
            End If
        End Sub

        Public Overrides Function IsBusy() As Boolean
            Return Interlocked.Read(_callbackPending)
        End Function

        Public Overrides Sub SetBusy(ByVal e As Boolean)
            Interlocked.Exchange(_callbackPending, e)
        End Sub

        ''' <summary>
        ''' XORs every byte except the last one, which is where the checksum sits in both sent and
        ''' received frames. For the heartbeat packet 125, 5, 4, 0 it gives 125 Xor 5 Xor 4 Xor 0 =
        ''' 124.
        ''' </summary>
        Private Function ComputeChecksum(ByVal data() As Byte) As Byte
            Dim start As Integer = 0
            Dim checksum As Byte
            For index As Byte = start To UBound(data, 1) - 1 '(len-1-1)
                checksum = checksum Xor data(index)
            Next
            Return checksum
        End Function

        ''' <summary>
        ''' Joins two bytes into a channel index, for example MSB 1 and LSB 10 give 266. Values
        ''' above 9999, such as MSB 39 and LSB 16 giving 10000, become 0 so that they stay within
        ''' _channelStates.
        ''' </summary>
        Private Function ToChannelIndex(ByVal MSB As Byte, ByVal LSB As Byte) As Integer
            ToChannelIndex = LSB + (MSB * 256)
            If ToChannelIndex > 9999 Then ToChannelIndex = 0
        End Function

        ''' <summary>
        ''' Runs while the session is busy and no stop is requested. Each pass reads one frame under
        ''' the lock if data is waiting within the three-second window. After three idle seconds it
        ''' sends a heartbeat if one is due, then reads replies until a command 4 frame, an error or
        ''' 1000 frames. Any read error closes the port and ends the loop.
        ''' </summary>
        Private Sub PollLoop()
            Dim errorCount As Integer
            Dim readCount As Integer
            Dim buffer(20) As Byte 'block read buffer
            Dim heartbeat(1) As Byte
            Dim bytesAvailable As Integer
            errorCount = 0
            readCount = 0
            ' Heartbeat payload {4, 0}; SendFrame wraps it as 125, 5, 4, 0, 124.
            heartbeat(0) = 4
            heartbeat(1) = 0
            _logger.LogFrameText("Initialise Serial Link")
            Interlocked.Exchange(_isPolling, True)
            While Interlocked.Read(_callbackPending) = True And Interlocked.Read(_stopRequested) = False
                Interlocked.Exchange(_isPolling, True)
                SyncLock _syncRoot
                    If GetComPort().IsOpen Then
                        Try
                            bytesAvailable = GetComPort().BytesToRead
                            ' Data is read here only while the last heartbeat is recent; after
                            ' three seconds the heartbeat branch below does the reading.
                            If bytesAvailable > 0 And Now < _lastActivity.AddSeconds(3) Then
                                ' ReadFrame returns the frame's command code, or 255 on a timeout,
                                ' a bad start byte, a bad length or a bad checksum.
                                Select Case ReadFrame(buffer, 500)
                                    Case 0, 1
                                        'undefined response
                                    Case 255
                                        errorCount = errorCount + 1
                                    Case Else
                                        HandleFrame(buffer)
                                End Select
                            End If
                        Catch ex As Exception
                            _logger.LogFrameText(ex.Message.ToString)
                            CloseConnection(False)
                            GetBelrebexChannel().RenameAsync("SP#007")
                            Exit While
                        End Try
                    End If
                End SyncLock
                If Now > _lastActivity.AddSeconds(3) Then
                    If Interlocked.Read(_pollPending) = True Then
                        SyncLock _syncRoot
                            SendFrame(heartbeat, False)
                            _lastActivity = Now
                            readCount = 0
                            Do
                                Select Case ReadFrame(buffer, 500)
                                    Case 4
                                        ' In a command 4 reply, the mode byte must have both bits
                                        ' of 96 set, meaning 32 and 64. Any other value is still
                                        ' handled but counts as an error, which ends the session
                                        ' after this pass.
                                        If (buffer(1) And 96) = 96 Then
                                            'command acknowledgement
                                            HandleFrame(buffer)
                                        Else
                                            errorCount = errorCount + 1
                                            HandleFrame(buffer)
                                        End If
                                        Exit Do
                                    Case 1, 255
                                        'unexpected
                                        errorCount = errorCount + 1
                                        Exit Do
                                    Case Else
                                        readCount = readCount + 1
                                        HandleFrame(buffer)
                                        ' Frames other than command 4 are handled as they arrive,
                                        ' and the count caps how long one heartbeat can hold the
                                        ' lock.
                                        If readCount >= 1000 Then Exit Do
                                        'stop possibility of infinite loop
                                End Select
                            Loop
                        End SyncLock
                    Else : _lastActivity = Now
                    End If
                Else : Thread.Sleep(1)
                End If
                ' One error in any pass is enough to close the port and end the session.
                If errorCount > 0 Then
                    _logger.LogFrameText("Closing connection")
                    Interlocked.Exchange(_isPolling, False)
                    CloseConnection(True)
                    GetBelrebexChannel().RenameAsync("SP#007")
                    Exit While
                End If
                Thread.Sleep(1)
            End While
            _logger.LogFrameText("Link Protocol Completed")
            Interlocked.Exchange(_isPolling, False)
        End Sub

        ''' <summary>
        ''' Reads one frame into data and returns its command code, or 255 on any failure. A frame
        ''' is 125, total length, payload and checksum; lengths of 5 or less are read as 5 bytes.
        ''' For 125, 5, 4, 3, cks, data receives {4, 3} and 4 is returned. data always starts with
        ''' the command code, so HandleFrame sees it at index 0.
        ''' </summary>
        Private Function ReadFrame(ByRef data() As Byte, ByVal timeout As Integer) As Byte
            Dim frame(20), extra() As Byte
            ReDim extra(0)
            ' Kept between calls: set when a resync scan has already consumed the 125 that starts
            ' the next frame.
            Static _hasPendingByte As Boolean = False
            Dim length As Integer
            Dim count As Integer
            Dim index As Integer
            Dim deadline As DateTime
            If GetComPort().IsOpen = True Then
                Try
                    If _hasPendingByte Then
                        _hasPendingByte = False
                        ' The start byte was consumed by the previous call, so it is restored here
                        ' instead of being read again.
                        frame(0) = 125
                    Else
                        deadline = Now.AddMilliseconds(timeout)
                        While (GetComPort().BytesToRead < 1)
                            Thread.Sleep(1)
                            If deadline < Now Then
                                'timeout
                                _logger.LogFrameText("No char after " + CStr(timeout) + "mS")
                                Return 255
                            End If
                        End While
                        GetComPort().Read(frame, 0, 1)
                        If frame(0) = 125 Then
                            GoTo SkipOnZero
                        Else
                            ' A byte other than 125 means the stream is out of step; the bytes
                            ' that follow are read up to the next 125, logged, and the frame is
                            ' failed.
                            count = GetComPort().BytesToRead
                            ReDim extra(count)
                            extra(0) = frame(0)
                            If count > 0 Then
                                For index = 1 To count
                                    GetComPort().Read(extra, index, 1)
                                    If extra(index) = 125 Then
                                        _hasPendingByte = True
                                        ReDim Preserve extra(index - 1)
                                        Exit For
                                    End If
                                Next
                            End If
                            _logger.LogFrameDump(extra)
                            Return 255 'unable to re-sync
                        End If
                    End If
SkipOnZero:
                    deadline = Now.AddMilliseconds(timeout)
                    ' Reads the length byte, the command code and two more bytes, which together
                    ' make a complete minimum frame.
                    While (GetComPort().BytesToRead < 4)
                        Thread.Sleep(1)
                        If deadline < Now Then
                            'timeout
                            ReDim extra(0)
                            extra(0) = frame(0)
                            _logger.LogFrameDump(extra)
                            _logger.LogFrameText("No char after " + CStr(timeout) + "mS")
                            Return 255
                        End If
                    End While
                    GetComPort().Read(frame, 1, 4)
                    length = 5
                    If frame(1) > 5 Then 'load extended packet
                        If frame(1) < 21 Then
                            'wait for rest of message
                            deadline = Now.AddMilliseconds(timeout)
                            ' Waits for the bytes that remain after the five already read; a
                            ' length of 21 or more is too long for the 21-byte buffer and is
                            ' rejected below.
                            While (GetComPort().BytesToRead < frame(1) - 5)
                                Thread.Sleep(1)
                                If deadline < Now Then
                                    'we have a timeout
                                    ReDim Preserve frame(4)
                                    _logger.DecodeFrame(frame)
                                    _logger.LogFrameText("No response after " + CStr(timeout) + "mS")
                                    Return 255 'timeout
                                End If
                            End While
                            GetComPort().Read(frame, 5, frame(1) - 5)
                            length = frame(1)
                        Else 'too long
                            count = GetComPort().BytesToRead
                            ReDim Preserve frame(count + 4)
                            _logger.LogFrameDump(frame)
                            Return 255 'error
                        End If
                    End If
                    ' Trims the frame to its stated length, so ComputeChecksum XORs every byte
                    ' before the checksum byte.
                    ReDim Preserve frame(length - 1)
                    ' The payload runs from frame(2) to frame(length - 2), which is length - 3
                    ' bytes.
                    ReDim data(length - 4)
                    If frame(length - 1) = ComputeChecksum(frame) Then
                        'checksum OK
                        For index = 2 To CByte(length - 2)
                            data(index - 2) = frame(index)
                        Next
                        'We have a good read
                        If frame(2) <> 208 Then _logger.DecodeFrame(frame)
                        Return frame(2)
                    Else : 'err bad checksum
                        _logger.LogFrameDump(frame)
                        Return 255 'error must eat the bad serial msg
                    End If
                Catch ex As Exception
                    _logger.LogFrameText(ex.ToString())
                    Return 255
                End Try
            Else : Return 255
            End If
        End Function

        ''' <summary>
        ''' Applies a decoded payload to channel state by its command code: 4 sets the mode, 6
        ''' writes a flag cell, 8 sets a channel's level, title and group, 32 sets or clears a fault
        ''' slot, 36 and 40 add detail to the channel that a slot points to. Each case checks the
        ''' payload length and index ranges first and ignores frames that fail.
        ''' </summary>
        Private Sub HandleFrame(ByVal e() As Byte)
            Dim update As BelrebexDevice.ChannelUpdate
            Dim index As Integer
            Dim text As String
            Dim faultIndex As Integer
            Select Case e(0)
                Case 4
                    Interlocked.Exchange(_currentMode, e(1))
                    GetBelrebexChannel().SetPhase(e(1))
                Case 6
                    ' Only column 1 is accepted, and the row must lie within the 112 rows of
                    ' _channelFlags.
                    If e(1) = 1 AndAlso UBound(e) >= 3 AndAlso e(2) <= UBound(_channelFlags, 1) Then
                        Interlocked.Exchange(_channelFlags(e(2), e(1)), e(3))
                        GetSxChannel().WriteCell(e(2), e(1), e(3))
                    End If
                Case 8
                    If UBound(e) < 4 Then Exit Select
                    index = ToChannelIndex(e(1), e(2))
                    text = String.Empty
                    If UBound(e) > 4 Then
                        ' The text runs from byte 5 to the end, for example 5 bytes when UBound is
                        ' 9.
                        text = System.Text.Encoding.GetEncoding(20106).GetString(e, 5, UBound(e) - 4)
                    End If
                    ' An out-of-range or zero address falls back to the status byte as the index.
                    If index = 0 Then index = e(3)
                    Interlocked.Exchange(_channelStates(index)._b0, e(4))
                    update.Address = index
                    update.Status = e(3)
                    update.Message = text
                    update.Value = e(4)
                    GetBelrebexChannel().SetLevel(index, update.Status)
                    GetBelrebexChannel().SetTitle(index, update.Message)
                    GetBelrebexChannel().SetGroup(index, update.Value)
                    update = Nothing
                    index = 0
                    text = Nothing
                Case 32
                    If UBound(e) < 5 OrElse e(3) > UBound(_channelIndexes) Then Exit Select
                    faultIndex = ToChannelIndex(e(1), e(2))
                    ' Both e(4) and e(5) being zero clears the slot e(3); otherwise the slot is
                    ' pointed at the channel and its values are stored.
                    If e(4) = 0 AndAlso e(5) = 0 Then
                        'fault reset
                        Interlocked.Exchange(_channelStates(faultIndex)._b6, 0)
                        Interlocked.Exchange(_channelIndexes(e(3)), 0)
                        GetBelrebexChannel().SetBalance(faultIndex, 0)
                    Else
                        Interlocked.Exchange(_channelStates(faultIndex)._b6, e(3))
                        Interlocked.Exchange(_channelStates(faultIndex)._b0, e(4))
                        Interlocked.Exchange(_channelStates(faultIndex)._b1, e(5))
                        Interlocked.Exchange(_channelIndexes(e(3)), faultIndex)
                        If faultIndex <= UBound(_flags) Then _flags(faultIndex) = False
                        GetBelrebexChannel().SetGroup(faultIndex, e(4))
                        GetBelrebexChannel().SetBalance(faultIndex, e(3))
                    End If
                    faultIndex = 0
                Case 36
                    If UBound(e) < 3 OrElse e(1) > UBound(_channelIndexes) Then Exit Select
                    ' Detail for an empty slot is dropped, because slot 0 would map to the unused
                    ' channel record 0.
                    If Interlocked.Read(_channelIndexes(e(1))) > 0 Then
                        ' The detail is stored only when the value in e(2) does not exceed the _b1
                        ' limit set by the command 32 frame.
                        If Interlocked.Read(_channelStates(Interlocked.Read(_channelIndexes(e(1))))._b1) >= e(2) Then
                            'assume fault record filled
                            Interlocked.Exchange(_channelStates(_channelIndexes(e(1)))._b5, e(2))
                            Interlocked.Exchange(_channelStates(_channelIndexes(e(1)))._b7, e(3))
                            GetBelrebexChannel().SetStatus(_channelIndexes(e(1)), e(3))
                            GetBelrebexChannel().SetFlagsB(_channelIndexes(e(1)), e(2))
                        End If
                    End If
                Case 40
                    'full data block
                    If UBound(e) < 4 OrElse e(1) > UBound(_channelIndexes) Then Exit Select
                    ' As with command 36, data is kept only for a slot that already points to a
                    ' channel.
                    If Interlocked.Read(_channelIndexes(e(1))) > 0 Then
                        Interlocked.Exchange(_channelStates(_channelIndexes(e(1)))._b2, e(2))
                        Interlocked.Exchange(_channelStates(_channelIndexes(e(1)))._b3, e(3))
                        Interlocked.Exchange(_channelStates(_channelIndexes(e(1)))._b4, e(4))
                        GetBelrebexChannel().SetRank(_channelIndexes(e(1)), e(2))
                        GetBelrebexChannel().SetWeight(_channelIndexes(e(1)), e(3))
                        GetBelrebexChannel().SetFlagsA(_channelIndexes(e(1)), e(4))
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Wraps a payload in a frame and writes it when force or the busy flag is set. length is
        ''' payload length + 2, packet has length + 1 bytes, and packet(1) holds that full size. For
        ''' {4, 0}, length is 4 and the packet is 125, 5, 4, 0, 124.
        ''' </summary>
        Private Function SendFrame(ByVal data() As Byte, ByVal force As Boolean) As Boolean
            Dim length As Byte = data.Length + 2 '+ch+counter+cks=2byte
            Dim packet() As Byte
            Dim index As Byte
            If (Interlocked.Read(force) Or Interlocked.Read(_callbackPending)) AndAlso length >= 2 Then
                ReDim packet(length)
                packet(0) = 125
                packet(1) = length + 1
                For index = 0 To length - 3 '-1 for zerobase,-2 for new# of bytes
                    packet(index + 2) = data(index)
                Next
                ' packet's last index is length, so the checksum covers every byte before it.
                packet(length) = ComputeChecksum(packet)
                If GetComPort().IsOpen = True Then
                    Try
                        GetComPort().Write(packet, 0, length + 1)
                        If packet(2) <> 208 Then
                            _logger.LogFrameBytes(packet)
                        End If
                    Catch ex As Exception
                        _logger.LogFrameText(ex.ToString())
                        Return False
                    End Try
                    Return True
                Else : Return False
                End If
            Else : Return False
            End If
        End Function

        ''' <summary>
        ''' Writes bytes as given, with no start byte, length or checksum added, and only while the
        ''' session is busy.
        ''' </summary>
        Private Function TrySendFrame(ByVal e() As Byte) As Boolean
            If _callbackPending Then
                If GetComPort().IsOpen = True Then
                    Try
                        _logger.LogFrameBytes(e)
                        GetComPort().Write(e, 0, e.Length)
                    Catch ex As Exception
                        Return False
                    End Try
                    Return True
                Else : Return False
                End If
            Else : Return False
            End If
        End Function

        ''' <summary>
        ''' Queues OnCancelRequested on the dispatcher instead of calling it on the current thread.
        ''' </summary>
        Private Sub InvokeOnDispatcher()
            _dispatcher.Enqueue(AddressOf OnCancelRequested, New Object)
        End Sub
    End Class
End Module
