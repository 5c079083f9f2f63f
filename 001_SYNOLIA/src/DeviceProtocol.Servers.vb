Imports System.Threading
Imports System.Net.Sockets

Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' The TCP server. ProcessGuard keeps it as InputHooks (the ProcessRule), and ControlGroup
    ''' and the screens start and stop it under the names below.
    ''' </summary>
    Partial Friend NotInheritable Class ServerListener

        Friend Function GetCore() As BelrebexDevice
            Return Core
        End Function

        Public Function Start2() As Boolean
            Return StartServer()
        End Function

        Public Sub Stop2()
            Stop4()
        End Sub

        Public Sub [Stop]()
            Stop4()
        End Sub

        Public Sub PrepareUpdate()
            Stop4()
        End Sub

        Public Sub eff()
            Stop4()
        End Sub

        Friend Function GetPort() As Integer
            Return _port
        End Function

    End Class

    ''' <summary>
    ''' Track power as the screens switch it (power buttons): the same flag as GetStoredFlag /
    ''' SetStoredFlag.
    ''' </summary>
    Partial Friend NotInheritable Class ControlGroup

        Public Function IsActive() As Boolean
            Return GetStoredFlag()
        End Function

        Public Sub SetActive(ByVal value As Boolean)
            SetStoredFlag(value)
        End Sub

        Public Function IsEnabled() As Boolean
            Return GetStoredFlag()
        End Function

        Public Sub SetEnabled(ByVal value As Boolean)
            SetStoredFlag(value)
        End Sub

        Public Function evm() As Boolean
            Return GetStoredFlag()
        End Function

        Public Function ConstraintsEnabled() As Boolean
            Return GetStoredFlag()
        End Function

        Public Sub SetConstraints(ByVal value As Boolean)
            SetStoredFlag(value)
        End Sub

    End Class

    ''' <summary>
    ''' One TCP client of ServerListener. Frames on the socket are 124 ("|"), LEN (whole frame),
    ''' TYPE, payload, XOR of all bytes before it; ReadPacket hands HandleCommand the bytes from
    ''' TYPE on (the checksum last). The types follow the serial protocol of the station:
    '''   4  status query            -> 4, phase
    '''   3  subscribe, ch (0 or 1)  -> status; with both subscribed, status every 5 s
    '''   36 hi, lo, speed, dir      -> the session sets speed and direction; echo
    '''   40 hi, lo, f1, f2, f3      -> the session sets the three function bytes; echo
    '''   5  1, channel, value       -> the SX channel is written; acknowledge 0, 0
    '''   6  1, channel              -> 6, 1, channel, value
    '''   8  hi, lo                  -> 8, hi, lo, slot, speed, dir
    ''' Anything else is answered with 1, type (not understood).
    ''' </summary>
    Partial Friend NotInheritable Class ClientSession

        Private Sub HandleCommand(ByVal data() As Byte)
            Dim address As Integer
            Select Case data(0)
                Case 4
                    SendStatus()
                Case 3
                    If UBound(data) >= 2 AndAlso data(1) <= 1 Then _flags(data(1)) = True
                    SendStatus()
                Case 36
                    If UBound(data) < 5 Then Exit Select
                    address = ComputeIndex(data(1), data(2))
                    If address > 0 Then
                        Interlocked.Exchange(_slots(address).Byte5, data(3))
                        Interlocked.Exchange(_slots(address).Byte7, data(4))
                        _protocol.PostFlagsA(address, data(3))
                        _protocol.PostStatusChanged(address, data(4))
                    End If
                    WritePacket(New Byte() {36, data(1), data(2), data(3), data(4)})
                Case 40
                    If UBound(data) < 6 Then Exit Select
                    address = ComputeIndex(data(1), data(2))
                    If address > 0 Then
                        Interlocked.Exchange(_slots(address).Byte2, data(3))
                        Interlocked.Exchange(_slots(address).Byte3, data(4))
                        Interlocked.Exchange(_slots(address).Byte4, data(5))
                        _protocol.PostValueChanged(address, data(3))
                        _protocol.PostRankChanged(address, data(4))
                        _protocol.PostWeightChanged(address, data(5))
                    End If
                    WritePacket(New Byte() {40, data(1), data(2), data(3), data(4), data(5)})
                Case 5
                    If UBound(data) < 4 OrElse data(2) > 127 Then Exit Select
                    Interlocked.Exchange(_valueTable(data(2), 1), data(3))
                    _notifier.WriteCell(data(2), 1, data(3))
                    WritePacket(New Byte() {0, 0})
                Case 6
                    If UBound(data) < 3 OrElse data(2) > 127 Then Exit Select
                    WritePacket(New Byte() {6, 1, data(2), _notifier.PeekCell(data(2), 1)})
                Case 8
                    If UBound(data) < 3 Then Exit Select
                    address = ComputeIndex(data(1), data(2))
                    WritePacket(New Byte() {8, data(1), data(2), CByte(_protocol.GetBalance(address) And 255), CByte(_protocol.GetFlagsB(address) And 255), CByte(_protocol.GetStatus(address) And 255)})
                Case Else
                    WritePacket(New Byte() {1, data(0)})
            End Select
        End Sub

        ''' <summary>
        ''' Status frame: 4, the session's phase (bit 7 = track power), the running state.
        ''' </summary>
        Private Sub SendStatus()
            WritePacket(New Byte() {4, CByte(_protocol.GetPhase() And 255), CByte(If(_protocol.GetIsRunning(), 1, 0))})
        End Sub

        ''' <summary>
        ''' Frames payload as 124, LEN, payload, XOR and writes it to the client.
        ''' </summary>
        Private Sub WritePacket(ByVal payload() As Byte)
            Dim packet(payload.Length + 2) As Byte
            packet(0) = 124
            packet(1) = CByte(payload.Length + 3)
            Array.Copy(payload, 0, packet, 2, payload.Length)
            For index As Integer = 0 To packet.Length - 2
                packet(packet.Length - 1) = packet(packet.Length - 1) Xor packet(index)
            Next
            SyncLock _syncRoot
                _stream.Write(packet, 0, packet.Length)
                _stream.Flush()
            End SyncLock
            _logger.LogTaggedBytes(packet)
        End Sub

    End Class

End Module
