Imports System.Threading
Imports System.IO.Ports

Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' The serial server that answers another program in the station's own protocol (DbSync).
    ''' Frames are 7D, LEN, TYPE, payload, XOR, as ReadPacket reads them:
    '''   4, x             heartbeat      -> 4, status (bit 7 track power, bits 4-6 set)
    '''   3, ch, cmd       reset/probe/handshake/init -> 4, status; the watchdog is armed
    '''   32, hi, lo       slot request   -> 32, hi, lo, slot, group, 127 (0 slot when full)
    '''   36, slot, speed, dir            -> the session gets speed and direction; echo
    '''   40, slot, a, b, c               -> the session gets the three function bytes; echo
    '''   5, 1, channel, value            -> the SX channel is written; 0, 0
    ''' Anything else is answered 1, type. A bad checksum is answered 1, 15 (ely).
    ''' </summary>
    Partial Friend NotInheritable Class AlertRule

        Partial Friend Structure PageSlot
            ''' <summary>
            ''' The slot's balance (the station slot it holds) under the name Start3 uses.
            ''' </summary>
            Public Property env As Byte
                Get
                    Return Reserved
                End Get
                Set(ByVal value As Byte)
                    Reserved = value
                End Set
            End Property
        End Structure

        Friend Shared Function GetBaudRates() As Object()
            Return DeviceBase.GetBaudRates()
        End Function

        Private Function GetBelrebex() As BelrebexDevice
            Return BELREBEX
        End Function

        Private Function GetSx() As SxDevice
            Return SX
        End Function

        Private Function GetComPort() As IO.Ports.SerialPort
            Return ComPort
        End Function

        Private Function GetCu() As ControlGroup
            Return CU
        End Function

        Private Function GetWatchdogTimer() As System.Timers.Timer
            Return WDTimer
        End Function

        Private Sub OnWatchdogElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
            CheckTimeout()
        End Sub

        Public Sub Halt()
            Stop3()
        End Sub

        Public Sub [Stop]()
            Stop3()
        End Sub

        Public Sub PrepareUpdate()
            Stop3()
        End Sub

        Public Sub ekd()
            Stop3()
        End Sub

        Private Function StatusByte() As Byte
            Return CByte((GetBelrebex().GetPhase() And 128) Or 112)
        End Function

        ''' <summary>
        ''' Handles one request of the client (ProcessIncoming hands over TYPE and payload).
        ''' </summary>
        Private Sub ekn(ByVal e() As Byte)
            Dim address As Integer
            Dim slot As Integer
            Select Case e(0)
                Case 4
                    SendPacket(New Byte() {4, StatusByte()})
                Case 3
                    Interlocked.Exchange(_isDisposed, True)
                    If UBound(e) >= 1 AndAlso e(1) <= 1 Then _pageFlags(e(1)) = True
                    SendPacket(New Byte() {4, StatusByte()})
                Case 32
                    If UBound(e) < 2 Then Exit Select
                    address = ComputeAddress(e(1), e(2))
                    slot = 0
                    For index As Integer = 1 To 103
                        If _pageCounts(index) = address Then slot = index : Exit For
                    Next
                    If slot = 0 Then
                        For index As Integer = 1 To 103
                            If _pageCounts(index) = 0 Then slot = index : _pageCounts(index) = address : Exit For
                        Next
                    End If
                    SendPacket(New Byte() {32, e(1), e(2), CByte(slot), CByte(GetBelrebex().GetGroup(address) And 255), 127})
                Case 36
                    If UBound(e) < 3 OrElse e(1) > 127 Then Exit Select
                    address = _pageCounts(e(1))
                    If address > 0 Then
                        Interlocked.Exchange(_pageSlots(address).Trim, e(2))
                        Interlocked.Exchange(_pageSlots(address).Checksum, e(3))
                        GetBelrebex().PostFlagsA(address, e(2))
                        GetBelrebex().PostStatusChanged(address, e(3))
                    End If
                    SendPacket(New Byte() {36, e(1), e(2), e(3)})
                Case 40
                    If UBound(e) < 4 OrElse e(1) > 127 Then Exit Select
                    address = _pageCounts(e(1))
                    If address > 0 Then
                        Interlocked.Exchange(_pageSlots(address).Gain, e(2))
                        Interlocked.Exchange(_pageSlots(address).Offset, e(3))
                        Interlocked.Exchange(_pageSlots(address).Speed, e(4))
                        GetBelrebex().PostValueChanged(address, e(2))
                        GetBelrebex().PostRankChanged(address, e(3))
                        GetBelrebex().PostWeightChanged(address, e(4))
                    End If
                    SendPacket(New Byte() {40, e(1), e(2), e(3), e(4)})
                Case 5
                    If UBound(e) < 3 OrElse e(2) > 127 Then Exit Select
                    Interlocked.Exchange(_pageData(e(2), 1), e(3))
                    GetSx().WriteCell(e(2), 1, e(3))
                    SendPacket(New Byte() {0, 0})
                Case Else
                    SendPacket(New Byte() {1, e(0)})
            End Select
        End Sub

        ''' <summary>
        ''' After five silent seconds the client is told the station state again.
        ''' </summary>
        Private Sub elx(ByVal state As Object)
            SendPacket(New Byte() {4, StatusByte()})
        End Sub

        ''' <summary>
        ''' Answers a frame with a bad checksum: 1, code.
        ''' </summary>
        Private Sub ely(ByVal state As Object)
            SendPacket(New Byte() {1, CByte(state)})
        End Sub

        Private Sub SendPacket(ByVal payload() As Byte)
            Dim packet(payload.Length + 2) As Byte
            packet(0) = &H7D
            packet(1) = CByte(payload.Length + 3)
            Array.Copy(payload, 0, packet, 2, payload.Length)
            packet(packet.Length - 1) = ComputeChecksum(packet)
            Try
                If GetComPort().IsOpen Then GetComPort().Write(packet, 0, packet.Length)
                _log.LogRawBytes(packet)
            Catch ex As Exception
                _log.LogText(ex.ToString)
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' The serial server for SX interface programs (CentralDb): the client sends two bytes,
    ''' the channel (bit 7 set = write) and the value; a write is taken into the SX table of the
    ''' session, a read is answered with the one value byte. Changes of the SX table and of the
    ''' track power are sent to the client as channel, value pairs.
    ''' </summary>
    Partial Friend NotInheritable Class SerialPortController

        Public Sub [Stop]()
            Disconnect()
        End Sub

        Public Sub Release()
            Disconnect()
        End Sub

        Public Sub PrepareUpdate()
            Disconnect()
        End Sub

        Public Sub fcb()
            Disconnect()
        End Sub

        ''' <summary>
        ''' Reads one request (called under _portLock).
        ''' </summary>
        Private Sub fce()
            Dim request(1) As Byte
            Dim deadline As Date = Now.AddMilliseconds(500)
            While ComPort.BytesToRead < 2
                Thread.Sleep(1)
                If deadline < Now Then
                    ' A single byte without its partner is dropped.
                    ComPort.DiscardInBuffer()
                    Return
                End If
            End While
            ComPort.Read(request, 0, 2)
            _log.LogSentText(CStr(request(0)) & " " & CStr(request(1)))
            Dim channel As Byte = CByte(request(0) And 127)
            If (request(0) And 128) = 128 Then
                Interlocked.Exchange(_valueTable(channel, 0), request(1))
                ErrorNotifier.WriteCell(channel, _priorities(0), request(1))
            Else
                Dim answer() As Byte = {_valueTable(channel, 0)}
                ComPort.Write(answer, 0, 1)
            End If
        End Sub

        Private Sub SendPair(ByVal channel As Byte, ByVal value As Byte)
            SyncLock _portLock
                Try
                    If ComPort.IsOpen Then ComPort.Write(New Byte() {channel, value}, 0, 2)
                Catch ex As Exception
                    _log.LogSentText(ex.ToString)
                End Try
            End SyncLock
        End Sub

        ''' <summary>
        ''' Track power changed: channel 127 carries it in bit 7.
        ''' </summary>
        Private Sub fcj(ByRef phase As Integer)
            Dim value As Byte = CByte(phase And 128)
            Interlocked.Exchange(_valueTable(127, 0), value)
            SendPair(127, value)
        End Sub

        ''' <summary>
        ''' An SX channel of the session was written.
        ''' </summary>
        Private Sub fcg(ByVal address As Byte, ByVal value As Byte, ByVal index As Byte)
            If address > 127 OrElse index <> _priorities(0) Then Return
            If Interlocked.Exchange(_valueTable(address, 0), value) <> value Then SendPair(address, value)
        End Sub

        Private Sub fci(ByVal sender As Object, ByVal e As IO.Ports.SerialErrorReceivedEventArgs)
            _log.LogSentText(e.EventType.ToString)
        End Sub

        ''' <summary>
        ''' The station link went down: the server closes as well.
        ''' </summary>
        Private Sub fck(ByRef running As Boolean)
            If Not running Then _monitor.Enqueue(AddressOf DisconnectLater, Nothing)
        End Sub

        Private Sub DisconnectLater(ByVal state As Object)
            Disconnect()
        End Sub

    End Class

    ''' <summary>
    ''' Listeners of CellWritten by method, as SerialPortController registers them.
    ''' </summary>
    Partial Friend NotInheritable Class SxDevice

        Public Shared Sub AddCellWrittenListener(ByVal handler As SxEventHandler)
            AddHandler CellWritten, handler
        End Sub

        Public Shared Sub RemoveCellWrittenListener(ByVal handler As SxEventHandler)
            RemoveHandler CellWritten, handler
        End Sub

        ''' <summary>
        ''' The signal module programmer's names: value goes to cell (adr, index), as
        ''' WriteCellReversed takes its arguments.
        ''' </summary>
        Public Sub sendJunctionCurrentHW(ByVal adr As Byte, ByVal value As Byte, ByVal index As Byte)
            WriteCellReversed(adr, value, index)
        End Sub

        Public Function getJunctionCurrentHW(ByVal adr As Byte, ByVal index As Byte) As Byte
            Return PeekCell(adr, index)
        End Function

        Public Sub SetFirmwareValue(ByVal adr As Byte, ByVal value As Byte, ByVal index As Byte)
            WriteCellReversed(adr, value, index)
        End Sub

        Public Function GetFirmwareValue(ByVal adr As Byte, ByVal index As Byte) As Byte
            Return PeekCell(adr, index)
        End Function

    End Class

End Module
