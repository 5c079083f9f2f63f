' Runs a polled serial protocol built on two-byte requests and one-byte replies. PollLoop reads
' addresses 0 to 111 and then 127 through ReadResponse and stores each reply in column 0 of
' StateTable, raising RaiseFrameReceived only when the stored byte changes. Writes enter through
' __n773633e284780ee19adee8cc, which updates the table and queues an address/value pair. PollLoop
' drains that queue before every read and sends each pair with SendCommand. TestPort is separate:
' it opens the port, sends one status request and closes the port again.
Imports System.Threading

Partial Friend Module DeviceProtocol
    Partial Private NotInheritable Class IdleHandler
        Inherits DeviceDriverBase

        ''' <summary>
        ''' Probes a port with the same address-127 read request that PollLoop sends. Because status
        ''' keeps only bit 7, it can only be 0 or 128, so any reply byte yields True. A failed Open,
        ''' or a Read that hits the 1000 ms timeout and throws, yields False.
        ''' </summary>
        Public Function TestPort(ByVal portName As String, ByVal baudRate As Integer) As Boolean

            Dim request(1) As Byte
            Dim response(0) As Byte
            request(0) = &H7F
            request(1) = 0

            Me.ComPort.PortName = portName
            Me.ComPort.BaudRate = baudRate
            Me.ComPort.ReadTimeout = 1000
            Me.ComPort.WriteTimeout = 1000

            Try
                Me.ComPort.Open()
            Catch ex As Exception
                Return False
            End Try

            Dim status As Byte

            Try
                ' Stale bytes are dropped so that the single byte read below is the reply to this
                ' request.
                Me.ComPort.DiscardInBuffer()
                Me.ComPort.DiscardOutBuffer()
                Me._codec.LogReceivedBytes(request)
                Me.ComPort.Write(request, 0, 2)
                System.Threading.Thread.Sleep(1)

                Me.ComPort.Read(response, 0, 1)
                Me._codec.LogReceivedPacket(response)
                status = response(0) And &H80
            Catch ex As Exception
                Me.ComPort.Close()
                Return False
            End Try

            Me.ComPort.Close()

            If status = 0 Or status = 128 Then
                Return True
            Else
                Return False
            End If

        End Function

        Private Sub PollLoop()

            Dim address As Byte, value As Byte, answered As Boolean
            Dim frame() As Byte
            ' _pollingRunning stays True until control reaches ends, whether through the mid-cycle
            ' check or the Loop Until test.
            Interlocked.Exchange(Me._pollingRunning, True)

            Do
                For address = 0 To 111

                    If Interlocked.Read(Me._closing) Then GoTo ends
                    ' Queued writes go out before each read, so a changed value reaches the device
                    ' within one address slot instead of waiting for the next cycle.
                    While Me._pendingFrames.Count <> 0
                        SyncLock Me._pendingFrames
                            frame = Me._pendingFrames.Dequeue
                        End SyncLock
                        SendCommand(frame(0), frame(1))
                    End While

                    SyncLock Me._syncRoot
                        answered = ReadResponse(address, value)
                    End SyncLock

                    ' Exchange returns the old value, so the event fires only on a change. A
                    ' failed read leaves the table as it was.
                    If answered AndAlso Interlocked.Exchange(Me.StateTable(address, 0), value) <> value Then Me.RaiseFrameReceived(address, value, 0)
                    Thread.Sleep(1)

                Next address

                SyncLock Me._syncRoot
                    answered = ReadResponse(&H7F, value)
                End SyncLock

                If answered AndAlso Interlocked.Exchange(Me.StateTable(127, 0), value) <> value Then Me.RaiseFrameReceived(127, value, 0)
                Thread.Sleep(1)

            Loop Until Interlocked.Read(Me._closing) = True

ends:       Interlocked.Exchange(Me._pollingRunning, False)

        End Sub

        ''' <summary>
        ''' Waits for the reply by spinning on BytesToRead against a 1000 ms deadline. On timeout or
        ''' any exception, value is set to 0 and False is returned, so callers must check the result
        ''' before using value.
        ''' </summary>
        Private Function ReadResponse(ByVal address As Byte, ByRef value As Byte) As Boolean

            Dim request() As Byte = New Byte(1) {}
            Dim response(0) As Byte
            Dim deadline As Date
            Dim timeoutMs As Integer = 1000

            request(0) = address
            request(1) = 0

            Try
                Me._codec.LogReceivedBytes(request)
                Me.ComPort.Write(request, 0, 2)
                deadline = Now.AddMilliseconds(timeoutMs)

                While Me.ComPort.BytesToRead < 1
                    If Now > deadline Then
                        value = 0
                        Return False
                    End If
                End While

                Me.ComPort.Read(response, 0, 1)
                Me._codec.LogReceivedPacket(response)
                value = response(0)
                Return True
            Catch ex As Exception
                value = 0
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Only mode 0 is handled; other modes are ignored. Exchange returns the old cell, so a
        ''' write that repeats the stored value queues nothing.
        ''' </summary>
        Public Overrides Sub __n773633e284780ee19adee8cc(ByVal address As Byte, ByVal value As Byte, Optional ByVal mode As Byte = 0)
            If mode = 0 Then
                If Interlocked.Exchange(Me.StateTable(address, 0), value) <> value Then
                    SyncLock Me._pendingFrames
                        Me._pendingFrames.Enqueue(New Byte() {address, value})
                    End SyncLock
                End If
            End If
        End Sub

        Private Sub SendCommand(ByVal address As Byte, ByVal value As Byte)

            Dim request(1) As Byte
            ' Bit 7 marks a write: address 5 goes out as &H85 (133), while reads send the plain
            ' address.
            request(0) = address + &H80
            request(1) = value

            Try
                Me._codec.LogReceivedBytes(request)
                Me.ComPort.Write(request, 0, 2)
            Catch ex As Exception
            End Try

        End Sub

    End Class
End Module
