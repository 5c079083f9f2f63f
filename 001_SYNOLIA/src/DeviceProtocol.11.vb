Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.IO

Partial Friend Module DeviceProtocol

    Partial Friend NotInheritable Class ClientSession

        Friend Structure ChannelState
            Public [Type] As Byte
            Public Subtype As Byte
            Public Length As Byte
            Public Reserved As Byte
            Public Checksum As Byte
            Public Sequence As Byte
            Public Priority As Byte
            Public Status As Byte
        End Structure

        Friend Structure ChannelWrite
            Public X As Integer
            Public Y As Integer
        End Structure

        Friend Structure ChannelReport
            Public Index As Integer
            Public Value As Byte
        End Structure

    End Class

    Partial Friend NotInheritable Class ClientSession

        Private WithEvents _protocol As BelrebexDevice = Startup.GetSession()
        Private WithEvents _notifier As New SxDevice
        Private WithEvents _options As New ControlGroup

        Private _isRunning As Boolean = False
        Private _logger As LogCore.TaggedLogger

        Private _client As TcpClient
        Private _receiveThread As Thread
        Private _stream As NetworkStream
        Private _dataStore As New ContextDispatch.ContextDispatchQueue
        Private _slots(9999) As ByteRecord
        Private _offsets(127) As Integer
        Private _sequence As Byte = 0
        Private _valueTable(127, 1) As Byte
        Private _flags(1) As Boolean
        Private _isClosed As Boolean
        Private _syncRoot As New Object

        Public Sub New(ByVal tc As TcpClient)
            _client = tc
            ' tc must already be connected, since its RemoteEndPoint is cast to IPEndPoint to tag
            ' every log line with address and port.
            _logger = New LogCore.TaggedLogger(CType(_client.Client.RemoteEndPoint, IPEndPoint).Address.ToString, CType(_client.Client.RemoteEndPoint, IPEndPoint).Port.ToString)
        End Sub

        ''' <summary>
        ''' Start DataAquisition System
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub InitializeTables()
            ' Must be set before the thread starts, or ReceiveLoop would exit at once.
            SetRunning(True)
            For I = 0 To 9999
                Interlocked.Exchange(_slots(I).Byte5, _protocol.GetFlagsB(I))
                Interlocked.Exchange(_slots(I).Byte7, _protocol.GetStatus(I))
                Interlocked.Exchange(_slots(I).Byte2, _protocol.GetRank(I))
                Interlocked.Exchange(_slots(I).Byte3, _protocol.GetWeight(I))
                Interlocked.Exchange(_slots(I).Byte4, _protocol.GetFlagsA(I))
                Interlocked.Exchange(_slots(I).Byte6, _protocol.GetBalance(I))
                Interlocked.Exchange(_slots(I).Byte0, _protocol.GetGroup(I))
                Interlocked.Exchange(_slots(I).Byte1, _protocol.GetOrder(I))
            Next I
            For I = 0 To 127
                Interlocked.Exchange(_valueTable(I, 1), _notifier.PeekCell(CByte(I), 1))
            Next I
            Dim JJ As Integer
            ' Only entries 1 to 103 are loaded; 0 and 104 to 127 stay 0.
            For JJ = 1 To 103
                Interlocked.Exchange(_offsets(JJ), _protocol.GetSlotOwner(CByte(JJ)))
            Next JJ
            ' The thread starts last, so all tables are filled before the first message is
            ' handled.
            _receiveThread = New Thread(AddressOf ReceiveLoop)
            _receiveThread.Start()
        End Sub

        ''' <summary>
        ''' Datalogger loop continus until Stop5() command called
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub ReceiveLoop()
            Dim WaitOnStart As Integer = 5
            Dim timeout1 As Date = Now.AddSeconds(WaitOnStart)
            Dim bytesAvailable As Integer
            If Not _client Is Nothing Then
                ' Disables Nagle so short replies are sent without delay.
                _client.NoDelay = True
                _client.ReceiveTimeout = 1000
                _stream = _client.GetStream()
                _logger.LogTaggedText("<- Client connect.")
                Do While IsRunning()
                    Try
                        ' Available and the read are done under the same lock, so a frame is not
                        ' read while another caller holds _syncRoot.
                        SyncLock _syncRoot
                            bytesAvailable = _client.Available
                            If bytesAvailable > 0 Then
                                ProcessIncoming()
                            End If
                        End SyncLock
                        If bytesAvailable = 0 Then
                            ' With neither flag set, a client that sends nothing for 5 seconds is
                            ' dropped.
                            If _flags(0) = False And _flags(1) = False And Now > timeout1 Then
                                _logger.LogTaggedText("No data from client for " & WaitOnStart & " seconds.")
                                Exit Do
                            End If
                            ' With both flags set, an idle connection gets a status message every
                            ' 5 seconds. With only one flag set, it is neither dropped nor sent
                            ' status.
                            If Now > timeout1 And _flags(0) = True And _flags(1) = True Then
                                SendStatus()
                                timeout1 = Now.AddSeconds(WaitOnStart)
                            Else
                                Thread.Sleep(1)
                            End If
                        End If
                    Catch ex As IOException
                        _logger.LogTaggedText("Connection with client aborted.")
                        Exit Do
                    Catch ex As SocketException
                        _logger.LogTaggedText(ex.ToString)
                        _logger.LogTaggedText("Client connection error.")
                        Exit Do
                    Catch ex As System.Exception
                        _logger.LogTaggedText(ex.ToString)
                        Exit Do
                    End Try
                Loop
                ' Reached on every exit path, including Stop5, so the stream and socket are always
                ' closed by this thread.
                _stream.Close()
                _client.Close()
            End If
        End Sub

        ''' <summary>
        ''' Stop DataAquisition System
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Stop5()
            SetRunning(False)
            If Not _receiveThread Is Nothing Then
                If _receiveThread.IsAlive Then
                    ' Can wait for the current read to finish, up to a few seconds.
                    _receiveThread.Join()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Return True if DataAquisition System IsAlive
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsWorkerAlive() As Boolean
            If _receiveThread Is Nothing OrElse Not _receiveThread.IsAlive Then
                Return False
            Else
                Return True
            End If
        End Function

        Public Function IsRunning() As Boolean
            Return Interlocked.Read(_isRunning)
        End Function

        Public Sub SetRunning(ByVal value As Boolean)
            Interlocked.Exchange(_isRunning, value)
        End Sub

        ''' <summary>
        ''' Big-endian address from two bytes. Hi=39, Lo=15 gives 9999, and Hi=39, Lo=16 gives
        ''' 10000, which maps to 0. Index 0 therefore also stands for any out-of-range address.
        ''' </summary>
        Private Function ComputeIndex(ByVal Hi As Byte, ByVal Lo As Byte) As Integer
            Dim Adr As Integer = CInt(Lo) + (CInt(Hi) * 256)
            If Adr > 9999 Then
                Return 0
            Else
                Return Adr
            End If
        End Function

        Private Sub ProcessIncoming()
            Const maxSize As Integer = 27
            Dim data(maxSize) As Byte
            ' A frame whose type byte is 254 or 255 is not handled: 254 is ignored and 255 stops
            ' the session.
            Select Case ReadPacket(data, 1000)
                Case Is = 254 'READ_TIMEOUT
                Case Is = 255 'READ_ERROR
                    SetRunning(False)
                Case Else 'Process received data
                    HandleCommand(data)
            End Select
        End Sub

        ''' <summary>
        ''' Frame layout as read here: byte 0 is the start marker 124, byte 1 is the total frame
        ''' length, byte 2 is returned as the message type. Every failure, including a timeout,
        ''' returns 255. Each of the three waits can take up to timeout ms, so one call can block
        ''' for about three times timeout.
        ''' </summary>
        Private Function ReadPacket(ByRef data As Byte(), ByVal timeout As Integer) As Byte
            'Read data from NetworkStream with timeout.
            Try
                Dim totalBytesRead As Integer = 0
                Dim currentBytesRead As Integer
                Dim tempData(27) As Byte
                Dim timeoutEndTime As Date = Now.AddMilliseconds(timeout)
                Do While _client.Available < 1
                    Thread.Sleep(0)
                    If timeoutEndTime < Now Then
                        _logger.LogTaggedText("Read timeout.")
                        Return 255
                    End If
                Loop
                _stream.Read(tempData, 0, 1)                'Read firts byte from NetworkStream
                totalBytesRead = 1                          'Store number of bytes read
                If tempData(0) <> 124 Then                  'Check first byte for "|"
                    ReDim Preserve tempData(0)              'Resize array to first byte only
                    _logger.LogTaggedDump(tempData)
                    Return 255
                End If

                timeoutEndTime = Now.AddMilliseconds(timeout)
                Do While _client.Available < 3
                    Thread.Sleep(0)
                    If timeoutEndTime < Now Then
                        _logger.LogTaggedText("Read timeout.")
                        Return 255
                    End If
                Loop
                ' wait for other three bytes (type, length, checksum)
                _stream.Read(tempData, 1, 3)                'Read other three bytes
                totalBytesRead = 4                          'Store total number for NetworkStream read
                ' A length byte of 0 to 4 is taken as a header-only frame of 4 bytes.
                If tempData(1) > 4 Then                     'Check message lenghth byte for value greater than 4
                    ' Lengths of 27 or more are rejected and the rest of the frame is left unread.
                    ' Because 255 is returned, the session then ends.
                    If tempData(1) < 27 Then
                        timeoutEndTime = Now.AddMilliseconds(timeout)
                        Do While _client.Available < (tempData(1) - 4)
                            Thread.Sleep(0)
                            If timeoutEndTime < Now Then
                                ReDim Preserve tempData(3)
                                _logger.LogTaggedBytes(tempData)
                                _logger.LogTaggedText("Read timeout.")
                                Return 255
                            End If
                        Loop
                        _stream.Read(tempData, 4, tempData(1) - 4)    'Read other bytes (data, )
                        totalBytesRead = tempData(1)                  'Store number of bytes read
                    Else
                        currentBytesRead = _client.Available
                        ReDim Preserve tempData(currentBytesRead + 3)
                        _logger.LogTaggedDump(tempData)
                        Return 255                                      'Return 255 READ_ERROR
                    End If
                End If
                ReDim Preserve tempData(totalBytesRead - 1)
                ' data gets totalBytesRead - 2 elements copied from byte 2 onward, so data(0) is
                ' the type byte. For example, a length byte of 10 gives data(0..7) =
                ' tempData(2..9). The caller's array is replaced.
                ReDim data(totalBytesRead - 3)
                ' totalBytesRead is at most 26 here, so CByte cannot overflow.
                For I = 2 To CByte(totalBytesRead - 1)
                    data(I - 2) = tempData(I)
                Next
                _logger.LogTaggedBytes(tempData)                    'Writes tempData to debug
                Return tempData(2)                        'Return message type
            Catch exq As IOException
                _logger.LogTaggedText("Connection with client aborted.")
                Return 255
            Catch exs As SocketException
                _logger.LogTaggedText(exs.ToString)
                _logger.LogTaggedText("Client connection error.")
                Return 255
            Catch ex As System.Exception
                _logger.LogTaggedText(ex.ToString)
                Return 255
            End Try
        End Function

    End Class

End Module
