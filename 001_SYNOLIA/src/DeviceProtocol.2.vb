' Keeps a serial device's per-channel settings in step with the values held in _channelStates and
' _channelFlags, exchanging byte frames over one port. Every send and read happens inside SyncLock
' _syncRoot, so only one request/reply exchange is in flight at a time. The Post methods only
' queue a ChannelChange on _dispatcher with a callback. The Apply and Process methods first swap
' the new value into the stored state with Interlocked.Exchange, then send a command frame and
' wait for the device to echo it. Frames that arrive while waiting are set aside and passed to
' HandleFrame after the lock is released. SynchronizeTables drives these methods in bulk from a
' flags array and a settings table.
Imports System.Threading

Partial Module DeviceProtocol

    Partial Friend NotInheritable Class FirmwareLoadTask
        Inherits DeviceBase

#Region " Declarations"

#End Region

        ''' <summary>
        ''' Sends the three-byte frame {3, 0, 8} under the port lock and reads no reply.
        ''' </summary>
        Private Sub SendInitialization()
            Dim frame(2) As Byte
            frame(0) = 3
            frame(1) = 0
            frame(2) = 8
            SyncLock _syncRoot
                SendFrame(frame, False)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Only reads its ByRef arguments and never assigns them. A channel for which
        ''' GetBelrebexChannel().GetGroup returns 0 is dropped here and queues nothing.
        ''' </summary>
        Private Sub PostIntegerChange(ByRef channel As Integer, ByRef value As Integer)
            If GetBelrebexChannel().GetGroup(channel) <> 0 Then
                Dim change As New ChannelChange()
                change._x = channel
                change._y = value
                ' Queues the work on _dispatcher rather than sending, so the caller never blocks
                ' on the port lock or on the 500 ms echo wait.
                _dispatcher.Enqueue(New ContextCallback(AddressOf OnCoordinatesChanged), change)
            End If
        End Sub

        ''' <summary>
        ''' Puts change._y into _b5 of the channel's state and sends command 36, which carries both
        ''' _b5 and _b7. The method then waits for the device to echo the same four bytes back.
        ''' </summary>
        Private Sub ProcessChannelChange(ByVal change As ChannelChange)
            Dim response() As Byte
            Dim pending As New Queue(Of Byte())
            Dim mismatches As Integer
            Dim command(3) As Byte
            response = New Byte(20) {}
            mismatches = 0
            ' The group is checked again here because the state can change between queuing and
            ' running.
            If GetBelrebexChannel().GetGroup(change._x) <> 0 Then
                Dim matched As Boolean
                Dim index As Byte
                ' Exchange stores the new value and returns the old one, so an unchanged value
                ' sends nothing. The stored value is replaced before any reply arrives, so a
                ' repeat call with the same value sends nothing even if this exchange got no echo.
                If Interlocked.Exchange(_channelStates(change._x)._b5, change._y) <> change._y Then
                    command(0) = 36
                    ' A slot of 0 from AcquireSlot means no frame is sent, but the new _b5 value
                    ' stays stored.
                    command(1) = AcquireSlot(change._x)
                    ' CByte throws OverflowException for values outside 0 to 255, so change._y
                    ' must fit in a byte.
                    command(2) = CByte(change._y)
                    command(3) = CByte(Interlocked.Read(_channelStates(change._x)._b7))
                    If command(1) <> 0 Then
                        SyncLock _syncRoot
                            SendFrame(command, False)
                            Do
                                ' Each read waits at most 500 ms. Return values 1 and 255 end the
                                ' wait at once, and a 36 frame ends it only if its first four
                                ' bytes match the command exactly.
                                Select Case ReadFrame(response, 500)
                                    Case 36
                                        matched = True
                                        ' Example: with command {36, 2, 5, 9}, a reply {36, 2, 5,
                                        ' 8} fails at index 3. It is counted as a mismatch and
                                        ' queued for HandleFrame instead of being taken as the
                                        ' echo.
                                        For index = 0 To 3
                                            If command(index) <> response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next
                                        If matched Then Exit Do
                                        pending.Enqueue(response)
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1
                                        pending.Enqueue(response)
                                End Select
                                ' The cap of 1000 unmatched frames is what stops the loop when the
                                ' port keeps delivering frames that are not the echo.
                                If mismatches >= 1000 Then Exit Do
                            Loop
                        End SyncLock
                        ' Set-aside frames are handled in arrival order, after the lock is
                        ' released, so HandleFrame runs outside the port lock here.
                        Do While pending.Count <> 0
                            HandleFrame(pending.Dequeue())
                        Loop
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Sends {208, 0} and returns the 16 bytes that follow the first byte of a 208 reply. If
        ''' the wait ends first on 1, 255 or the third other frame, the result is 16 zero bytes.
        ''' </summary>
        Private Function ReadResponse() As Byte()
            Dim attempts As Integer
            Dim response() As Byte
            Dim request(1) As Byte
            response = New Byte(20) {}
            Dim result(15) As Byte
            attempts = 0
            request(0) = 208
            request(1) = 0
            SyncLock _syncRoot
                SendFrame(request, True)
                Do
                    Select Case ReadFrame(response, 2000)
                        Case 208
                            ' Copies response(1) through response(16), so only a reply of at least
                            ' 17 bytes fills the result.
                            Array.ConstrainedCopy(response, 1, result, 0, 16)
                            Exit Do
                        Case 1
                            Exit Do
                        Case 255
                            Exit Do
                        Case Else
                            attempts += 1
                            ' Unlike the echo methods, this one passes unrelated frames to
                            ' HandleFrame at once, while still holding the port lock.
                            HandleFrame(response)
                            If attempts >= 3 Then Exit Do
                    End Select
                Loop
            End SyncLock
            Return result
        End Function

        ''' <summary>
        ''' Sends 208 followed by the first 16 bytes of data and returns the 16 bytes that follow
        ''' the reply's first byte. It gives up after the fifth unrelated frame and then returns
        ''' zeros.
        ''' </summary>
        Friend Function ExchangeBlock(ByVal data As Byte()) As Byte()
            Dim attempts As Integer
            Dim response() As Byte
            Dim request(16) As Byte
            response = New Byte(20) {}
            attempts = 0
            request(0) = 208
            ' data must hold at least 16 bytes; ConstrainedCopy throws for a shorter array and for
            ' Nothing.
            Array.ConstrainedCopy(data, 0, request, 1, 16)
            ' Rebinding the ByVal parameter to a fresh array leaves the caller's array untouched
            ' and gives a zero-filled result when no 208 reply comes.
            data = New Byte(15) {}
            SyncLock _syncRoot
                SendFrame(request, True)
                Do
                    Select Case ReadFrame(response, 2000)
                        Case 208
                            Array.ConstrainedCopy(response, 1, data, 0, 16)
                            Exit Do
                        Case 1
                            Exit Do
                        Case 255
                            Exit Do
                        Case Else
                            attempts += 1
                            HandleFrame(response)
                            If attempts >= 5 Then Exit Do
                    End Select
                Loop
            End SyncLock
            Return data
        End Function

        ''' <summary>
        ''' Same gating as PostIntegerChange, but the queued callback is OnStatusChanged. The value
        ''' arrives as a Byte, so it always fits the CByte in the frame.
        ''' </summary>
        Private Sub PostLevelChange(ByRef channel As Integer, ByRef value As Byte)
            If GetBelrebexChannel().GetGroup(channel) <> 0 Then
                Dim change As New ChannelChange()
                change._x = channel
                change._y = value
                _dispatcher.Enqueue(New ContextCallback(AddressOf OnStatusChanged), change)
            End If
        End Sub

        ''' <summary>
        ''' Counterpart of ProcessChannelChange that changes _b7 instead of _b5. Both methods send
        ''' command 36 with both fields, so whichever one runs resends the other's stored value
        ''' unchanged.
        ''' </summary>
        Private Sub ApplyLevelChange(ByVal change As ChannelChange)
            Dim response() As Byte
            Dim pending As New Queue(Of Byte())
            Dim mismatches As Integer
            Dim command(3) As Byte
            response = New Byte(20) {}
            mismatches = 0
            If GetBelrebexChannel().GetGroup(change._x) <> 0 Then
                Dim matched As Boolean
                Dim index As Byte
                If Interlocked.Exchange(_channelStates(change._x)._b7, change._y) <> change._y Then
                    command(0) = 36
                    command(1) = AcquireSlot(change._x)
                    ' Example: if _b5 holds 3 and the new _b7 value is 9, the frame is {36, slot,
                    ' 3, 9}.
                    command(2) = CByte(Interlocked.Read(_channelStates(change._x)._b5))
                    command(3) = CByte(change._y)
                    If command(1) <> 0 Then
                        SyncLock _syncRoot
                            SendFrame(command, False)
                            Do
                                Select Case ReadFrame(response, 500)
                                    Case 36
                                        matched = True
                                        For index = 0 To 3
                                            If command(index) <> response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next
                                        If matched Then Exit Do
                                        pending.Enqueue(response)
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1
                                        pending.Enqueue(response)
                                End Select
                                If mismatches >= 1000 Then Exit Do
                            Loop
                        End SyncLock
                        Do While pending.Count <> 0
                            HandleFrame(pending.Dequeue())
                        Loop
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Queues a change for OnFrameChanged on the same terms as the other Post methods.
        ''' </summary>
        Private Sub PostModeChange(ByRef channel As Integer, ByRef value As Byte)
            If GetBelrebexChannel().GetGroup(channel) <> 0 Then
                Dim change As New ChannelChange()
                change._x = channel
                change._y = value
                _dispatcher.Enqueue(New ContextCallback(AddressOf OnFrameChanged), change)
            End If
        End Sub

        ''' <summary>
        ''' Changes _b2 and sends the five-byte command 40, which carries _b2, _b3 and _b4 together.
        ''' The echo must match all five bytes.
        ''' </summary>
        Private Sub ApplyModeChange(ByVal change As ChannelChange)
            Dim response() As Byte
            Dim pending As New Queue(Of Byte())
            Dim mismatches As Integer
            Dim command(4) As Byte
            response = New Byte(20) {}
            mismatches = 0
            If GetBelrebexChannel().GetGroup(change._x) <> 0 Then
                Dim matched As Boolean
                Dim index As Byte
                If Interlocked.Exchange(_channelStates(change._x)._b2, change._y) <> change._y Then
                    command(0) = 40
                    command(1) = AcquireSlot(change._x)
                    command(2) = CByte(change._y)
                    ' The two fields not being changed are read from the stored state, so their
                    ' current values are resent alongside the new one.
                    command(3) = CByte(Interlocked.Read(_channelStates(change._x)._b3))
                    command(4) = CByte(Interlocked.Read(_channelStates(change._x)._b4))
                    If command(1) <> 0 Then
                        SyncLock _syncRoot
                            SendFrame(command, False)
                            Do
                                Select Case ReadFrame(response, 500)
                                    Case 40
                                        matched = True
                                        For index = 0 To 4
                                            If command(index) <> response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next
                                        If matched Then Exit Do
                                        pending.Enqueue(response)
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1
                                        pending.Enqueue(response)
                                End Select
                                If mismatches >= 1000 Then Exit Do
                            Loop
                        End SyncLock
                        Do While pending.Count <> 0
                            HandleFrame(pending.Dequeue())
                        Loop
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Queues a change for OnErrorRaised; a channel whose group is 0 is ignored.
        ''' </summary>
        Private Sub PostRateChange(ByRef channel As Integer, ByRef value As Byte)
            If GetBelrebexChannel().GetGroup(channel) <> 0 Then
                Dim change As New ChannelChange()
                change._x = channel
                change._y = value
                _dispatcher.Enqueue(New ContextCallback(AddressOf OnErrorRaised), change)
            End If
        End Sub

        ''' <summary>
        ''' Changes _b3 and sends command 40 with the stored _b2 and _b4 around the new value. The
        ''' wait, echo check and set-aside handling match ApplyModeChange.
        ''' </summary>
        Private Sub ApplyRateChange(ByVal change As ChannelChange)
            Dim response() As Byte
            Dim pending As New Queue(Of Byte())
            Dim mismatches As Integer
            Dim command(4) As Byte
            response = New Byte(20) {}
            mismatches = 0
            If GetBelrebexChannel().GetGroup(change._x) <> 0 Then
                Dim matched As Boolean
                Dim index As Byte
                If Interlocked.Exchange(_channelStates(change._x)._b3, change._y) <> change._y Then
                    command(0) = 40
                    command(1) = AcquireSlot(change._x)
                    command(2) = CByte(Interlocked.Read(_channelStates(change._x)._b2))
                    command(3) = CByte(change._y)
                    command(4) = CByte(Interlocked.Read(_channelStates(change._x)._b4))
                    If command(1) <> 0 Then
                        SyncLock _syncRoot
                            SendFrame(command, False)
                            Do
                                Select Case ReadFrame(response, 500)
                                    Case 40
                                        matched = True
                                        For index = 0 To 4
                                            If command(index) <> response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next
                                        If matched Then Exit Do
                                        pending.Enqueue(response)
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1
                                        pending.Enqueue(response)
                                End Select
                                If mismatches >= 1000 Then Exit Do
                            Loop
                        End SyncLock
                        Do While pending.Count <> 0
                            HandleFrame(pending.Dequeue())
                        Loop
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Queues a change for OnResultChanged; a channel whose group is 0 is ignored.
        ''' </summary>
        Private Sub PostOffsetChange(ByRef channel As Integer, ByRef value As Byte)
            If GetBelrebexChannel().GetGroup(channel) <> 0 Then
                Dim change As New ChannelChange()
                change._x = channel
                change._y = value
                _dispatcher.Enqueue(New ContextCallback(AddressOf OnResultChanged), change)
            End If
        End Sub

        ''' <summary>
        ''' Changes _b4 and sends command 40 with the stored _b2 and _b3 in front of the new value.
        ''' Example: with _b2 = 1, _b3 = 4 and a new value of 6, the frame is {40, slot, 1, 4, 6}.
        ''' </summary>
        Private Sub ApplyOffsetChange(ByVal change As ChannelChange)
            Dim response() As Byte
            Dim pending As New Queue(Of Byte())
            Dim mismatches As Integer
            Dim command(4) As Byte
            response = New Byte(20) {}
            mismatches = 0
            If GetBelrebexChannel().GetGroup(change._x) <> 0 Then
                Dim matched As Boolean
                Dim index As Byte
                If Interlocked.Exchange(_channelStates(change._x)._b4, change._y) <> change._y Then
                    command(0) = 40
                    command(1) = AcquireSlot(change._x)
                    command(2) = _channelStates(change._x)._b2
                    command(3) = _channelStates(change._x)._b3
                    command(4) = CByte(change._y)
                    If command(1) <> 0 Then
                        SyncLock _syncRoot
                            SendFrame(command, False)
                            Do
                                Select Case ReadFrame(response, 500)
                                    Case 40
                                        matched = True
                                        For index = 0 To 4
                                            If command(index) <> response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next
                                        If matched Then Exit Do
                                        pending.Enqueue(response)
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1
                                        pending.Enqueue(response)
                                End Select
                                If mismatches >= 1000 Then Exit Do
                            Loop
                        End SyncLock
                        Do While pending.Count <> 0
                            HandleFrame(pending.Dequeue())
                        Loop
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Only column 1 has any effect; other column values return without touching state.
        ''' </summary>
        Private Sub SetMatrixValue(ByVal index As Byte, ByVal value As Byte, ByVal column As Byte)
            If column = 1 Then
                Dim payload() As Byte
                ' The swap into _channelFlags happens even for an index above 111, but only
                ' indexes 0 to 111 queue the two-byte {index, value} payload for OnBytesReceived.
                If Interlocked.Exchange(_channelFlags(index, 1), value) <> value AndAlso index <= 111 Then
                    payload = New Byte(1) {}
                    payload(0) = index
                    payload(1) = value
                    _dispatcher.Enqueue(New ContextCallback(AddressOf OnBytesReceived), payload)
                End If
            End If
        End Sub

        ''' <summary>
        ''' The first byte selects the action. Values 0 to 111 send a four-byte command 5 frame
        ''' carrying the index and value, and 127 calls __n4a1f7ba453dacb33f428e114. Any other first
        ''' byte does nothing, and data needs at least two bytes.
        ''' </summary>
        Private Sub SendCommand(ByVal data As Byte())
            Dim pending As New Queue(Of Byte())
            Dim attempts As Integer = 0
            Dim response(), command() As Byte
            Select Case data(0)
                Case 0 To 111
                    command = New Byte(3) {}
                    response = New Byte(20) {}
                    command(0) = 5
                    command(1) = 1
                    command(2) = data(0)
                    command(3) = data(1)
                    SyncLock _syncRoot
                        SendFrame(command, False)
                        Do
                            ' Here reply code 0 also ends the wait, alongside 255. A reply of 1 is
                            ' logged with its second byte and ends the wait as well.
                            Select Case ReadFrame(response, 500)
                                Case 1
                                    _logger.LogFrameText(StringResources.LookupString(1433241461) & CStr(response(1)) & StringResources.LookupString(1433241437))
                                    Exit Do
                                Case 0
                                    Exit Do
                                Case 255
                                    Exit Do
                                Case Else
                                    attempts += 1
                                    pending.Enqueue(response)
                                    ' Frames other than 0, 1 and 255 are queued for HandleFrame
                                    ' after the lock, up to 1000 before the wait is abandoned.
                                    If attempts >= 1000 Then Exit Do
                            End Select
                        Loop
                    End SyncLock
                    Do While pending.Count <> 0
                        HandleFrame(pending.Dequeue())
                    Loop
                Case 127
                    ' The argument is True only when bit 7 of data(1) is set. Example: data(1) =
                    ' 130 gives True, and 127 gives False.
                    __n4a1f7ba453dacb33f428e114((data(1) And 128) <> 0)
            End Select
        End Sub

        ''' <summary>
        ''' Sends {3, 0, 16} and {3, 1, 16}, waits 300 ms, then hands whatever bytes are buffered on
        ''' the port to _logger.DecodeFrame as one block.
        ''' </summary>
        Private Sub ReadPendingInput()
            Dim buffer(), response() As Byte
            Dim request(2) As Byte
            response = New Byte(20) {}
            request(0) = 3
            request(2) = 16
            Dim index As Byte
            SyncLock _syncRoot
                _logger.LogFrameText(StringResources.LookupString(1433242379))
                For index = 0 To 1
                    request(1) = index
                    SendFrame(request, True)
                Next
                ' The sleep is inside the lock so that no other exchange can send or read on the
                ' port before the buffered bytes are drained.
                Thread.Sleep(300)
                If GetComPort().IsOpen AndAlso GetComPort().BytesToRead >= 1 Then
                    ' The buffer is sized to BytesToRead at the moment of the check, so bytes that
                    ' arrive after it stay on the port.
                    buffer = New Byte(GetComPort().BytesToRead - 1) {}
                    GetComPort().Read(buffer, 0, buffer.Length)
                    If buffer IsNot Nothing Then
                        _logger.DecodeFrame(buffer)
                    End If
                End If
            End SyncLock
        End Sub

        ''' <summary>
        ''' Runs only while _pollPending reads -1, which is the value VB's True converts to. It
        ''' sends {3, 0, 4} and reads until reply 1, 4 or 255.
        ''' </summary>
        Private Sub Handshake()
            Dim response(), request() As Byte
            If Interlocked.Read(_pollPending) = -1 Then
                request = New Byte(2) {}
                response = New Byte(20) {}
                request(0) = 3
                request(1) = 0
                request(2) = 4
                SyncLock _syncRoot
                    _logger.LogFrameText(StringResources.LookupString(1433242607))
                    SendFrame(request, True)
                    Do
                        Select Case ReadFrame(response, 2000)
                            Case 1
                                Exit Do
                            Case 4
                                ' Bit 4 of the reply's second byte sets the flag. Example:
                                ' response(1) = 18 gives 18 And 16 = 16, so _pollPending is stored
                                ' as True (-1) and the next Handshake runs again. A value of 2
                                ' stores False (0), and later calls skip.
                                If (response(1) And 16) = 16 Then
                                    Interlocked.Exchange(_pollPending, True)
                                Else
                                    Interlocked.Exchange(_pollPending, False)
                                End If
                                HandleFrame(response)
                                Exit Do
                            Case 255
                                Exit Do
                            ' Each frame that is not 1, 4 or 255 is handled at once with a 1 ms
                            ' pause. The loop has no count limit, so it relies on ReadFrame
                            ' eventually returning one of those codes.
                            Case Else
                                HandleFrame(response)
                                Thread.Sleep(1)
                        End Select
                    Loop
                End SyncLock
            End If
        End Sub

        ''' <summary>
        ''' Runs under the same _pollPending gate as Handshake and sends {3, 0, 2}. It passes a
        ''' reply 4 to HandleFrame but leaves _pollPending unchanged.
        ''' </summary>
        Private Sub ResetDevice()
            Dim response(), request() As Byte
            If Interlocked.Read(_pollPending) = -1 Then
                request = New Byte(2) {}
                response = New Byte(20) {}
                request(0) = 3
                request(1) = 0
                request(2) = 2
                SyncLock _syncRoot
                    _logger.LogFrameText(StringResources.LookupString(1433242613))
                    SendFrame(request, True)
                    Do
                        Select Case ReadFrame(response, 2000)
                            Case 1
                                Exit Do
                            Case 4
                                HandleFrame(response)
                                Exit Do
                            Case 255
                                Exit Do
                            Case Else
                                HandleFrame(response)
                                Thread.Sleep(1)
                        End Select
                    Loop
                End SyncLock
            End If
        End Sub

        ''' <summary>
        ''' When _callbackPending reads -1 (True), queues OnAbort on _dispatcher with no state
        ''' object. Otherwise it does nothing.
        ''' </summary>
        Private Sub CheckConnectionState()
            If Interlocked.Read(_callbackPending) = -1 Then
                _dispatcher.Enqueue(New ContextCallback(AddressOf OnAbort), Nothing)
            End If
        End Sub

        ''' <summary>
        ''' Calls ResetDevice, then sends {3, channel, 32} for channels 0 and 1, and finally calls
        ''' Handshake. The lock is taken separately for each channel, so other exchanges can run
        ''' between the two channels.
        ''' </summary>
        Private Sub ProbeChannels()
            Dim response() As Byte
            Dim request(2) As Byte
            response = New Byte(20) {}
            request(0) = 3
            request(2) = 32
            ResetDevice()
            Dim channel As Byte
            For channel = 0 To 1
                request(1) = channel
                SyncLock _syncRoot
                    _logger.LogFrameText(StringResources.LookupString(1433241543) & CStr(channel))
                    SendFrame(request, True)
                    Do
                        Select Case ReadFrame(response, 2000)
                            Case 1
                                Exit Do
                            Case 4
                                HandleFrame(response)
                                ' After a reply 4 the method pauses 200 ms while still holding the
                                ' lock, before moving to the next channel.
                                Thread.Sleep(200)
                                Exit Do
                            Case 255
                                Exit Do
                            Case Else
                                HandleFrame(response)
                                Thread.Sleep(1)
                        End Select
                    Loop
                End SyncLock
            Next
            Handshake()
        End Sub

        ''' <summary>
        ''' Both phases run only when the configuration setting read first is true, with False as
        ''' its default. flags must have at least 112 entries. Each table row holds a channel, a
        ''' value that must equal that channel's _b0, and target values for _b7, _b2, _b3 and _b4 in
        ''' columns 2 to 5.
        ''' </summary>
        Private Sub SynchronizeTables(ByRef table As Integer(,), ByRef flags As Byte())
            Dim index As Integer
            Dim change As ChannelChange
            Dim wasEnabled As Boolean
            Dim command(1) As Byte
            ' Non-short-circuit And is harmless here because the Nothing check does not touch the
            ' array's contents.
            If CBool(_config.GetSettingValue(StringResources.LookupString(1433192956), CStr(False))) And Not (flags Is Nothing) Then
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433241556))
                For index = 0 To 111
                    If Interlocked.Read(_channelFlags(index, 1)) <> flags(index) Then
                        command(0) = CByte(index)
                        command(1) = flags(index)
                        ' Only indexes whose stored flag differs from flags(index) are sent.
                        ' SendCommand sends {index, value} but does not itself update
                        ' _channelFlags.
                        SendCommand(command)
                    End If
                Next
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433241527))
            End If
            If CBool(_config.GetSettingValue(StringResources.LookupString(1433192956), CStr(False))) And Not (table Is Nothing) Then
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433241497))
                ' The enabled state is saved so that it can be restored after the forced disable
                ' and enable below.
                wasEnabled = IsEnabled()
                SetEnabled(False, False)
                For index = 1 To 103
                    ' Walks _channelIndexes from 1 to 103 and skips entries that are not positive.
                    ' Every mapped channel whose _b5 is above zero has _b5 sent back to 0.
                    If Interlocked.Read(_channelIndexes(index)) > 0 Then
                        If Interlocked.Read(_channelStates(_channelIndexes(index))._b5) > 0 Then
                            change._x = _channelIndexes(index)
                            change._y = 0
                            ProcessChannelChange(change)
                            ' SetFlagsB is called even if ProcessChannelChange sent nothing, for
                            ' example when AcquireSlot returned 0.
                            GetBelrebexChannel().SetFlagsB(change._x, change._y)
                        End If
                    End If
                Next
                SetEnabled(True, False)
                ' A row is applied only when its column 1 equals the channel's _b0. Example: row
                ' {12, 5, 7, 0, 0, 0} with channel 12 at _b0 = 5 and _b7 = 3 sends _b7 = 7. The
                ' _b2, _b3 and _b4 fields are then compared with 0.
                For index = 0 To UBound(table, 1)
                    change._x = table(index, 0)
                    ' The change variable is reused across rows; _x is set per row and _y is
                    ' overwritten before each Apply call.
                    If _channelStates(change._x)._b0 = table(index, 1) Then
                        If Interlocked.Read(_channelStates(change._x)._b7) <> table(index, 2) Then
                            change._y = table(index, 2)
                            ApplyLevelChange(change)
                            ' The GetBelrebexChannel setters run whether or not the device echoed the
                            ' change.
                            GetBelrebexChannel().SetStatus(change._x, change._y)
                        End If
                        If Interlocked.Read(_channelStates(change._x)._b2) <> table(index, 3) Then
                            change._y = table(index, 3)
                            ApplyModeChange(change)
                            GetBelrebexChannel().SetRank(change._x, change._y)
                        End If
                        If Interlocked.Read(_channelStates(change._x)._b3) <> table(index, 4) Then
                            change._y = table(index, 4)
                            ApplyRateChange(change)
                            GetBelrebexChannel().SetWeight(change._x, change._y)
                        End If
                        If Interlocked.Read(_channelStates(change._x)._b4) <> table(index, 5) Then
                            change._y = table(index, 5)
                            ApplyOffsetChange(change)
                            GetBelrebexChannel().SetFlagsA(change._x, change._y)
                        End If
                    End If
                Next
                ' Restores the enabled state saved before the reset phase, so the device ends in
                ' the same enabled state it started with.
                SetEnabled(wasEnabled, False)
                LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433241724))
            End If
        End Sub

    End Class

End Module
