' Stands in for the command station, a device on a serial line that is not rebuilt. It opens one
' end of a pseudo-terminal pair (socat) and answers the frames of the program's driver
' (DeviceProtocol.FirmwareLoadTask) as the driver waits for them:
'   7D, LEN (whole frame), TYPE, payload, XOR of all bytes before it.
' Every frame received and sent is written to standard output as "RX ..." / "TX ..." (hex), so a
' test sees what arrived. Commands on standard input: "bad" (the next frame sent gets a wrong
' checksum), "junk" (three stray bytes, then a status frame), "status" (a status frame), "power
' on" / "power off", "cv N" (print CV N), "quit".

Module CommandStation

    Private _port As FileStream
    Private _portOut As FileStream
    Private _portLock As New Object
    Private _out As TextWriter
    ' Status byte: 16 = polling allowed (handshake), 32 and 64 = acknowledgement bits that the
    ' heartbeat reply must carry, 128 = track power.
    Private _power As Boolean
    ' Slot table: slot 1..103 -> locomotive address (0 = free).
    Private _slotOwner(127) As Integer
    Private _speed(127), _direction(127), _functionsA(127), _functionsB(127), _functionsC(127) As Byte
    Private _sxChannels(127) As Byte
    ' CVs (DCC, programming track) and SX2 parameters, so that a written value reads back.
    Private _cvs(1024) As Byte
    Private _parameters(1024) As Byte
    ' The SX1 decoder record: address, then four record bytes.
    Private _record() As Byte = {3, 31, 2, 1, 0}
    Private _corruptNext As Boolean
    Private _firmwareMode As Boolean
    Private _running As Boolean = True

    Function Main(ByVal args() As String) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: CommandStation.exe <pty path> [--log <file>]")
            Return 2
        End If
        _out = Console.Out
        If args.Length >= 3 AndAlso args(1) = "--log" Then
            Dim file As New StreamWriter(args(2), True)
            file.AutoFlush = True
            _out = TextWriter.Synchronized(file)
        End If
        ' Decoder defaults: short address 3, version 1, manufacturer 13, CV29 = 6.
        _cvs(1) = 3 : _cvs(7) = 1 : _cvs(8) = 13 : _cvs(29) = 6
        _parameters(1) = 3 : _parameters(101) = 13 : _parameters(103) = 1
        ' One stream for each direction, so a pending read never holds up an answer.
        _port = New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        _portOut = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        WriteLine("READY " & args(0))
        Dim commands As New Thread(AddressOf ReadCommands)
        commands.IsBackground = True
        commands.Start()
        Try
            While _running
                If _firmwareMode Then
                    ReadRecord()
                Else
                    ReadFrame()
                End If
            End While
        Catch ex As EndOfStreamException
            WriteLine("EOF")
        End Try
        Return 0
    End Function

    Private Sub WriteLine(ByVal text As String)
        SyncLock _portLock
            _out.WriteLine(text)
            _out.Flush()
        End SyncLock
    End Sub

    Private Function ReadByte() As Byte
        Dim value As Integer = _port.ReadByte()
        If value < 0 Then Throw New EndOfStreamException()
        Return CByte(value)
    End Function

    Private Function Hex(ByVal data() As Byte, ByVal count As Integer) As String
        Return BitConverter.ToString(data, 0, count)
    End Function

    ''' <summary>
    ''' Reads one frame. Bytes before a 7D are dropped (and shown); a bad checksum is shown and
    ''' the frame is not answered.
    ''' </summary>
    Private Sub ReadFrame()
        Dim first As Byte = ReadByte()
        If first <> &H7D Then
            WriteLine("RX-SKIP " & first.ToString("X2"))
            Return
        End If
        Dim length As Byte = ReadByte()
        If length < 4 OrElse length > 20 Then
            WriteLine("RX-BADLEN " & length.ToString("X2"))
            Return
        End If
        Dim frame(length - 1) As Byte
        frame(0) = first
        frame(1) = length
        For index As Integer = 2 To length - 1
            frame(index) = ReadByte()
        Next
        WriteLine("RX " & Hex(frame, length))
        If Checksum(frame, length - 1) <> frame(length - 1) Then
            WriteLine("RX-BADSUM")
            Return
        End If
        Dim payload(length - 4) As Byte
        Array.Copy(frame, 2, payload, 0, length - 3)
        Handle(payload)
    End Sub

    Private Function Checksum(ByVal data() As Byte, ByVal count As Integer) As Byte
        Dim value As Byte = 0
        For index As Integer = 0 To count - 1
            value = value Xor data(index)
        Next
        Return value
    End Function

    Private Function StatusByte() As Byte
        Return CByte(16 Or 32 Or 64 Or If(_power, 128, 0))
    End Function

    ''' <summary>
    ''' payload holds the frame type and its data (no start, length or checksum byte).
    ''' </summary>
    Private Sub Handle(ByVal payload() As Byte)
        Dim count As Integer = payload.Length
        Select Case payload(0)
            Case 4
                Send(4, StatusByte())
            Case 3
                If count < 3 Then Return
                Select Case payload(2)
                    Case 0
                        _power = False
                        Send(4, StatusByte())
                    Case 1
                        _power = True
                        Send(4, StatusByte())
                    Case 2, 4, 32
                        Send(4, StatusByte())
                    Case Else
                        ' 8 (start) and 16 (stop) need no answer.
                End Select
            Case 32
                If count < 3 Then Return
                Dim address As Integer = payload(1) * 256 + payload(2)
                Dim slot As Integer = FindSlot(address)
                Send(32, payload(1), payload(2), CByte(slot), CByte(If(slot = 0, 0, 1)), CByte(If(slot = 0, 0, 127)))
            Case 36
                If count < 4 OrElse payload(1) > 127 Then Return
                _speed(payload(1)) = payload(2)
                _direction(payload(1)) = payload(3)
                WriteLine("LOCO slot " & payload(1) & " address " & _slotOwner(payload(1)) & " speed " & payload(2) & " dir " & payload(3))
                Send(36, payload(1), payload(2), payload(3))
            Case 40
                If count < 5 OrElse payload(1) > 127 Then Return
                _functionsA(payload(1)) = payload(2)
                _functionsB(payload(1)) = payload(3)
                _functionsC(payload(1)) = payload(4)
                WriteLine("FUNC slot " & payload(1) & " address " & _slotOwner(payload(1)) & " " & payload(2) & " " & payload(3) & " " & payload(4))
                Send(40, payload(1), payload(2), payload(3), payload(4))
            Case 5
                If count < 4 OrElse payload(2) > 127 Then Return
                _sxChannels(payload(2)) = payload(3)
                WriteLine("SX channel " & payload(2) & " = " & payload(3))
                Send(0, 0)
            Case 8
                If count < 5 Then Return
                Send(payload)
            Case &HD0
                HandleBlock(payload, count)
            Case &HE8
                _firmwareMode = True
                WriteLine("FIRMWARE start")
                Send(0, 2)
            Case Else
                Send(1, payload(0))
        End Select
    End Sub

    Private Function FindSlot(ByVal address As Integer) As Integer
        If address < 1 OrElse address > 9999 Then Return 0
        For slot As Integer = 1 To 103
            If _slotOwner(slot) = address Then Return slot
        Next
        For slot As Integer = 1 To 103
            If _slotOwner(slot) = 0 Then
                _slotOwner(slot) = address
                WriteLine("SLOT " & slot & " address " & address)
                Return slot
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The 16-byte 0xD0 block. With only one byte (0) it is the information query; otherwise
    ''' byte 1 is the operation of the programming track (see the driver).
    ''' </summary>
    Private Sub HandleBlock(ByVal payload() As Byte, ByVal count As Integer)
        Dim reply(16) As Byte
        reply(0) = &HD0
        If count < 17 Then
            Dim info() As Byte = System.Text.Encoding.ASCII.GetBytes("CS-STANDIN 1.0  ")
            Array.Copy(info, 0, reply, 1, 16)
            Send(reply)
            Return
        End If
        Dim block(15) As Byte
        Array.Copy(payload, 1, block, 0, 16)
        Dim address As Integer = block(1) * 256 + block(2)
        Array.Copy(block, 0, reply, 1, 16)
        reply(16) = 0
        Select Case block(0)
            Case 1
                reply(4) = _cvs(Math.Min(address, 1024))
                WriteLine("CV read " & address & " = " & reply(4))
            Case 2
                _cvs(Math.Min(address, 1024)) = block(3)
                WriteLine("CV write " & address & " = " & block(3))
            Case 3
                reply(4) = _parameters(Math.Min(address, 1024))
                WriteLine("PAR read " & address & " = " & reply(4))
            Case 4
                _parameters(Math.Min(address, 1024)) = block(3)
                WriteLine("PAR write " & address & " = " & block(3))
            Case 5
                For index As Integer = 0 To 4
                    reply(2 + index) = _record(index)
                Next
                WriteLine("REC read")
            Case 6
                For index As Integer = 0 To 4
                    _record(index) = block(1 + index)
                Next
                WriteLine("REC write " & String.Join(",", _record))
            Case 7
                reply(5) = CByte((block(2) * 16 + block(3)) And 255)
            Case 8
                reply(6) = 0
            Case 9
                WriteLine("DCC packet " & BitConverter.ToString(block, 1, Math.Min(CInt(block(1)) + 2, 15)))
            Case Else
                reply(16) = 1
        End Select
        Send(reply)
    End Sub

    ''' <summary>
    ''' Firmware mode: records come raw (length, address high, address low, type, data,
    ''' checksum) and each is answered 0, 0. The end record (type 1) ends the mode.
    ''' </summary>
    Private Sub ReadRecord()
        Dim length As Byte = ReadByte()
        Dim record(length + 4) As Byte
        record(0) = length
        For index As Integer = 1 To length + 4
            record(index) = ReadByte()
        Next
        WriteLine("RX-RECORD " & Hex(record, record.Length))
        If record(3) = 1 Then
            _firmwareMode = False
            WriteLine("FIRMWARE end")
        End If
        Send(0, 0)
    End Sub

    Private Sub Send(ByVal ParamArray payload() As Byte)
        Dim frame(payload.Length + 2) As Byte
        frame(0) = &H7D
        frame(1) = CByte(frame.Length)
        Array.Copy(payload, 0, frame, 2, payload.Length)
        frame(frame.Length - 1) = Checksum(frame, frame.Length - 1)
        If _corruptNext Then
            _corruptNext = False
            frame(frame.Length - 1) = CByte(frame(frame.Length - 1) Xor &H5A)
            WriteLine("TX-BADSUM")
        End If
        Write(frame)
    End Sub

    Private Sub Write(ByVal data() As Byte)
        SyncLock _portLock
            _portOut.Write(data, 0, data.Length)
            _portOut.Flush()
            _out.WriteLine("TX " & Hex(data, data.Length))
            _out.Flush()
        End SyncLock
    End Sub

    Private Sub ReadCommands()
        Dim line As String = Console.In.ReadLine()
        While line IsNot Nothing
            Dim words() As String = line.Trim().ToLowerInvariant().Split(" "c)
            Select Case words(0)
                Case "bad"
                    _corruptNext = True
                Case "junk"
                    Write(New Byte() {&H11, &H22, &H33})
                    Send(4, StatusByte())
                Case "status"
                    Send(4, StatusByte())
                Case "power"
                    _power = (words.Length > 1 AndAlso words(1) = "on")
                    Send(4, StatusByte())
                Case "cv"
                    If words.Length > 1 Then WriteLine("CV " & words(1) & " = " & _cvs(Math.Min(CInt(Val(words(1))), 1024)))
                Case "quit"
                    _running = False
                    Environment.Exit(0)
            End Select
            line = Console.In.ReadLine()
        End While
    End Sub

End Module
