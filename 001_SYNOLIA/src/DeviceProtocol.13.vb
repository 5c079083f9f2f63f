' Serial-port polling driver with small helpers. MonitorHandler first probes a port by sending a
' two-byte frame and waiting for a one-byte reply. It then reopens the port and starts a
' background thread that polls indices 0 to 111 and then 127, storing each reply in column 0 of
' StateTable and raising the frame event when a value differs from the stored one. Caller writes
' go the other way: WriteValue updates StateTable at once and queues the pair only when it
' changed, and the poll thread drains that queue before each poll. DeviceDriverBase holds the
' table, open flag and handler lists that both directions share, and Close2 must wait for the poll
' thread to stop before closing the port.
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.CompilerServices

Partial Module DeviceProtocol

    Partial Friend NotInheritable Class DeviceLink
        Inherits DeviceBase

        ''' <summary>
        ''' Plain pair of integers; being a Structure, it is copied whole on assignment.
        ''' </summary>
        Friend Structure IntPair
            Public First As Integer
            Public Second As Integer
        End Structure

        ''' <summary>
        ''' Eight separate Byte fields rather than an array, so a SlotState holds no reference and
        ''' an assignment copies all eight bytes.
        ''' </summary>
        Friend Structure SlotState
            Public Octet0 As Byte
            Public Octet1 As Byte
            Public Octet2 As Byte
            Public Octet3 As Byte
            Public Octet4 As Byte
            Public Octet5 As Byte
            Public Octet6 As Byte
            Public Octet7 As Byte
        End Structure

    End Class


    ''' <summary>
    ''' Bit helpers that number bits from the least significant end: index 0 is mask 1 and index 7
    ''' is mask 128.
    ''' </summary>
    Private NotInheritable Class BitOps

        Public Function TestBit(ByVal value As Byte, ByVal bitIndex As Byte) As Byte
            ' Turning bitIndex into 8 - bitIndex lets 256 / 2^(8 - bitIndex) produce 2^bitIndex;
            ' for example bitIndex 3 becomes 5, and 256 / 32 gives mask 8.
            bitIndex = CByte(8 - bitIndex)
            ' The division is floating point but exact for these powers of two, so CLng yields the
            ' integer mask. bitIndex 8 gives mask 256, which no Byte has, so the result is 0.
            If (CLng(value) And CLng((256 / (2 ^ bitIndex)))) <> 0 Then Return CByte(1)
            Return CByte(0)
        End Function

        ''' <summary>
        ''' Sets (state 1) or clears (state 0) one bit, numbered as in TestBit, and returns the new
        ''' byte; value is ByVal, so the caller's variable is unchanged.
        ''' </summary>
        Public Function ApplyBit(ByVal value As Byte, ByVal bitIndex As Byte, ByVal state As Byte) As Byte
            bitIndex = CByte(8 - bitIndex)
            Dim result As Byte
            Select Case (state)
                ' Example: value 5, bitIndex 1, state 1 gives mask 2 and returns 5 Or 2 = 7.
                Case 1 : Return CByte(CLng(value) Or CLng((256 / (2 ^ bitIndex))))
                ' Clearing ANDs with the inverted mask: value 7, bitIndex 0 gives 255 - 1 = 254
                ' and returns 7 And 254 = 6.
                Case 0 : Return CByte(CLng(value) And CLng(((255) - (256 / (2 ^ bitIndex)))))
                ' Any other state returns result, which is never assigned and so is 0 rather than
                ' value.
                Case Else : Return result
            End Select
        End Function

    End Class


    Friend NotInheritable Class BlockCipher

        ''' <summary>
        ''' Forwards a read to Logger.OnReadRegister with its third argument False; with useWait the
        ''' wait flag True and waitTime go along, otherwise False and 0 do.
        ''' </summary>
        Public Function ReadChannel(ByVal channel As Integer, ByRef value As Byte, ByVal mode As Byte, ByVal useWait As Boolean, ByVal waitTime As Integer) As Boolean
            If useWait Then
                ' A wait requested with a zero waitTime is refused with False before Logger is
                ' called.
                If (waitTime = 0) Then
                    Return False
                End If
                Return Logger.OnReadRegister(channel, value, False, True, waitTime)
            End If
            Return Logger.OnReadRegister(channel, value, False, False, 0)
        End Function

        ''' <summary>
        ''' Same as ReadChannel except that the third argument to Logger.OnReadRegister is True, so
        ''' reads and writes share one entry point told apart by that flag.
        ''' </summary>
        Public Function WriteChannel(ByVal channel As Integer, ByRef value As Byte, ByVal mode As Byte, ByVal useWait As Boolean, ByVal waitTime As Integer) As Boolean
            If useWait Then
                If (waitTime = 0) Then
                    Return False
                End If
                Return Logger.OnReadRegister(channel, value, True, True, waitTime)
            End If
            Return Logger.OnReadRegister(channel, value, True, False, 0)
        End Function

    End Class

    ''' <summary>
    ''' Base for serial drivers: owns the state table, the open flag and the two multicast handler
    ''' lists that MonitorHandler fires from its poll thread.
    ''' </summary>
    Friend MustInherit Class DeviceDriverBase
        Public MustOverride Function Open2(ByVal portName As String, ByVal baudRate As Integer) As Boolean
        ''' <summary>
        ''' Returns Startup.FolderNames as is; being Shared, it needs no driver instance.
        ''' </summary>
        Public Shared Function GetCommandNames() As String()
            Return Startup.FolderNames
        End Function

        ''' <summary>
        ''' Synchronized on an instance method locks the driver object, so concurrent Add and Remove
        ''' calls cannot lose each other's Combine or Remove result.
        ''' </summary>
        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Sub AddFrameHandler(ByVal handler As ChangeCallback)
            _frameHandlers = CType([Delegate].Combine(_frameHandlers, handler), ChangeCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Sub RemoveFrameHandler(ByVal handler As ChangeCallback)
            ' Delegate.Remove drops the last matching entry of the invocation list, so a handler
            ' added twice must be removed twice; removing the only one leaves Nothing.
            _frameHandlers = CType([Delegate].Remove(_frameHandlers, handler), ChangeCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Sub AddStatusHandler(ByVal handler As StatusHandler)
            _statusHandlers = CType([Delegate].Combine(_statusHandlers, handler), StatusHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Sub RemoveStatusHandler(ByVal handler As StatusHandler)
            _statusHandlers = CType([Delegate].Remove(_statusHandlers, handler), StatusHandler)
        End Sub

        Public MustOverride Sub Close2()

        ''' <summary>
        ''' IsOpen is a Boolean passed to a Long ByRef parameter, so it is widened for the call:
        ''' True reads as -1 and False as 0, and the caller gets that Long boxed as Object.
        ''' </summary>
        Public Function GetIsOpen() As Object
            Return Interlocked.Read(Me.IsOpen)
        End Function

        Friend Sub RaiseFrameReceived(ByVal index As Byte, ByVal value As Byte, ByVal channel As Byte)
            ' Copying the field to a local first means a Remove on another thread between the null
            ' check and Invoke cannot make the call land on Nothing.
            Dim handler As ChangeCallback = _frameHandlers
            If handler IsNot Nothing Then
                handler.Invoke(index, value, channel)
            End If
        End Sub

        Friend Sub RaiseStatusChanged(ByVal state As Boolean)
            Dim handler As StatusHandler = _statusHandlers
            If handler IsNot Nothing Then
                ' CByte turns True into 255 and False into 0, so handlers see 255 for open and 0
                ' for closed.
                handler.Invoke(CByte(state))
            End If
        End Sub

        ''' <summary>
        ''' 128 rows by 3 columns; the row is the device index 0 to 127, and MonitorHandler keeps
        ''' the last known value of each index in column 0.
        ''' </summary>
        Friend StateTable(128 - 1, 3 - 1) As Byte
        Public Buffers(3 - 1) As Byte
        Public Flags(3 - 1) As Boolean
        Friend IsOpen As Boolean
        Private _frameHandlers As ChangeCallback
        Private _statusHandlers As StatusHandler
        Public MustOverride Function GetBaudRates() As Object()
        Public Overridable Sub WriteValue(ByVal index As Byte, ByVal value As Byte, Optional ByVal channel As Byte = CByte(0))
            __n773633e284780ee19adee8cc(index, value, channel)
        End Sub

        ''' <summary>
        ''' WriteValue under its hidden name; some drivers override this one instead. A driver
        ''' overrides one of the two.
        ''' </summary>
        Public Overridable Sub __n773633e284780ee19adee8cc(ByVal index As Byte, ByVal value As Byte, Optional ByVal channel As Byte = CByte(0))
            WriteValue(index, value, channel)
        End Sub

        Public Delegate Sub StatusHandler(ByVal state As Byte)
        Public Delegate Sub ChangeCallback(ByVal index As Byte, ByVal value As Byte, ByVal channel As Byte)
    End Class

    ''' <summary>
    ''' Driver for a device addressed by one-byte indices over a serial line: it polls on a
    ''' background thread, queues writes and reports changes through the base handlers.
    ''' </summary>
    Private NotInheritable Class MonitorHandler
        Inherits DeviceDriverBase

        Public Overrides Function GetBaudRates() As Object()
            ' Baud rates offered to callers, highest first; Open2 itself accepts any nonzero rate.
            Return New Object() {9600, 4800, 2400}
        End Function

        ''' <summary>
        ''' Open sequence: set framing, probe the port (which opens and closes it), open again for
        ''' the session, send the {255, 0} start frame, then mark open, raise the status event and
        ''' start the poller. If IsOpen is already set, no branch runs and the function returns the
        ''' default False.
        ''' </summary>
        Public Overrides Function Open2(ByVal portName As String, ByVal baudRate As Integer) As Boolean
            If Interlocked.Read(Me.IsOpen) = 0 Then
                ' Framing is fixed at 8 data bits, no parity and one stop bit, with no handshake
                ' and RTS and DTR held low; these settings stay on the port across ProbePort's
                ' open and close.
                Me.ComPort.Parity = Parity.None
                Me.ComPort.DataBits = 8
                Me.ComPort.StopBits = StopBits.One
                Me.ComPort.Handshake = Handshake.None
                Me.ComPort.RtsEnable = False
                Me.ComPort.DtrEnable = False

                ' An empty port name or a zero rate fails here without touching the port; And
                ' evaluates both tests.
                If portName <> "" And baudRate <> 0 Then


                    If (Me.ProbePort(portName, baudRate)) Then
                        Me.ComPort.Open()

                        ' The start frame {255, 0} has the same shape SendDirect builds for index
                        ' 127 with value 0.
                        Me._frameCodec.LogReceivedBytes(New Byte() {255, 0})
                        Me.ComPort.Write(New Byte() {255, 0}, 0, 2)

                        Me.IsOpen = True


                        Me.RaiseStatusChanged(True)
                        Me._readerThread = New Thread(New ThreadStart(AddressOf Me.RunPollLoop))
                        ' IsBackground lets the process exit while the poller still runs; Close2
                        ' is what stops it in order.
                        Me._readerThread.IsBackground = True
                        ' Clearing _stopRequested before Start keeps a stop flag left by an
                        ' earlier Close2 from ending the new loop at once.
                        Me._stopRequested = False
                        Me._readerThread.Start()
                        Me.IsOpen = True
                        Return True
                    Else
                        Me.IsOpen = False
                        Return False
                    End If
                Else
                    Me.IsOpen = False
                    Return False
                End If
            End If
        End Function

        Public Overrides Sub Close2()

            ' Compares with -1 because the Boolean IsOpen reads through Interlocked.Read as -1
            ' when True.
            If Interlocked.Read(Me.IsOpen) = -1 Then
                Me.IsOpen = False
                Me.RaiseStatusChanged(False)
                Me._stopRequested = True
                ' Waits 1 ms at a time until RunPollLoop clears _readerRunning, so the port is not
                ' closed under a read or write the poller is still doing.
                While Interlocked.Read(Me._readerRunning) = -1
                    Thread.Sleep(1)
                End While
                ' Close errors are swallowed; IsOpen is already False, so the driver counts as
                ' closed whatever the port reports.
                Try
                    Me.ComPort.Close()
                Catch ex As Exception

                End Try
                Me.IsOpen = False
            End If
        End Sub

        ''' <summary>
        ''' Checks that something answers at this port and rate: open, send {127, 0}, read one byte
        ''' within the 1000 ms ReadTimeout, then close. A failure to open, write or read returns
        ''' False.
        ''' </summary>
        Public Function ProbePort(ByVal portName As String, ByVal baudRate As Integer) As Boolean
            Dim boxStatus(0 To 1) As Byte
            Dim returnCharArray(0) As Byte
            Dim boxNo As Byte
            boxStatus(0) = CByte(127)
            boxStatus(1) = 0
            Me.ComPort.PortName = portName
            Me.ComPort.BaudRate = baudRate
            Me.ComPort.ReadTimeout = 1000
            Me.ComPort.WriteTimeout = 1000
            Try
                Me.ComPort.Open()
            Catch ex As Exception

                Return False
            End Try
            Try
                ' Stale bytes are dropped so that the single byte read next is the reply to this
                ' frame.
                Me.ComPort.DiscardInBuffer()
                Me.ComPort.DiscardOutBuffer()
                Me._frameCodec.LogReceivedBytes(boxStatus)
                Me.ComPort.Write(boxStatus, 0, 2)

                System.Threading.Thread.Sleep(1)

                ' Read blocks up to ReadTimeout; with no reply it throws TimeoutException, which
                ' the catch turns into False after closing the port.
                Me.ComPort.Read(returnCharArray, 0, 1)
                Me._frameCodec.LogReceivedPacket(returnCharArray)
                ' Masking with 128 keeps only the top bit, so boxNo is always 0 or 128 and the
                ' test below passes for any reply byte; a reply of 200 gives 128 and a reply of 5
                ' gives 0.
                boxNo = CByte(returnCharArray(0) And 128)
            Catch ex As Exception
                Me.ComPort.Close()
                Return False
            End Try

            Me.ComPort.Close()

            If boxNo = 0 Or boxNo = 128 Then Return True
            Return False
        End Function

        ''' <summary>
        ''' Poll thread body. Each pass sends queued writes before every poll, polls indices 0 to
        ''' 111 in order and then index 127, so indices 112 to 126 are not polled. It repeats until
        ''' _stopRequested is True, which Interlocked.Read sees as -1.
        ''' </summary>
        Private Sub RunPollLoop()

            Dim value As Byte

            Me._readerRunning = True

            Dim byteValue As Byte

            Do

                Dim rxData As Byte()


                For currentIDX As Byte = 0 To 111

                    ' The stop flag is checked before each index, so Close2 waits for at most the
                    ' current poll (up to its 1000 ms reply timeout) plus any queued writes.
                    If Interlocked.Read(Me._stopRequested) <> 0 Then Exit Do

                    'Main inputs
                    SyncLock _pendingWrites
                        ' Writes queued by WriteValue are sent between polls under the queue lock
                        ' that WriteValue also takes, so callers and the poller never use the
                        ' Queue at the same time.
                        While _pendingWrites.Count <> 0
                            rxData = _pendingWrites.Dequeue
                            Me.SendDirect(rxData(0), rxData(1))

                        End While
                    End SyncLock

                    ' _syncLock wraps SendCommand's write-then-read exchange; a failed or
                    ' timed-out poll leaves value at 0.
                    SyncLock _syncLock
                        SendCommand(currentIDX, value)
                    End SyncLock

                    ' Exchange stores the reply and returns the previous entry. Example: the table
                    ' holds 10 and the reply is 12, so byteValue is 10 and the frame event fires
                    ' with (index, 12, 0); a later reply of 12 fires nothing.
                    byteValue = Interlocked.Exchange(StateTable(currentIDX, 0), value)

                    ' A poll that times out stores 0, so an entry that was nonzero is reported as
                    ' a change to 0.
                    If byteValue <> value Then

                        Me.RaiseFrameReceived(currentIDX, value, 0)
                    End If




                    ' Sleeps 1 ms between indices, so a full pass of 113 polls takes at least
                    ' about 113 ms plus reply times.
                    System.Threading.Thread.Sleep(1)

                Next

                SyncLock _syncLock
                    ' Index 127 is polled once per pass, after the sweep of 0 to 111, with the
                    ' same compare-and-notify step.
                    SendCommand(127, value)
                End SyncLock

                byteValue = Interlocked.Exchange(StateTable(127, 0), value)

                If byteValue <> value Then

                    Me.RaiseFrameReceived(127, value, 0)
                End If


                System.Threading.Thread.Sleep(1)

            Loop While Interlocked.Read(Me._stopRequested) <> -1

            ' Reached through the loop condition and through Exit Do alike; clearing the flag
            ' releases Close2's wait.
            Me._readerRunning = False
        End Sub
        ''' <summary>
        ''' Sends {command, 0} and returns True with value set to the single reply byte, or False
        ''' with value 0 on a write error, a read error or no byte within 1000 ms.
        ''' </summary>
        Private Function SendCommand(ByVal command As Byte, ByRef value As Byte) As Boolean 'Return as True if we get a response from the PCA.
            Dim data(1) As Byte
            Dim returnData(0) As Byte
            Dim timeoutPeriod As Integer = 1000
            Dim timeoutTime As DateTime
            data(0) = command
            data(1) = 0

            Try
                Me._frameCodec.LogReceivedBytes(data)
                Me.ComPort.Write(data, 0, 2)
                timeoutTime = Now.AddMilliseconds(timeoutPeriod)
                ' This wait spins without sleeping, checking BytesToRead against a deadline taken
                ' from Now.
                While Me.ComPort.BytesToRead < 1
                    If Now > timeoutTime Then
                        value = 0
                        Return False
                    End If
                End While
                Me.ComPort.Read(returnData, 0, 1)
                Me._frameCodec.LogReceivedPacket(returnData)
                value = returnData(0)
            Catch ex As Exception
                value = 0
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Only channel 0 is handled, and index must be 0 to 127 to fit StateTable's rows. The
        ''' table is updated at once and the pair is queued only when the value changed, so
        ''' repeating a value sends nothing. Example: entry 10, then WriteValue(5, 200) queues {5,
        ''' 200}; the poller sends {133, 200}, and a later poll reply of 200 matches the table and
        ''' raises no event.
        ''' </summary>
        Public Overrides Sub WriteValue(ByVal index As Byte, ByVal value As Byte, Optional ByVal channel As Byte = CByte(0))
            If channel = 0 Then
                Dim byteValue As Byte = Interlocked.Exchange(StateTable(index, 0), value)
                If byteValue <> value Then
                    SyncLock Me._pendingWrites
                        Me._pendingWrites.Enqueue(New Byte() {index, value})
                    End SyncLock
                End If
            End If


        End Sub
        ''' <summary>
        ''' Builds a write frame {index + 128, value}. Adding 128 sets the top bit, which sets it
        ''' apart from the poll frames 0 to 127 that SendCommand sends; index 5 becomes 133. Write
        ''' errors are swallowed, and the pair is not queued again.
        ''' </summary>
        Private Sub SendDirect(ByVal index As Byte, ByVal value As Byte)
            Dim vArray(1) As Byte
            vArray(0) = CByte(index + 128)
            vArray(1) = value
            Try
                Me._frameCodec.LogReceivedBytes(vArray)
                Me.ComPort.Write(vArray, 0, 2)


            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' One SerialPort serves both the probe and the open session; settings made by Open2 and
        ''' ProbePort stay on it between the two.
        ''' </summary>
        Private WithEvents ComPort As New SerialPort
        Private _readerThread As Thread
        Private _stopRequested, _readerRunning As Boolean
        Private _syncLock As New Object
        ''' <summary>
        ''' Pairs of {index, value} filled by WriteValue on caller threads and drained by
        ''' RunPollLoop; both sides lock on the queue itself.
        ''' </summary>
        Private _pendingWrites As New Queue(Of Byte())
        ''' <summary>
        ''' Receives every frame sent, through LogReceivedBytes, and every reply byte read, through
        ''' LogReceivedPacket.
        ''' </summary>
        Private _frameCodec As New LogCore.ReceiveLogger

    End Class

    Partial Friend NotInheritable Class BelrebexDevice
        ''' <summary>
        ''' Each Shared field holds one combined invocation list. The Add and Remove pairs below
        ''' replace it with the result of Combine or Remove, and because the fields are Shared, a
        ''' subscription is seen by every user of the class.
        ''' </summary>
        Private Shared _ieHandlers As ConnectHandler
        Private Shared _irHandlers As PairNotifier
        Private Shared _jgHandlers As AddressChangedCallback
        Private Shared _ixHandlers As ExchangeCallback
        Private Shared _ivHandlers As ErrorHandler
        Private Shared _iiHandlers As DataHandler
        Private Shared _jcHandlers As ErrorHandler2
        Private Shared _flagsASetter As CompleteHandler
        Private Shared _flagsBSetter As FlagsBSetter
        Private Shared _idHandlers As RankChangedHandler
        Private Shared _balanceSetter As BalanceSetter
        Private Shared _balanceNotifier As BalanceNotifier
        Private Shared _jhHandlers As LabelCallback
        Private Shared _hyHandlers As IntValueCallback
        Private Shared _ioHandlers As ChannelOpenedHandler
        Private Shared _icHandlers As RunningChangedHandler
        Private Shared _iwHandlers As CompletedCallback
        Private Shared _ihHandlers As LayoutAHandler
        Private Shared _ilHandlers As BlockHandler
        Private Shared _izHandlers As PageHandler
        Private Shared _abortedNotifier As AbortedNotifier
        Private Shared _ijHandlers As ItemHandler
        Private Shared _jmHandlers As LoadedChangedHandler
        Private Shared _jpHandlers As LockCallback
        Private Shared _enabledChangedHandler As AlarmHandler
        Private Shared _jeHandlers As EventHandlerJe
        Private Shared _iuStates As ChannelState
        Private Shared _iqStates As NameChangedHandler
        Private Shared _iaStates As ReloadedHandler
        Private Shared _clearedHandler As ClearedHandler
        Private Shared _countChangedHandler As CountChangedHandler
        Private Shared _jlStates As SessionState
        Private Shared _hzStates As LoadedHandler
        Private Shared _jkStates As EnabledChangedCallback
        Private Shared _initializedHandler As AbortCallback
        Private Shared _iyStates As StartCallback
        ''' <summary>
        ''' Indices 0 to 9999; elements start at DecoderSettings' default until assigned.
        ''' </summary>
        Private Shared _rows As DecoderSettings() = New DecoderSettings(10000 - 1) {}
        ''' <summary>
        ''' Indices 0 to 255, all 0 until filled.
        ''' </summary>
        Private Shared _lookupTable As Integer() = New Integer(256 - 1) {}
        ''' <summary>
        ''' Indices 0 to 1000; each element starts as Nothing, and a List must be created in a slot
        ''' before it is used.
        ''' </summary>
        Private Shared _channelLists As List(Of Integer)() = New List(Of Integer)(1001 - 1) {}
        ''' <summary>
        ''' Same 0 to 1000 range as _channelLists, and likewise starts with Nothing in every slot.
        ''' </summary>
        Private Shared _channelNames As List(Of String)() = New List(Of String)(1001 - 1) {}
        ''' <summary>
        ''' Same 0 to 1000 range as the two list arrays, all 0 at start.
        ''' </summary>
        Private Shared _channelCounts As Integer() = New Integer(1001 - 1) {}
        Private Shared _dataSet As SYNOLIA.BELREBEXDataDataSet = New SYNOLIA.BELREBEXDataDataSet
        Private Shared _store As DataStore = New DataStore
        Private Shared _currentIndex As Integer
        Private Shared _currentCount As Integer
        ''' <summary>
        ''' Indices 0 to 9999, the same size as _rows; all False at start.
        ''' </summary>
        Private Shared _activeFlags As Boolean() = New Boolean(10000 - 1) {}
        Private Shared _isRunning As Boolean
        Private Shared _isLoaded As Boolean
        Private Shared _isReady As Boolean
        Private Shared _isConnected As Boolean
        Private Shared _isBusy As Boolean
        Private Shared _isDirty As Boolean

        ''' <summary>
        ''' On a Shared method, Synchronized locks on the class's Type object, so every Add and
        ''' Remove call below is serialised against all the others, whichever list it changes.
        ''' </summary>
        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddConnectHandler(ByVal handler As ConnectHandler)
            _ieHandlers = CType([Delegate].Combine(_ieHandlers, handler), ConnectHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveConnectHandler(ByVal handler As ConnectHandler)
            _ieHandlers = CType([Delegate].Remove(_ieHandlers, handler), ConnectHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddReadHandler(ByVal handler As PairNotifier)
            _irHandlers = CType([Delegate].Combine(_irHandlers, handler), PairNotifier)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveReadHandler(ByVal handler As PairNotifier)
            _irHandlers = CType([Delegate].Remove(_irHandlers, handler), PairNotifier)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddWriteHandler(ByVal handler As AddressChangedCallback)
            _jgHandlers = CType([Delegate].Combine(_jgHandlers, handler), AddressChangedCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveWriteHandler(ByVal handler As AddressChangedCallback)
            _jgHandlers = CType([Delegate].Remove(_jgHandlers, handler), AddressChangedCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddResetHandler(ByVal handler As ExchangeCallback)
            _ixHandlers = CType([Delegate].Combine(_ixHandlers, handler), ExchangeCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveResetHandler(ByVal handler As ExchangeCallback)
            _ixHandlers = CType([Delegate].Remove(_ixHandlers, handler), ExchangeCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddErrorHandler(ByVal handler As ErrorHandler)
            _ivHandlers = CType([Delegate].Combine(_ivHandlers, handler), ErrorHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveErrorHandler(ByVal handler As ErrorHandler)
            _ivHandlers = CType([Delegate].Remove(_ivHandlers, handler), ErrorHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddTimeoutHandler(ByVal handler As DataHandler)
            _iiHandlers = CType([Delegate].Combine(_iiHandlers, handler), DataHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveTimeoutHandler(ByVal handler As DataHandler)
            _iiHandlers = CType([Delegate].Remove(_iiHandlers, handler), DataHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddProgressHandler(ByVal handler As ErrorHandler2)
            _jcHandlers = CType([Delegate].Combine(_jcHandlers, handler), ErrorHandler2)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveProgressHandler(ByVal handler As ErrorHandler2)
            _jcHandlers = CType([Delegate].Remove(_jcHandlers, handler), ErrorHandler2)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddCompleteHandler(ByVal handler As CompleteHandler)
            _flagsASetter = CType([Delegate].Combine(_flagsASetter, handler), CompleteHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveCompleteHandler(ByVal handler As CompleteHandler)
            _flagsASetter = CType([Delegate].Remove(_flagsASetter, handler), CompleteHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddRecordHandler(ByVal handler As FlagsBSetter)
            _flagsBSetter = CType([Delegate].Combine(_flagsBSetter, handler), FlagsBSetter)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveRecordHandler(ByVal handler As FlagsBSetter)
            _flagsBSetter = CType([Delegate].Remove(_flagsBSetter, handler), FlagsBSetter)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddDeviceHandler(ByVal handler As RankChangedHandler)
            _idHandlers = CType([Delegate].Combine(_idHandlers, handler), RankChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveDeviceHandler(ByVal handler As RankChangedHandler)
            _idHandlers = CType([Delegate].Remove(_idHandlers, handler), RankChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddStatusHandlerIg(ByVal handler As BalanceSetter)
            _balanceSetter = CType([Delegate].Combine(_balanceSetter, handler), BalanceSetter)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveStatusHandlerIg(ByVal handler As BalanceSetter)
            _balanceSetter = CType([Delegate].Remove(_balanceSetter, handler), BalanceSetter)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddChannelHandler(ByVal handler As BalanceNotifier)
            _balanceNotifier = CType([Delegate].Combine(_balanceNotifier, handler), BalanceNotifier)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveChannelHandler(ByVal handler As BalanceNotifier)
            _balanceNotifier = CType([Delegate].Remove(_balanceNotifier, handler), BalanceNotifier)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddValueHandler(ByVal handler As LabelCallback)
            _jhHandlers = CType([Delegate].Combine(_jhHandlers, handler), LabelCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveValueHandler(ByVal handler As LabelCallback)
            _jhHandlers = CType([Delegate].Remove(_jhHandlers, handler), LabelCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddLevelHandler(ByVal handler As IntValueCallback)
            _hyHandlers = CType([Delegate].Combine(_hyHandlers, handler), IntValueCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveLevelHandler(ByVal handler As IntValueCallback)
            _hyHandlers = CType([Delegate].Remove(_hyHandlers, handler), IntValueCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddModeHandler(ByVal handler As ChannelOpenedHandler)
            _ioHandlers = CType([Delegate].Combine(_ioHandlers, handler), ChannelOpenedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveModeHandler(ByVal handler As ChannelOpenedHandler)
            _ioHandlers = CType([Delegate].Remove(_ioHandlers, handler), ChannelOpenedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddCountHandler(ByVal handler As RunningChangedHandler)
            _icHandlers = CType([Delegate].Combine(_icHandlers, handler), RunningChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveCountHandler(ByVal handler As RunningChangedHandler)
            _icHandlers = CType([Delegate].Remove(_icHandlers, handler), RunningChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddFlagHandler(ByVal handler As CompletedCallback)
            _iwHandlers = CType([Delegate].Combine(_iwHandlers, handler), CompletedCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveFlagHandler(ByVal handler As CompletedCallback)
            _iwHandlers = CType([Delegate].Remove(_iwHandlers, handler), CompletedCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddParamHandler(ByVal handler As LayoutAHandler)
            _ihHandlers = CType([Delegate].Combine(_ihHandlers, handler), LayoutAHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveParamHandler(ByVal handler As LayoutAHandler)
            _ihHandlers = CType([Delegate].Remove(_ihHandlers, handler), LayoutAHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddBlockHandler(ByVal handler As BlockHandler)
            _ilHandlers = CType([Delegate].Combine(_ilHandlers, handler), BlockHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveBlockHandler(ByVal handler As BlockHandler)
            _ilHandlers = CType([Delegate].Remove(_ilHandlers, handler), BlockHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddPageHandler(ByVal handler As PageHandler)
            _izHandlers = CType([Delegate].Combine(_izHandlers, handler), PageHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemovePageHandler(ByVal handler As PageHandler)
            _izHandlers = CType([Delegate].Remove(_izHandlers, handler), PageHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddSlotHandler(ByVal handler As AbortedNotifier)
            _abortedNotifier = CType([Delegate].Combine(_abortedNotifier, handler), AbortedNotifier)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveSlotHandler(ByVal handler As AbortedNotifier)
            _abortedNotifier = CType([Delegate].Remove(_abortedNotifier, handler), AbortedNotifier)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddItemHandler(ByVal handler As ItemHandler)
            _ijHandlers = CType([Delegate].Combine(_ijHandlers, handler), ItemHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveItemHandler(ByVal handler As ItemHandler)
            _ijHandlers = CType([Delegate].Remove(_ijHandlers, handler), ItemHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddResultHandler(ByVal handler As LoadedChangedHandler)
            _jmHandlers = CType([Delegate].Combine(_jmHandlers, handler), LoadedChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveResultHandler(ByVal handler As LoadedChangedHandler)
            _jmHandlers = CType([Delegate].Remove(_jmHandlers, handler), LoadedChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddSessionHandler(ByVal handler As LockCallback)
            _jpHandlers = CType([Delegate].Combine(_jpHandlers, handler), LockCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveSessionHandler(ByVal handler As LockCallback)
            _jpHandlers = CType([Delegate].Remove(_jpHandlers, handler), LockCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddAlarmHandler(ByVal handler As AlarmHandler)
            _enabledChangedHandler = CType([Delegate].Combine(_enabledChangedHandler, handler), AlarmHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveAlarmHandler(ByVal handler As AlarmHandler)
            _enabledChangedHandler = CType([Delegate].Remove(_enabledChangedHandler, handler), AlarmHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddEventHandlerJe(ByVal handler As EventHandlerJe)
            _jeHandlers = CType([Delegate].Combine(_jeHandlers, handler), EventHandlerJe)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveEventHandlerJe(ByVal handler As EventHandlerJe)
            _jeHandlers = CType([Delegate].Remove(_jeHandlers, handler), EventHandlerJe)
        End Sub

    End Class

End Module
