' Decodes inbound serial frames into shared slot, counter and table state, passes each change to
' the object returned by GetBelrebexDevice, and sends change requests back to the device.
' ProcessMessage dispatches on a frame's first byte and writes the slot octets, _counters, _table
' and _mode with Interlocked calls. The Queue* methods hand a slot/value pair to _contextRunner
' only when GetGroup is true for that slot. The Apply* methods cache the new value, send a request
' built from the cached octets and wait for the device to echo it. Each send here runs inside
' SyncLock _syncRoot, so one request and its replies are not interleaved with another exchange;
' stray frames read meanwhile still reach ProcessMessage.
Imports System.Text
Imports System.Threading

Partial Module DeviceProtocol
    Partial Friend NotInheritable Class DeviceLink
        Inherits DeviceBase

        ''' <summary>
        ''' Applies one received frame to local state, and for most codes also to the device object.
        ''' Frames that are too short for their code, or that carry out-of-range indexes, are
        ''' ignored. The request/echo loops below also pass frames they did not wait for through
        ''' here, so this method must accept any frame that ReadFrame can produce.
        ''' </summary>
        Private Sub ProcessMessage(ByVal frame() As Byte)
            Dim update As BelrebexDevice.ChannelUpdate
            Dim address As Integer
            Dim text As String
            Dim slot As Integer
            Dim table(,) As Byte
            Dim row, col As Integer
            ' An empty or missing frame has no code byte to dispatch on.
            If frame Is Nothing OrElse frame.Length = 0 Then
                Return
            End If
            Select Case frame(0)


                ' Code 4: frame(1) becomes the new mode and is also passed to SetPhase.
                Case 4
                    If frame.Length > 1 Then
                        System.Threading.Interlocked.Exchange(_mode, frame(1))
                        GetBelrebexDevice().SetPhase(frame(1))
                    End If
                ' Code 6 is only honoured when frame(1) is 1, so the column written is always 1,
                ' the same column UpdateMatrixEntry writes. frame(2) gives the row and frame(3)
                ' the value.
                Case 6
                    If frame.Length > 3 AndAlso frame(1) = 1 Then
                        table = _table
                        row = frame(2)
                        col = frame(1)
                        ' Bounds are checked against the local copy of _table. For example, a
                        ' 4-by-2 table has UBound(table, 1) = 3, so a row byte of 4 is dropped.
                        If table IsNot Nothing AndAlso row <= UBound(table, 1) AndAlso col <= UBound(table, 2) Then
                            System.Threading.Interlocked.Exchange(table(row, col), frame(3))
                            GetSxDevice().WriteCell(frame(2), frame(1), frame(3))
                        End If
                    End If
                ' Code 8 needs at least five bytes: two for ComputeAddress, a status byte, a value
                ' byte, then optional text.
                Case 8
                    If frame.Length > 4 Then
                        address = ComputeAddress(frame(1), frame(2))
                        text = String.Empty
                        ' The text runs from byte 5 to the end of the frame: the count UBound - 4
                        ' equals Length - 5. A 9-byte frame decodes bytes 5 to 8, and a 5-byte
                        ' frame leaves the text empty. The bytes are decoded with code page 20106.
                        If UBound(frame) > 4 Then
                            text = Encoding.GetEncoding(20106).GetString(frame, 5, UBound(frame) - 4)
                        End If
                        ' When ComputeAddress yields 0, the status byte frame(3) doubles as the
                        ' address.
                        If address = 0 Then
                            address = frame(3)
                        End If
                        ' The slot's Octet0 cache takes frame(4), and the same byte is passed to
                        ' SetGroup. This is the value that later GetGroup checks in the Queue* and
                        ' Apply* methods read back.
                        If IsSlotIndex(address) Then
                            System.Threading.Interlocked.Exchange(_slots(address).Octet0, frame(4))
                            update.Address = address
                            update.Status = frame(3)
                            update.Message = text
                            update.Value = frame(4)
                            GetBelrebexDevice().SetLevel(address, update.Status)
                            GetBelrebexDevice().SetTitle(address, update.Message)
                            GetBelrebexDevice().SetGroup(address, update.Value)
                        End If
                    End If
                    ' These locals are shared across cases, so they are reset before the Select
                    ' exits.
                    update = Nothing
                    address = 0
                    text = Nothing


                ' Code 32 binds or unbinds a counter and a slot. It needs six bytes: frame(1..2)
                ' for the slot, frame(3) for the counter index, and frame(4..5) for the values.
                Case 32
                    If frame.Length <= 5 Then
                        Exit Select
                    End If
                    slot = ComputeAddress(frame(1), frame(2))
                    ' The slot must be valid for both _slots and _flags, because _flags(slot) is
                    ' written below.
                    If Not IsSlotIndex(slot) OrElse slot > UBound(_flags) OrElse Not IsCounterIndex(frame(3)) Then
                        slot = 0
                        Exit Select
                    End If
                    ' Two zero value bytes mean unbind: the slot's Octet6 and the counter's entry
                    ' in _counters are both cleared, and 0 is passed to SetBalance.
                    If frame(4) = 0 AndAlso frame(5) = 0 Then
                        System.Threading.Interlocked.Exchange(_slots(slot).Octet6, 0)
                        System.Threading.Interlocked.Exchange(_counters(frame(3)), 0)
                        GetBelrebexDevice().SetBalance(slot, 0)
                    Else
                        ' Binding stores the counter index in the slot's Octet6 and the slot
                        ' number in _counters, so each side can find the other. Octet1 (from
                        ' frame(5)) later serves as the upper limit checked by code 36.
                        System.Threading.Interlocked.Exchange(_slots(slot).Octet6, frame(3))
                        System.Threading.Interlocked.Exchange(_slots(slot).Octet0, frame(4))
                        System.Threading.Interlocked.Exchange(_slots(slot).Octet1, frame(5))
                        System.Threading.Interlocked.Exchange(_counters(frame(3)), slot)
                        ' The slot's flag in _flags is cleared on every bind.
                        _flags(slot) = False
                        GetBelrebexDevice().SetGroup(slot, frame(4))
                        GetBelrebexDevice().SetBalance(slot, frame(3))
                    End If
                    slot = 0


                Case 36
                    ' Code 36 addresses a counter; the slot is found through _counters(frame(1)).
                    ' That entry must itself be a valid slot index. IsSlotIndex takes a Long so
                    ' the counter value can be passed unchanged.
                    If frame.Length <= 3 OrElse Not IsCounterIndex(frame(1)) OrElse Not IsSlotIndex(CLng(_counters(frame(1)))) Then
                        Exit Select
                    End If
                    ' A counter entry of 0 means no slot is bound (code 32 writes 0 when it
                    ' unbinds), so slot 0 is never updated through this path.
                    If System.Threading.Interlocked.Read(_counters(frame(1))) > 0 Then
                        ' frame(2) is accepted only if it does not exceed the bound slot's Octet1.
                        ' For example, with Octet1 = 10, a frame carrying 12 is dropped and a
                        ' frame carrying 10 is stored. This mirrors the layout ApplyCountUpdate
                        ' and ApplyFlagUpdate send: byte 2 goes to Octet5 and byte 3 to Octet7.
                        If System.Threading.Interlocked.Read(_slots(CInt(System.Threading.Interlocked.Read(_counters(frame(1))))).Octet1) >= frame(2) Then
                            System.Threading.Interlocked.Exchange(_slots(CInt(_counters(frame(1)))).Octet5, frame(2))
                            System.Threading.Interlocked.Exchange(_slots(CInt(_counters(frame(1)))).Octet7, frame(3))
                            GetBelrebexDevice().SetStatus(CInt(_counters(frame(1))), frame(3))
                            GetBelrebexDevice().SetFlagsB(CInt(_counters(frame(1))), frame(2))
                        End If
                    End If


                ' Code 40 also addresses a counter and needs five bytes. Bytes 2, 3 and 4 go to
                ' the bound slot's Octet2, Octet3 and Octet4, the same layout the ApplySlotUpdate
                ' variants send.
                Case 40
                    If frame.Length <= 4 OrElse Not IsCounterIndex(frame(1)) OrElse Not IsSlotIndex(CLng(_counters(frame(1)))) Then
                        Exit Select
                    End If
                    ' As with code 36, a counter entry of 0 means no slot is bound, so nothing is
                    ' written.
                    If System.Threading.Interlocked.Read(_counters(frame(1))) > 0 Then
                        System.Threading.Interlocked.Exchange(_slots(CInt(_counters(frame(1)))).Octet2, frame(2))
                        System.Threading.Interlocked.Exchange(_slots(CInt(_counters(frame(1)))).Octet3, frame(3))
                        System.Threading.Interlocked.Exchange(_slots(CInt(_counters(frame(1)))).Octet4, frame(4))
                        GetBelrebexDevice().SetRank(CInt(_counters(frame(1))), frame(2))
                        GetBelrebexDevice().SetWeight(CInt(_counters(frame(1))), frame(3))
                        GetBelrebexDevice().SetFlagsA(CInt(_counters(frame(1))), frame(4))
                    End If
            End Select
        End Sub


        ''' <summary>
        ''' True only when _slots exists and the index lies within 0 to UBound(_slots). Every index
        ''' into _slots from a frame or a counter is checked through here first.
        ''' </summary>
        Private Function IsSlotIndex(ByVal index As Long) As Boolean
            Return _slots IsNot Nothing AndAlso index >= 0 AndAlso index <= UBound(_slots)
        End Function

        ''' <summary>
        ''' Same range check as IsSlotIndex, but against the _counters array.
        ''' </summary>
        Private Function IsCounterIndex(ByVal index As Integer) As Boolean
            Return _counters IsNot Nothing AndAlso index >= 0 AndAlso index <= UBound(_counters)
        End Function

        ''' <summary>
        ''' Writes a whole frame to the port. It returns False if the link is inactive and force is
        ''' not set, if the port is closed, or if Write throws. Callers in this file ignore the
        ''' result, so a failed send shows up only as a missing reply in the read loops.
        ''' </summary>
        Private Function TrySend(ByVal frame() As Byte, ByVal force As Boolean) As Boolean

            ' force lets ReadResponse query the device even while _isActive is zero. Any nonzero
            ' _isActive counts as active here.
            If (force Or Interlocked.Read(_isActive)) Then
                If GetComPort().IsOpen Then
                    Try
                        GetComPort().Write(frame, 0, frame.Length)
                        _logger.LogFrameBytes(frame)
                    Catch ex As Exception
                        ' The exception text is logged in place of the frame bytes and the failure
                        ' is returned, not rethrown.
                        _logger.LogFrameText(ex.ToString)

                        Return False
                    End Try
                    Return True
                Else


                    Return False
                End If
            Else

                Return False
            End If


        End Function


        ''' <summary>
        ''' Queues OnResetEvent on _contextRunner, with a new empty object as its state argument.
        ''' </summary>
        Private Sub NotifyDispatcher()

            Dim state As New Object()


            _contextRunner.Enqueue(AddressOf OnResetEvent, state)
        End Sub

        ''' <summary>
        ''' Sends the three-byte request 3, 0, 8 without reading any reply. An answer, if one comes,
        ''' reaches ProcessMessage through whichever read loop picks it up.
        ''' </summary>
        Private Sub RequestStatus()
            Dim request(2) As Byte

            request(0) = &H3

            request(1) = 0S
            request(2) = &H8S


            SyncLock _syncRoot
                TrySend(request, False)


            End SyncLock

        End Sub

        ''' <summary>
        ''' slot and value are passed ByRef but are only read. Their values are copied into a new
        ''' IntPair before queueing, so later changes by the caller do not affect the queued work.
        ''' </summary>
        Private Sub QueueCountUpdate(ByRef slot As Integer, ByRef value As Integer)
            If GetBelrebexDevice().GetGroup(slot) Then

                Dim pair As New IntPair
                pair.First = slot
                pair.Second = value


                _contextRunner.Enqueue(AddressOf OnCountChanged, pair)
            End If

        End Sub

        ''' <summary>
        ''' Pushes a new counter value for slot pair.First: it caches the value in the slot's Octet5
        ''' and sends a code 36 request. Then it waits up to 1000 unrelated or mismatched replies
        ''' for the exact echo.
        ''' </summary>
        Private Sub ApplyCountUpdate(ByVal pair As IntPair)
            Dim pending As New Queue(Of Byte())
            Dim request(3) As Byte
            Dim response(20) As Byte
            Dim mismatches As Integer = 0
            Dim matched As Boolean
            Dim reply As Byte
            Dim index As Byte

            If GetBelrebexDevice().GetGroup(pair.First) Then

                ' Exchange returns the old value, so nothing is sent when the value is unchanged.
                ' The cache is updated even if AcquireSlot later returns 0 and no request goes
                ' out.
                If Interlocked.Exchange(_slots(pair.First).Octet5, pair.Second) <> pair.Second Then
                    ' The layout is code, id from AcquireSlot, new Octet5 value, current Octet7
                    ' value. It is the same layout ProcessMessage reads for code 36, so the echo
                    ' can be compared byte for byte.
                    request(0) = 36S
                    request(1) = AcquireSlot(CInt(pair.First))
                    request(2) = pair.Second
                    request(3) = CByte(System.Threading.Interlocked.Read(_slots(CInt(pair.First)).Octet7))

                    ' An id of 0 from AcquireSlot means there is no counter to address, so the
                    ' device exchange is skipped.
                    If Not request(1) = 0 Then

                        SyncLock _syncRoot

                            TrySend(request, False)

                            ' Each ReadFrame waits up to 500 time units and returns the frame
                            ' code. A code 1 or 255 reply ends the wait; any other frame is kept
                            ' for later.
                            Do
                                reply = ReadFrame(response, 500)
                                Select Case reply
                                    Case 36
                                        matched = True

                                        ' The echo must repeat all four request bytes. For
                                        ' example, request 36, 2, 7, 1 against reply 36, 2, 6, 1
                                        ' fails at index 2, counts as one mismatch, and the reply
                                        ' is queued.
                                        For index = 0 To 3S
                                            If Not request(index) = response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next


                                        If matched = True Then

                                            Exit Do
                                        Else
                                            pending.Enqueue(response)

                                        End If
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1

                                        pending.Enqueue(response)

                                End Select


                                ' This cap keeps a device that never echoes from holding _syncRoot
                                ' forever. Only mismatched or non-echo frames count toward it.
                                If mismatches >= 1000 Then
                                    Exit Do
                                End If
                            Loop


                        End SyncLock


                    End If

                    ' Frames read while waiting are handled only after the lock is released, so
                    ' their state changes are not lost and the lock is held just for the exchange.
                    ' pending.Count is nonzero exactly while frames remain.
                    Do While pending.Count

                        ProcessMessage(pending.Dequeue)

                    Loop

                End If


            End If

        End Sub

        ''' <summary>
        ''' Sends 0xD0, 0 with force set and returns the 16 bytes that follow the code in a 0xD0
        ''' reply. If no such reply arrives, the result stays all zero.
        ''' </summary>
        Private Function ReadResponse() As Byte()
            Dim request(1) As Byte
            Dim response(20) As Byte


            Dim retries As Integer
            Dim result(15) As Byte


            Dim reply As Byte


            request(0) = &HD0S

            request(1) = &H0S


            SyncLock _syncRoot
                TrySend(request, True)


                Do

                    ' Each read waits up to 2000 time units. A reply of code 1 or 255 ends the
                    ' wait without data.
                    reply = ReadFrame(response, 2000)
                    Select Case reply
                        Case &HD0S
                            ' The response buffer holds 21 bytes, so copying 16 bytes from index 1
                            ' stays in range.
                            Array.ConstrainedCopy(response, 1, result, 0, 16)
                            Exit Do
                        Case 1
                            Exit Do
                        Case 255
                            Exit Do
                        ' Other frames are handled at once, still inside the lock. After three of
                        ' them the method gives up and returns the zero-filled result.
                        Case Else
                            retries += 1


                            ProcessMessage(response)


                    End Select

                    If retries >= 3 Then
                        Exit Do
                    End If
                Loop


            End SyncLock
            Return result
        End Function

        ''' <summary>
        ''' Same queueing pattern as QueueCountUpdate, with OnStateChanged as the handler.
        ''' </summary>
        Private Sub QueueFlagUpdate(ByRef slot As Integer, ByRef value As Byte)

            If GetBelrebexDevice().GetGroup(slot) Then
                Dim pair As New IntPair
                pair.First = slot
                pair.Second = value


                _contextRunner.Enqueue(AddressOf OnStateChanged, pair)
            End If

        End Sub

        ''' <summary>
        ''' Counterpart of ApplyCountUpdate for the Octet7 byte. The code 36 request carries the
        ''' cached Octet5 together with the new Octet7, and the same echo, cap and replay rules
        ''' apply.
        ''' </summary>
        Private Sub ApplyFlagUpdate(ByVal pair As IntPair)
            Dim pending As New Queue(Of Byte())
            Dim request(3) As Byte
            Dim response(20) As Byte
            Dim mismatches As Integer = 0
            Dim matched As Boolean
            Dim reply As Byte
            Dim index As Byte

            If GetBelrebexDevice().GetGroup(pair.First) Then

                ' The request is built only when Octet7 actually changes. The old value is
                ' returned by Exchange, as in ApplyCountUpdate.
                If Interlocked.Exchange(_slots(pair.First).Octet7, pair.Second) <> pair.Second Then
                    request(0) = 36S
                    request(1) = AcquireSlot(CInt(pair.First))
                    request(2) = CByte(System.Threading.Interlocked.Read(_slots(CInt(pair.First)).Octet5))
                    request(3) = CByte(pair.Second)

                    If Not request(1) = 0 Then

                        SyncLock _syncRoot

                            TrySend(request, False)

                            Do
                                reply = ReadFrame(response, 500)
                                Select Case reply
                                    Case 36
                                        matched = True

                                        For index = 0 To 3S
                                            If Not request(index) = response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next


                                        If matched = True Then

                                            Exit Do
                                        Else
                                            pending.Enqueue(response)

                                        End If
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1

                                        pending.Enqueue(response)

                                End Select


                                If mismatches >= 1000 Then
                                    Exit Do
                                End If
                            Loop


                        End SyncLock


                    End If

                    Do While pending.Count

                        ProcessMessage(pending.Dequeue)

                    Loop

                End If


            End If

        End Sub


        ''' <summary>
        ''' Same queueing pattern, with OnLevelChanged as the handler.
        ''' </summary>
        Private Sub QueueSlotUpdate(ByRef slot As Integer, ByRef value As Byte)

            If GetBelrebexDevice().GetGroup(slot) Then
                Dim pair As New IntPair
                pair.First = slot
                pair.Second = value


                _contextRunner.Enqueue(AddressOf OnLevelChanged, pair)
            End If

        End Sub

        ''' <summary>
        ''' Pushes a new Octet2 value with a code 40 request of five bytes: code, AcquireSlot id,
        ''' Octet2, Octet3, Octet4. The echo must match all five bytes.
        ''' </summary>
        Private Sub ApplySlotUpdate(ByVal pair As IntPair)
            Dim pending As New Queue(Of Byte())
            Dim request(4) As Byte
            Dim response(20) As Byte
            Dim mismatches As Integer = 0
            Dim matched As Boolean
            Dim reply As Byte
            Dim index As Byte

            If GetBelrebexDevice().GetGroup(pair.First) Then

                If Interlocked.Exchange(_slots(pair.First).Octet2, pair.Second) <> pair.Second Then
                    ' For example, with pair (3, 7), an old Octet2 of 5, and Octet3 and Octet4 of
                    ' 1 and 2, the request is 40, AcquireSlot(3), 7, 1, 2.
                    request(0) = 40S
                    request(1) = AcquireSlot(CInt(pair.First))
                    request(2) = pair.Second
                    request(3) = CByte(System.Threading.Interlocked.Read(_slots(CInt(pair.First)).Octet3))
                    request(4) = CByte(System.Threading.Interlocked.Read(_slots(CInt(pair.First)).Octet4))


                    If Not request(1) = 0 Then

                        SyncLock _syncRoot

                            TrySend(request, False)

                            Do
                                reply = ReadFrame(response, 500)
                                Select Case reply
                                    Case 40
                                        matched = True

                                        For index = 0 To 4S
                                            If Not request(index) = response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next


                                        If matched = True Then

                                            Exit Do
                                        Else
                                            pending.Enqueue(response)

                                        End If
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1

                                        pending.Enqueue(response)

                                End Select

                                If mismatches >= 1000 Then
                                    Exit Do
                                End If
                            Loop


                        End SyncLock


                    End If

                    Do While pending.Count

                        ProcessMessage(pending.Dequeue)

                    Loop

                End If


            End If

        End Sub

        ''' <summary>
        ''' Same queueing pattern, with DispatchStatus as the handler.
        ''' </summary>
        Private Sub QueueSlotUpdateB(ByRef slot As Integer, ByRef value As Byte)

            If GetBelrebexDevice().GetGroup(slot) Then
                Dim pair As New IntPair
                pair.First = slot
                pair.Second = value


                _contextRunner.Enqueue(AddressOf DispatchStatus, pair)
            End If

        End Sub

        ''' <summary>
        ''' Like ApplySlotUpdate, but the new value replaces Octet3 and lands in byte 3. The cached
        ''' Octet2 and Octet4 fill bytes 2 and 4.
        ''' </summary>
        Private Sub ApplySlotUpdateB(ByVal pair As IntPair)
            Dim pending As New Queue(Of Byte())
            Dim request(4) As Byte
            Dim response(20) As Byte
            Dim mismatches As Integer = 0
            Dim matched As Boolean
            Dim reply As Byte
            Dim index As Byte

            If GetBelrebexDevice().GetGroup(pair.First) Then

                If Interlocked.Exchange(_slots(pair.First).Octet3, pair.Second) <> pair.Second Then
                    request(0) = 40S
                    request(1) = AcquireSlot(CInt(pair.First))
                    request(2) = CByte(System.Threading.Interlocked.Read(_slots(CInt(pair.First)).Octet2))
                    request(3) = pair.Second
                    request(4) = CByte(System.Threading.Interlocked.Read(_slots(CInt(pair.First)).Octet4))


                    If Not request(1) = 0 Then

                        SyncLock _syncRoot

                            TrySend(request, False)

                            Do
                                reply = ReadFrame(response, 500)
                                Select Case reply
                                    Case 40
                                        matched = True

                                        For index = 0 To 4S
                                            If Not request(index) = response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next


                                        If matched = True Then

                                            Exit Do
                                        Else
                                            pending.Enqueue(response)

                                        End If
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1

                                        pending.Enqueue(response)

                                End Select

                                If mismatches >= 1000 Then
                                    Exit Do
                                End If
                            Loop


                        End SyncLock


                    End If

                    Do While pending.Count

                        ProcessMessage(pending.Dequeue)

                    Loop

                End If


            End If

        End Sub

        ''' <summary>
        ''' Same queueing pattern, with DispatchFrame as the handler.
        ''' </summary>
        Private Sub QueueSlotUpdateC(ByRef slot As Integer, ByRef value As Byte)

            If GetBelrebexDevice().GetGroup(slot) Then
                Dim pair As New IntPair
                pair.First = slot
                pair.Second = value


                _contextRunner.Enqueue(AddressOf DispatchFrame, pair)
            End If

        End Sub

        ''' <summary>
        ''' Like ApplySlotUpdate, but the new value replaces Octet4 in byte 4. Octet2 and Octet3 are
        ''' read directly, not through Interlocked.Read.
        ''' </summary>
        Private Sub ApplySlotUpdateC(ByVal pair As IntPair)
            Dim pending As New Queue(Of Byte())
            Dim request(4) As Byte
            Dim response(20) As Byte
            Dim mismatches As Integer = 0
            Dim matched As Boolean
            Dim reply As Byte
            Dim index As Byte

            If GetBelrebexDevice().GetGroup(pair.First) Then

                If Interlocked.Exchange(_slots(pair.First).Octet4, pair.Second) <> pair.Second Then
                    request(0) = 40S
                    request(1) = AcquireSlot(CInt(pair.First))
                    request(2) = _slots(CInt(pair.First)).Octet2
                    request(3) = _slots(CInt(pair.First)).Octet3
                    request(4) = pair.Second

                    If Not request(1) = 0 Then

                        SyncLock _syncRoot

                            TrySend(request, False)

                            Do
                                reply = ReadFrame(response, 500)
                                Select Case reply
                                    Case 40
                                        matched = True

                                        For index = 0 To 4S
                                            If Not request(index) = response(index) Then
                                                matched = False
                                                mismatches += 1
                                                Exit For
                                            End If
                                        Next


                                        If matched = True Then

                                            Exit Do
                                        Else
                                            pending.Enqueue(response)

                                        End If
                                    Case 1
                                        Exit Do
                                    Case 255
                                        Exit Do
                                    Case Else
                                        mismatches += 1

                                        pending.Enqueue(response)

                                End Select

                                If mismatches >= 1000 Then
                                    Exit Do
                                End If
                            Loop


                        End SyncLock


                    End If

                    Do While pending.Count

                        ProcessMessage(pending.Dequeue)

                    Loop

                End If


            End If

        End Sub

        ''' <summary>
        ''' Records a column-1 table value for panel 1 only. When the value changes and the address
        ''' is at most 111, it queues the two-byte entry address, value. That is the same layout
        ''' DispatchCommand reads as command(0) and command(1).
        ''' </summary>
        Private Sub UpdateMatrixEntry(ByVal address As Byte, ByVal value As Byte, ByVal panel As Byte)


            If panel = 1 Then

                Dim entry() As Byte
                Dim table(,) As Byte = _table
                Dim index As Integer


                index = address
                ' The Exchange runs only after the row check passes. Because AndAlso
                ' short-circuits, an address above 111 still updates the table but queues nothing.
                If index <= UBound(table, 1) AndAlso Interlocked.Exchange(table(index, 1), value) <> value AndAlso address <= 111 Then
                    ReDim entry(1)
                    entry(0) = address
                    entry(1) = value

                    _contextRunner.Enqueue(AddressOf DispatchBytes, entry)
                End If



            End If


        End Sub

        ''' <summary>
        ''' Sends a code 5 table write for command codes 0 to 111, and hands code 127 to
        ''' __n4a1f7ba453dacb33f428e114. Any other code is ignored.
        ''' </summary>
        Private Sub DispatchCommand(ByVal command() As Byte)
            Dim pending As New Queue(Of Byte())
            Dim received As Integer = 0
            Dim response(), request() As Byte

            Dim code As Byte = command(0)

            If code >= 0 AndAlso code <= 111 Then
                ReDim request(3)
                ReDim response(20)

                ' The request is 5, 1, address, value. The 1 matches the only column that
                ' ProcessMessage code 6 accepts.
                request(0) = 5S
                request(1) = 1S
                request(2) = command(0)
                request(3) = command(1)
                SyncLock _syncRoot
                    TrySend(request, False)

                    Do
                        Select Case ReadFrame(response, 500)
                            Case 1
                                ' A code 1 reply is logged together with its second byte and ends
                                ' the wait. Code 0 and code 255 also end it silently.
                                _logger.LogFrameText(StringResources.LookupString(1433241461) + CStr(response(1)) + StringResources.LookupString(1433241437))
                                Exit Do
                            Case 0
                                Exit Do
                            Case 255
                                Exit Do
                            Case Else
                                ' Other frames are counted and kept, up to 1000, and then passed
                                ' to ProcessMessage after the lock is released.
                                received += 1

                                pending.Enqueue(response)
                        End Select

                        If received >= 1000 Then
                            Exit Do
                        End If
                    Loop

                End SyncLock

                Do While pending.Count
                    ProcessMessage(pending.Dequeue)
                Loop
            ElseIf code = 127 Then
                ' Only the high bit of the second command byte is passed on, as a Boolean.
                __n4a1f7ba453dacb33f428e114((command(1) And &H80) <> 0)

            End If

        End Sub

        ''' <summary>
        ''' Under the lock, drains and logs any unread input through DecodeFrame, then discards any
        ''' unsent output. The port is left with no pending bytes in either direction.
        ''' </summary>
        Private Sub FlushPort()


            SyncLock _syncRoot
                Dim buffer() As Byte
                _logger.LogFrameText(StringResources.LookupString(1433241376))


                If GetComPort().IsOpen AndAlso GetComPort().BytesToRead >= 1 Then
                    ' The buffer is sized from BytesToRead as read at this point. Bytes that
                    ' arrive later are left for the next read.
                    ReDim buffer(GetComPort().BytesToRead - 1)
                    GetComPort().Read(buffer, 0, buffer.Length)
                    If buffer IsNot Nothing Then
                        _logger.LogFrameText(StringResources.LookupString(1433241353))

                        _logger.DecodeFrame(buffer)
                    End If
                End If

                If GetComPort().IsOpen AndAlso GetComPort().BytesToWrite >= 1 Then

                    _logger.LogFrameText(StringResources.LookupString(1433241573))
                    GetComPort().DiscardOutBuffer()
                End If


            End SyncLock


        End Sub


        ''' <summary>
        ''' Queues DispatchReset only while _isActive compares equal to True. In Visual Basic, True
        ''' converts to -1 for this numeric comparison.
        ''' </summary>
        Private Sub SignalIdle()

            If Interlocked.Read(_isActive) = True Then
                _contextRunner.Enqueue(AddressOf DispatchReset, Nothing)
            End If
        End Sub

    End Class
End Module
