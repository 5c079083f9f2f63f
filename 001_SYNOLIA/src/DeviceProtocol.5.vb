Imports System.Threading
Imports System.IO.Ports

Partial Module DeviceProtocol
    Partial Friend NotInheritable Class AlertRule

#Region "Serial Port Functions & Subs"

        'Function initialises the rs232 port
        Public Function Start3() As Boolean
            Dim index As Integer
            Dim ex As Exception

            ' Start3 returns True without reconfiguring when the link is already up, and False
            ' when GetBelrebex() is not running.
            If GetBelrebex().GetIsRunning() Then
                'if the port is already open then we can not initialise it again
                If System.Threading.Interlocked.Read(_isConnected) = -1 Then Return True
                Try
                    'initialise the rs232 port
                    GetComPort().PortName = _protocol.GetSettingValue(StringResources.LookupString(1433203463), "")
                    GetComPort().BaudRate = CInt(_protocol.GetSettingValue(StringResources.LookupString(1433203480), StringResources.LookupString(1433173496)))
                    GetComPort().Handshake = System.IO.Ports.Handshake.None
                    GetComPort().Parity = System.IO.Ports.Parity.None
                    GetComPort().DataBits = 8
                    ' Framing is 8 data bits, no parity, two stop bits, no handshake, with RTS and
                    ' DTR raised.
                    GetComPort().StopBits = System.IO.Ports.StopBits.Two
                    GetComPort().RtsEnable = True
                    GetComPort().DtrEnable = True
                    GetComPort().DiscardNull = False
                    ' ReceivedBytesThreshold stays at its default, 1: Mono's SerialPort does not implement the setter.
                    ' Slots 0 to 9999 match the range ComputeAddress returns, so _pageSlots must
                    ' hold at least 10000 entries.
                    For index = 0 To 9999
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Trim, GetBelrebex().GetFlagsB(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Checksum, GetBelrebex().GetStatus(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Gain, GetBelrebex().GetRank(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Offset, GetBelrebex().GetWeight(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Speed, GetBelrebex().GetFlagsA(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).env, GetBelrebex().GetBalance(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Mode, GetBelrebex().GetGroup(index))
                        System.Threading.Interlocked.Exchange(_pageSlots(index).Level, GetBelrebex().GetOrder(index))
                    Next
                    For index = 0 To 127
                        System.Threading.Interlocked.Exchange(_pageData(index, 1), GetSx().PeekCell(CByte(index), 1))
                    Next

                    _log.LogText(StringResources.LookupString(1433240888) & GetComPort().PortName & StringResources.LookupString(1433240859) & CStr(GetComPort().BaudRate) & StringResources.LookupString(1433241070))
                    ' Slot settings are loaded before the port opens and before the handler and
                    ' reader start, so no packet is handled against unloaded settings.
                    GetComPort().Open()
                    _log.LogText(GetComPort().PortName & StringResources.LookupString(1433241057))
                    System.Threading.Interlocked.Exchange(_isConnected, True)
                    SetRunning(True)

                    System.Threading.Interlocked.Exchange(_isDisposed, False)
                    GetWatchdogTimer().Start()
                    AddHandler GetComPort().DataReceived, AddressOf OnDataReceived
                    '// start the reader loop
                    _readerThread = New Thread(AddressOf ReadLoop)
                    ' Cleared before the thread starts; Stop3 sets it to ask the reader loop to
                    ' end.
                    System.Threading.Interlocked.Exchange(_isRunning, False)
                    _readerThread.Start()
                Catch ex
                    _log.LogText(ex.ToString)
                    _log.LogText(GetComPort().PortName & StringResources.LookupString(1433253304))
                    ' A failed open leaves the link marked stopped, so Start3 can be called again.
                    SetRunning(False)
                    Return False
                End Try

                Return True
            Else
                Return False
            End If

            'port handling ended
        End Function

        Public Sub Stop3()
            '// Call this function to close the RS232 port when shutting down the application.
            '// This Sub turns off the data received event, shuts down the reader loop, then
            '// closes the serial port object.

            If IsRunning() Then

                Dim ex As Exception

                ' Marking the link stopped first also ends the reader loop's condition.
                SetRunning(False)
                System.Threading.Interlocked.Exchange(_isDisposed, False)
                GetWatchdogTimer().Stop()
                ' The handler is removed before Close so no DataReceived call reads from a closing
                ' port.
                RemoveHandler GetComPort().DataReceived, AddressOf OnDataReceived
                '// shut down the reader
                System.Threading.Interlocked.Exchange(_isRunning, True)
                ' Waits for the reader loop to finish; the thread check lets Stop3 be called from
                ' within the reader loop (a failed read reaches Stop3 through ProcessIncoming)
                ' without waiting on itself.
                Do While System.Threading.Interlocked.Read(_isCancelled) = -1 AndAlso Thread.CurrentThread IsNot _readerThread
                    If Monitor.IsEntered(_lockObject) Then
                        Monitor.Wait(_lockObject, 1)
                    Else
                        Thread.Sleep(1)
                    End If
                Loop
                _readerThread = Nothing
                _pageFlags(0) = False
                _pageFlags(1) = False
                Try
                    '// close port
                    GetComPort().Close()
                Catch ex
                    _log.LogText(ex.ToString)
                End Try
                _log.LogText(GetComPort().PortName & StringResources.LookupString(1433240979))
                GetBelrebex().SetIsSuspended(False)
            End If
        End Sub

        Public Function IsRunning() As Boolean

            '// Function to determine the current state of the serial port
            '// Returns True if the serial port open, false if closed, allows other
            '// processes to determine when its safe to start sending data to the port.

            Return CBool(System.Threading.Interlocked.Read(_isConnected))

            'port handling ended
        End Function

        Public Sub SetRunning(ByVal e As Boolean)
            '// Sets the current state of the serial port
            System.Threading.Interlocked.Exchange(_isConnected, e)

        End Sub

        ''' <summary>
        ''' XOR of every byte except the last, which holds the checksum. For 02 05 07 xx the result
        ''' is 02 xor 05 xor 07 = 00.
        ''' </summary>
        Private Function ComputeChecksum(ByVal e() As Byte) As Byte
            Dim index As Byte
            Dim myLRC As Byte

            For index = 0 To CByte(UBound(e) - 1)
                myLRC = myLRC Xor e(index)
            Next

            Return (myLRC)
        End Function


        Private Function ComputeAddress(ByVal high As Byte, ByVal low As Byte) As Integer
            Dim address As Integer

            ' High byte &H27 and low byte &H0F give 39 * 256 + 15 = 9999; &H27 &H10 gives 10000,
            ' which is mapped to 0 so the slot index stays within 0 to 9999.
            address = CInt(low + high * 256)
            If address > 9999 Then Return (0)

            Return (address)
        End Function

        Private Sub ReadLoop()
            '// Reader will continually run in the background waiting for data to arrive

            Dim myMessage(20) As Byte
            Dim count As Integer

            ' Stays set while the loop runs; Stop3 waits for it to clear.
            System.Threading.Interlocked.Exchange(_isCancelled, True)
            Try
            Do While System.Threading.Interlocked.Read(_isConnected) = -1 And System.Threading.Interlocked.Read(_isRunning) = 0
                If GetComPort().IsOpen Then
                    ' Shares _lockObject with OnDataReceived so only one path reads a packet at a
                    ' time and frames from the two paths never interleave.
                    SyncLock _lockObject
                        count = GetComPort().BytesToRead
                        If count > 0 Then
                            ProcessIncoming()
                        Else
                            count -= 1
                        End If
                    End SyncLock
                Else
                    count -= 1
                End If
                Select Case count
                    ' An idle pass sleeps 1 ms so the loop does not spin; after a packet it goes
                    ' round at once.
                    Case Is <= -1
                        '// thread idled out
                        count = -1
                        Thread.Sleep(1)
                    Case 0
                        '//under load
                        Thread.Sleep(0)
                End Select
            Loop
            Catch ex As Exception
                _log.LogText(ex.ToString)
            End Try
            System.Threading.Interlocked.Exchange(_isCancelled, False)
        End Sub

        Private Sub OnDataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

            'get all the data in the buffer once a full header has arrived
            SyncLock _lockObject
                ' Reads only once more than a 5-byte header is buffered; smaller arrivals are left
                ' to the reader loop.
                If GetComPort().IsOpen AndAlso GetComPort().BytesToRead > 5 Then
                    ProcessIncoming()
                End If
            End SyncLock
        End Sub

        Private Sub ProcessIncoming()
            Dim result As Byte
            Dim buffer(20) As Byte

            result = ReadPacket(buffer, 500)

            Select Case result
                ' A checksum failure still counts as activity, since the device did reply.
                Case &HFE
                    System.Threading.Interlocked.Exchange(_lastActivity, Now)
                ' Timeout, oversize frame or read exception stops the link.
                Case &HFF

                    Stop3()
                    Exit Sub
                Case Else
                    System.Threading.Interlocked.Exchange(_lastActivity, Now)
                    ekn(buffer)
            End Select
        End Sub

        Private Sub CheckTimeout()
            '// If no data has been received for 5 seconds, reset the state and report it

            If System.Threading.Interlocked.Read(_isDisposed) = -1 Then
                If DateTime.Compare(_lastActivity.AddMilliseconds(5000), Now) < 0 Then
                    ' Resetting the time makes the reset fire once per 5 seconds of silence rather
                    ' than on every check.
                    System.Threading.Interlocked.Exchange(_lastActivity, Now)
                    System.Threading.Interlocked.Exchange(_currentPage, 0)
                    System.Threading.Interlocked.Exchange(_isBusy, False)
                    System.Threading.Interlocked.Exchange(_pageFlags(0), False)
                    System.Threading.Interlocked.Exchange(_pageFlags(1), False)
                    GetCu().SetStoredFlag(False)
                    _config.Enqueue(AddressOf elx, Nothing)

                End If
            End If

        End Sub

        '500 ms is the group timeout threshold for two way devices

        Private Function ReadPacket(ByRef e() As Byte, ByVal timeout As Integer) As Byte

            Dim myBytestoRead As Integer 'length of message returned by tag
            Dim index As Integer
            Dim available As Integer
            Dim myBuffer(20) As Byte
            Dim myTimeout As Date
            Dim ex As Exception

            Try
                ' Frame layout: byte 1 is the total length, byte 2 the returned code, the last
                ' byte the XOR checksum. Each wait phase gets its own timeout, so one frame may
                ' take up to twice the timeout.
                myTimeout = Now.AddMilliseconds(timeout)
                '// Wait until a complete message is available or until the timeout has expired
                While GetComPort().BytesToRead < 5
                    System.Threading.Thread.Sleep(0)
                    If myTimeout < Now Then
                        _log.LogText(StringResources.LookupString(1433253252))
                        Return 255
                    End If
                End While
                GetComPort().Read(myBuffer, 0, 5)

                '// The message length is now known
                myBytestoRead = 5

                ' A length of 5 or less is handled as a bare 5-byte frame.
                If myBuffer(1) > 5 Then
                    ' Lengths over 20 do not fit the 21-byte buffer; the frame is logged and
                    ' reported as a failure.
                    If myBuffer(1) < 21 Then
                        myTimeout = Now.AddMilliseconds(timeout)
                        '// Wait until a complete message is available
                        While GetComPort().BytesToRead < (myBuffer(1) - 5)
                            System.Threading.Thread.Sleep(0)
                            If myTimeout < Now Then
                                ' Only the 5 header bytes were read, so only those are logged.
                                ReDim Preserve myBuffer(4)
                                _log.LogRawBytes(myBuffer)
                                _log.LogText(StringResources.LookupString(1433253252))
                                Return 255
                            End If
                        End While
                        GetComPort().Read(myBuffer, 5, myBuffer(1) - 5)
                        myBytestoRead = myBuffer(1)
                    Else
                        'clear out leftover data
                        available = GetComPort().BytesToRead
                        ReDim Preserve myBuffer(available + 4)
                        _log.LogBytes(myBuffer)
                        Return 255
                    End If
                End If

                ' Trims to the frame length so ComputeChecksum covers exactly this frame.
                ReDim Preserve myBuffer(myBytestoRead - 1)

                ' The caller gets bytes 2 to length-2, the code plus payload; a 7-byte frame
                ' yields 4 bytes.
                ReDim e(myBytestoRead - 4)

                If myBuffer(myBytestoRead - 1) = ComputeChecksum(myBuffer) Then
                    For index = 2 To CByte(myBytestoRead - 2)
                        e(index - 2) = myBuffer(index)
                    Next
                    _log.LogRawBytes(myBuffer)
                    Return (myBuffer(2))
                Else
                    'checksum error
                    _log.LogRawBytes(myBuffer)
                    _log.LogText(StringResources.LookupString(1433253483))
                    _config.Enqueue(AddressOf ely, 15)
                    ' 254 marks a checksum failure, 255 a timeout or read error.
                    Return 254
                End If
            Catch ex
                _log.LogText(ex.ToString)
                Return 255
            End Try
        End Function

#End Region

    End Class
End Module
