' Two serial-port drivers built on DeviceDriverBase keep a copy of device registers in StateTable
' and call RaiseFrameReceived when a stored value changes. Each one first runs ProbeDevice, which
' opens the port, sends a read of 0x7F and closes it again; Open2 then reopens the port, sends
' start-up frames and starts a worker thread. The wire protocol uses two-byte frames: [address, 0]
' reads a register, [address + 0x80, value] writes one, and [0xFE, channel] selects a channel,
' which _lastChannel caches. ChannelOneHandler polls every register from its thread and sends
' queued writes between reads, while LegacySerialDriver's thread only receives packets the device
' pushes. Close2 sets the stop flag and waits for the thread to exit before it sends closing
' frames.
Imports System.IO.Ports
Imports System.Threading

Partial Friend Module DeviceProtocol

  Partial Friend NotInheritable Class AlertRule

    Friend Structure PageSlot
      Public Mode As Byte
      Public Level As Byte
      Public Gain As Byte
      Public Offset As Byte
      Public Speed As Byte
      Public Trim As Byte
      Public Reserved As Byte
      Public Checksum As Byte
    End Structure

    Friend Structure CountedValue
      Public Count As Integer
      Public Flags As Byte
    End Structure

    Friend Structure Coordinate
      Public X As Integer
      Public Y As Integer
    End Structure

  End Class

  Private NotInheritable Class ChannelOneHandler : Inherits DeviceDriverBase
    ''' <summary>
    ''' One port per driver instance; ProbeDevice closes it on every path after opening it, so Open2
    ''' can open it again.
    ''' </summary>
    Dim WithEvents ComPort As New IO.Ports.SerialPort
    Dim _pollThread As Thread
    Dim _stopRequested, _threadRunning As Boolean
    Dim _syncLock As New Object
    ''' <summary>
    ''' Channel last selected on the wire, so a 0xFE select frame goes out only when the target
    ''' channel changes.
    ''' </summary>
    Dim _lastChannel As Byte = 0
    ''' <summary>
    ''' Entries are {address, value, channel} arrays, added by WriteValue on caller threads and
    ''' taken by PollLoop; both sides lock on the queue itself.
    ''' </summary>
    Dim _pendingWrites As New Queue(Of Byte())


    Dim _trafficLog As LogCore.ReceiveLogger = New LogCore.ReceiveLogger
    Public Overrides Function GetBaudRates() As Object()
      GetBaudRates = {115200, 57600, 38400, 28800, 19200, 14400, 9600, 4800, 2400}
    End Function
    Public Overrides Function Open2(ByVal portName As String, ByVal baudRate As Integer) As Boolean
      ' When the driver is already open nothing is reconfigured and the current state is returned.
      If Interlocked.Read(IsOpen) = 0 Then
        ComPort.Parity = Parity.None
        ComPort.DataBits = 8
        ComPort.StopBits = StopBits.One
        ComPort.Handshake = Handshake.None
        ComPort.RtsEnable = False
        ComPort.DtrEnable = False
        ' An empty port name or a zero baud rate leaves the driver closed.
        If portName <> String.Empty And baudRate <> 0 Then
          If ProbeDevice(portName, baudRate) = True Then
            'Initialise device
            ComPort.Open()

            ' The init frame is sent after the probe has closed the port and before the poll
            ' thread exists, so nothing else uses the port yet.
            _trafficLog.LogReceivedBytes(New Byte() {255, 0})
            ComPort.Write(New Byte() {255, 0}, 0, 2)

            Interlocked.Exchange(IsOpen, True)
            RaiseStatusChanged(True)
            'Create the thread object, 
            _pollThread = New Thread(AddressOf PollLoop)
            _pollThread.IsBackground = True
            ' The stop flag left set by an earlier Close2 is cleared before Start, otherwise
            ' PollLoop would exit on its first check.
            Interlocked.Exchange(_stopRequested, False)
            'And start the thread
            _pollThread.Start()
          Else
            Interlocked.Exchange(IsOpen, False)
          End If
        Else
          Interlocked.Exchange(IsOpen, False)
        End If
      End If

      ' The result mirrors IsOpen, so a second call on an open driver returns True without
      ' reopening.
      Open2 = (Interlocked.Read(IsOpen) <> 0)

    End Function
    Public Overrides Sub Close2()

      ' The code treats -1 as the set value of IsOpen, so this runs only on an open driver.
      If Interlocked.Read(IsOpen) = -1 Then

        Interlocked.Exchange(IsOpen, False)
        RaiseStatusChanged(False)

        ' PollLoop clears _threadRunning on exit; spinning here keeps its reads and queued writes
        ' off the port before the closing frame is sent.
        Interlocked.Exchange(_stopRequested, True)
        'Wait for the acquisition thread to exit
        While Interlocked.Read(_threadRunning) <> 0
          Thread.Sleep(1)
        End While

        _pollThread = Nothing

        Try
          ' Write errors are swallowed so the port is still closed below.
          _trafficLog.LogReceivedBytes(New Byte() {&H7E, 0})
          ComPort.Write(New Byte() {&H7E, 0}, 0, 2)
        Catch ex As Exception

        End Try

        ' After a reopen, channel 0 needs no select frame and any other channel gets one on first
        ' use.
        Interlocked.Exchange(_lastChannel, 0)
        Try
          ComPort.Close()
        Catch ex As Exception

        End Try

      End If

    End Sub

    ''' <summary>
    ''' Any byte that arrives within the 1000 ms read timeout passes, because masking with &amp;H80
    ''' leaves only 0 or 128; a timeout or write error lands in the Catch, which closes the port and
    ''' returns False.
    ''' </summary>
    Public Function ProbeDevice(ByVal portName As String, ByVal baudRate As Integer) As Boolean
      Dim request(1) As Byte
      Dim reply(0) As Byte
      request(0) = &H7F
      request(1) = 0
      ComPort.PortName = portName
      ComPort.BaudRate = baudRate
      ComPort.ReadTimeout = 1000
      ComPort.WriteTimeout = 1000
      Dim status As Byte
      Try
        ComPort.Open()
      Catch ex As Exception
        'If no device detected abort attempts
        Return False
      End Try

      Try
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()

        _trafficLog.LogReceivedBytes(request)
        ComPort.Write(request, 0, 2)
        Thread.Sleep(1)
        ComPort.Read(reply, 0, 1)
        _trafficLog.LogReceivedPacket(reply)

        status = reply(0) And &H80
      Catch ex As Exception
        ComPort.Close()
        Return False
      End Try


      ComPort.Close()
      If status = 0 Or status = 128 Then
        Return True
      Else
        Return False

      End If

    End Function
    ''' <summary>
    ''' Each pass reads addresses 0 to 111 on every channel 0 to 2 whose Flags entry is set, then
    ''' reads 0x7F on channel 0; the stop flag is checked before every address and ends the whole
    ''' loop.
    ''' </summary>
    Private Sub PollLoop()
      Dim value As Byte
      Interlocked.Exchange(_threadRunning, True)
      Do
        For channel As Byte = 0 To 2
          If Flags(channel) Then

            For address As Byte = 0 To 111
              'Terminate thread if requested
              If Interlocked.Read(_stopRequested) Then Exit Do
              Dim pending() As Byte = Nothing
              ' Queued writes are flushed before each read, so a write waits for at most one read,
              ' up to its 1000 ms timeout.
              While TryDequeueWrite(pending)
                SendChannel(pending(0), pending(1), pending(2))
              End While

              SyncLock _syncLock

                If ReadChannel(address, value, channel) = True Then
                  ' Exchange stores the new value and returns the old one. If the table holds 5
                  ' and the read returns 5, no event is raised; if it returns 6, 6 is stored and
                  ' the event fires.
                  If Interlocked.Exchange(StateTable(address, channel), value) <> value Then
                    RaiseFrameReceived(address, value, channel)
                  End If
                End If

              End SyncLock

              Thread.Sleep(1)

            Next

            SyncLock _syncLock

              ' Always read on channel 0, so after a pass over channel 1 or 2 this read first
              ' sends a select back to channel 0.
              If ReadChannel(&H7F, value, 0) = True Then
                If Interlocked.Exchange(StateTable(&H7F, 0), value) <> value Then
                  RaiseFrameReceived(&H7F, value, 0)
                End If
              End If

            End SyncLock

          End If
        Next
      Loop Until Interlocked.Read(_stopRequested) = -1

      Interlocked.Exchange(_threadRunning, False)
    End Sub
    ''' <summary>
    ''' If Flags(channel) is False nothing is sent and the function returns its default False with
    ''' value untouched. Otherwise it selects the channel if needed, sends [address, 0] and spins
    ''' without sleeping until one byte arrives or 1000 ms pass.
    ''' </summary>
    Private Function ReadChannel(ByVal address As Byte, ByRef value As Byte, ByVal channel As Byte) As Boolean
      Dim request(1) As Byte
      Dim reply(0) As Byte
      Dim selectCommand(1) As Byte
      Dim deadline As DateTime
      Dim timeoutMs As Integer = 1000
      request(0) = address
      request(1) = 0


      If Flags(channel) = True Then


        Try
          ' The cache is updated before the select frame is written.
          If Interlocked.Exchange(_lastChannel, channel) <> channel Then
            selectCommand(0) = &HFE
            selectCommand(1) = channel
            _trafficLog.LogReceivedBytes(selectCommand)
            ComPort.Write(selectCommand, 0, 2)
          End If


          _trafficLog.LogReceivedBytes(request)
          ComPort.Write(request, 0, 2)
          deadline = Now.AddMilliseconds(timeoutMs)
          While ComPort.BytesToRead < 1
            If Now > deadline Then
              value = 0
              Return False
            End If
          End While
          ComPort.Read(reply, 0, 1)
          _trafficLog.LogReceivedPacket(reply)
          value = reply(0)
        Catch ex As Exception
          value = 0
          Return False
        End Try

        Return True
      End If
    End Function

    Public Overrides Sub WriteValue(ByVal address As Byte, ByVal value As Byte, Optional ByVal channel As Byte = 0)
      ' StateTable is updated at once and only a changed value is queued. A value equal to the
      ' stored one is never sent, and reading it back later raises no event.
      If Interlocked.Exchange(StateTable(address, channel), value) <> value Then
        SyncLock _pendingWrites
          _pendingWrites.Enqueue(New Byte() {address, value, channel})
        End SyncLock
      End If
    End Sub


    Private Function TryDequeueWrite(ByRef pending() As Byte) As Boolean
      SyncLock _pendingWrites
        If _pendingWrites.Count = 0 Then Return False
        pending = _pendingWrites.Dequeue
        Return True
      End SyncLock
    End Function

    Private Sub SendChannel(ByVal address As Byte, ByVal value As Byte, ByVal channel As Byte)
      Dim command(1) As Byte
      Dim selectCommand(1) As Byte

      ' Setting the top bit marks a write, so address 0x10 goes out as 0x90.
      command(0) = (address + &H80)
      command(1) = value
      If Flags(channel) = True Then

        Try
          ' Writing register 0x7E switches the channel on the device itself, so no select frame is
          ' sent and the cache takes the low two bits of value: 0x06 gives channel 2.
          If address = &H7E Then
            Interlocked.Exchange(_lastChannel, (value And &H3))
          Else
            If Interlocked.Exchange(_lastChannel, channel) <> channel Then
              selectCommand(0) = &HFE
              selectCommand(1) = channel
              _trafficLog.LogReceivedBytes(selectCommand)
              ComPort.Write(selectCommand, 0, 2)
            End If
          End If

          _trafficLog.LogReceivedBytes(command)
          ComPort.Write(command, 0, 2)

        Catch ex As Exception
        End Try
      End If
    End Sub

  End Class

  Partial Private NotInheritable Class LegacySerialDriver
    Inherits DeviceDriverBase

    Dim WithEvents ComPort As New IO.Ports.SerialPort
    Dim _trafficLog As LogCore.ReceiveLogger = New LogCore.ReceiveLogger
    Dim _pinMapper As BitOps = New BitOps
    Dim _lastChannel As Byte = 0
    Dim _syncLock As New Object
    ''' <summary>
    ''' WriteValue hands SendFrame calls to this queue instead of writing to the port on the
    ''' caller's thread.
    ''' </summary>
    Dim _uiDispatcher As ContextDispatch.ContextDispatchQueue = New ContextDispatch.ContextDispatchQueue
    Public Overrides Function GetBaudRates() As Object()
      GetBaudRates = {57600, 38400, 19200, 9600}
    End Function

    Private _pollThread As Thread
    Private _stopRequested As Boolean
    Private _threadRunning As Boolean

    Public Overrides Function Open2(ByVal portName As String, ByVal baudRate As Integer) As Boolean
      If Interlocked.Read(IsOpen) = 0 Then

        ComPort.Parity = Parity.None
        ComPort.DataBits = 8
        ComPort.StopBits = StopBits.One
        ComPort.Handshake = Handshake.None
        ComPort.RtsEnable = True


        If portName <> String.Empty And baudRate <> 0 Then

          If ProbeDevice(portName, baudRate) = True Then

            ComPort.Open()

            _trafficLog.LogReceivedBytes(New Byte() {&HFF, 0})
            ComPort.Write(New Byte() {&HFF, 0}, 0, 2)

            ' As WriteValue fills it, FirstByte is the channel, SecondByte the register and
            ' ThirdByte the value.
            Dim frame As FrameCommand

            ' Writes 0x50 to register 0x7E, sent as [0xFE, 0x50]; the cached channel becomes 0x50
            ' And 1 = 0, and any reply is discarded.
            frame.SecondByte = &H7E 'register byte
            frame.ThirdByte = &H50
            frame.FirstByte = 0
            SendFrame(frame)
            ComPort.DiscardInBuffer()


            Interlocked.Exchange(IsOpen, True)
            RaiseStatusChanged(True)
            ' This second 0x7E write, 0x90, goes out after IsOpen is set; its low bit also leaves
            ' the cached channel at 0.
            frame.ThirdByte = &H90
            SendFrame(frame)

            Interlocked.Exchange(IsOpen, True)

            'Create the thread object, 
            _pollThread = New Thread(AddressOf PollLoop)
            'And start the thread
            'Set the synchronisation flag
            Interlocked.Exchange(_stopRequested, False)
            ' Unlike in ChannelOneHandler, the thread is not a background thread.
            _pollThread.Start()

          Else
            Interlocked.Exchange(IsOpen, False)
            ' Exit Function leaves the default False as the result.
            Exit Function
          End If
        Else
          Interlocked.Exchange(IsOpen, False)
          Exit Function
        End If

      End If
      Return (Interlocked.Read(IsOpen) <> 0)
    End Function
    Public Overrides Sub Close2()

      If Interlocked.Read(IsOpen) = -1 Then
        Dim frame As FrameCommand

        ' The thread stops before the 0x50 frame is sent, so the DiscardInBuffer that follows does
        ' not race a read.
        Interlocked.Exchange(_stopRequested, True)
        'Wait for the thread to exit if it is currently running
        While Interlocked.Read(_threadRunning) = -1
          Thread.Sleep(1)
        End While


        frame.SecondByte = &H7E 'register byte
        frame.ThirdByte = &H50
        frame.FirstByte = 0
        SendFrame(frame)
        ComPort.DiscardInBuffer()

        Interlocked.Exchange(IsOpen, False)
        RaiseStatusChanged(False)

        _pollThread = Nothing




        Interlocked.Exchange(_lastChannel, 0)

        If ComPort.IsOpen Then ComPort.Close()

      End If

    End Sub

    ''' <summary>
    ''' Same probe as ChannelOneHandler's, without the pause before reading and without logging.
    ''' </summary>
    Public Function ProbeDevice(ByVal portName As String, ByVal baudRate As Integer) As Boolean
      Dim request(1) As Byte
      Dim reply(0) As Byte
      request(0) = &H7F
      request(1) = 0

      ComPort.PortName = portName
      ComPort.BaudRate = baudRate
      ComPort.ReadTimeout = 1000
      ComPort.WriteTimeout = 1000
      Dim status As Byte
      Try
        ComPort.Open()
      Catch ex As Exception
        'If no device detected abort attempts
        Return False
      End Try

      Try
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()

        ComPort.Write(request, 0, 2)
        ComPort.Read(reply, 0, 1)
        status = reply(0) And &H80
      Catch ex As Exception
        ComPort.Close()
        Return False
      End Try


      ComPort.Close()
      If status = &H80 Or status = 0 Then
        Return True
      Else
        Return False

      End If
    End Function
    ''' <summary>
    ''' Holding _syncLock, which PollLoop also takes while reading, keeps frames from interleaving
    ''' with reads. Failures are logged as text and not raised.
    ''' </summary>
    Private Sub SendFrame(ByVal frame As FrameCommand)

      Dim packet(1) As Byte
      SyncLock _syncLock
        Try
          If frame.SecondByte = &H7E Then
            ' The cache takes the low bit of the value: 0x50 and 0x90 give channel 0, 0x51 gives
            ' channel 1.
            Interlocked.Exchange(_lastChannel, frame.ThirdByte And &H1)
          Else
            If Interlocked.Exchange(_lastChannel, frame.FirstByte) <> frame.FirstByte Then
              packet(0) = &HFE
              packet(1) = frame.FirstByte
              _trafficLog.LogReceivedBytes(packet)
              ComPort.Write(packet, 0, 2)
            End If
          End If
          packet(0) = (frame.SecondByte + &H80)
          packet(1) = frame.ThirdByte
          _trafficLog.LogReceivedBytes(packet)
          ComPort.Write(packet, 0, 2)
        Catch ex As Exception
          _trafficLog.LogReceivedText(ex.ToString)
        End Try
      End SyncLock
    End Sub

    Private Sub PollLoop()
      _trafficLog.LogReceivedText("Start receiver thread")
      Dim [single](0) As Byte
      Dim packet(1) As Byte
      Dim received As Boolean = False

      Interlocked.Exchange(_threadRunning, True)

      ' The loop also ends as soon as IsOpen is cleared, not only on the stop flag.
      Do While Interlocked.Read(IsOpen) = -1 And Interlocked.Read(_stopRequested) = 0
        SyncLock _syncLock
          ' A packet is read only when both of its bytes are buffered, so a half-arrived packet
          ' waits for the next pass.
          If ComPort.BytesToRead >= 2 Then

            Try
              ComPort.Read(packet, 0, 2)
              _trafficLog.LogReceivedPacket(packet)
              received = True

            Catch ex As Exception
              'Invalid data received
              Exit Do
            End Try

          Else
            received = False
          End If
        End SyncLock

        If received Then
          ' The low seven bits of the first byte give the address and _pinMapper.TestBit on bit 7
          ' gives the channel index. For packet {0x85, 0x20}, address 5 gets 0x20 and the event
          ' fires only if that value changed.
          If Interlocked.Exchange(StateTable(packet(0) And &H7F, _pinMapper.TestBit(packet(0), &H7)), packet(1)) <> packet(1) Then
            RaiseFrameReceived(packet(0) And &H7F, packet(1), _pinMapper.TestBit(packet(0), &H7))
          End If
        Else
          Thread.Sleep(1) 'Sleep if no bytes read
        End If

      Loop

      Interlocked.Exchange(_threadRunning, False)
      _trafficLog.LogReceivedText("Receiver thread terminated")
    End Sub

    Public Overrides Sub WriteValue(ByVal address As Byte, ByVal value As Byte, Optional ByVal channel As Byte = 0)
      ' The cache changes at once, but the frame is written only when the dispatcher runs
      ' SendFrame.
      If Interlocked.Exchange(StateTable(address, channel), value) <> value Then
        Dim frame As FrameCommand
        frame.SecondByte = address
        frame.ThirdByte = value
        frame.FirstByte = channel
        _uiDispatcher.Enqueue(AddressOf SendFrame, frame)
      End If
    End Sub


  End Class

End Module
