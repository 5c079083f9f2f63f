Imports System.Threading

Partial Module DeviceProtocol

    ''' <summary>
    ''' DeviceLink repeats the link layer of FirmwareLoadTask under other names (SX1_Connect,
    ''' ProcessMessage, TrySend, Queue*/Apply*). FirmwareLoadTask is the driver that runs
    ''' (ProcessGuard creates it for the XMP licence kinds); DeviceLink is kept compiling with
    ''' the members its pieces call, and nothing creates it.
    ''' </summary>
    Partial Friend NotInheritable Class DeviceLink
        Inherits DeviceBase

        Private Function GetBelrebexDevice() As BelrebexDevice
            Return BELREBEX
        End Function

        Private Function GetSxDevice() As SxDevice
            Return SX
        End Function

        Private Function GetComPort() As IO.Ports.SerialPort
            Return ComPort
        End Function

        Public Overrides Function OpenPort(ByVal PortName As String, ByVal BaudRate As Integer) As Boolean
            Return SX1_Connect(PortName, BaudRate)
        End Function

        Public Overrides Sub ClosePort()
            SX1_Disconnect()
        End Sub

        Public Overrides Property IsEnabled() As Boolean
            Get
                Return (Interlocked.Read(_mode) And 128) = 128
            End Get
            Set(ByVal value As Boolean)
                SetBusyState(value)
            End Set
        End Property

        Public Overrides Function SetValue(ByVal Adr As Integer, ByVal De0 As Byte, ByVal De3 As Byte, ByVal De4 As String, Optional ByVal FahrE As Boolean = False) As Boolean
            Dim request(4) As Byte
            request(0) = 8
            request(1) = CByte(Adr \ 256)
            request(2) = CByte(Adr Mod 256)
            ' The reply (DeviceProtocol.vb, frame 8) reads byte 3 as the status and byte 4 as the value, in the order
            ' the callers pass them (De0 the status, De3 the value).
            request(3) = De0
            request(4) = De3
            SyncLock _syncRoot
                Return TrySend(request, FahrE)
            End SyncLock
        End Function

        ''' <summary>
        ''' Handshake {3, 0, 4}: a status reply (type 4) with bit 16 means a station answered.
        ''' </summary>
        Private Function TryDetect() As Boolean
            Dim request(2), response(20) As Byte
            request(0) = 3
            request(1) = 0
            request(2) = 4
            SyncLock _syncRoot
                If Not TrySend(request, True) Then Return False
                Do
                    Select Case ReadFrame(response, 2000)
                        Case 4
                            ProcessMessage(response)
                            Return (response(1) And 16) = 16
                        Case 1, 255
                            Return False
                        Case Else
                            ProcessMessage(response)
                    End Select
                Loop
            End SyncLock
        End Function

        Private Sub SendStartCommand()
            RequestStatus()
        End Sub

        Private Sub QueryBlocks()
            ReadResponse()
        End Sub

        ''' <summary>
        ''' Track power: {3, 0, 1} on, {3, 0, 0} off.
        ''' </summary>
        Private Sub SetBusyState(ByVal value As Boolean)
            Dim request(2) As Byte
            request(0) = 3
            request(1) = 0
            request(2) = CByte(If(value, 1, 0))
            SyncLock _syncRoot
                TrySend(request, True)
            End SyncLock
        End Sub

        Private Sub __n4a1f7ba453dacb33f428e114(ByVal value As Boolean)
            SetBusyState(value)
        End Sub

        Private Sub OnCountChanged(ByVal state As Object)
            ApplyCountUpdate(CType(state, IntPair))
        End Sub

        Private Sub OnStateChanged(ByVal state As Object)
            ApplyFlagUpdate(CType(state, IntPair))
        End Sub

        Private Sub OnLevelChanged(ByVal state As Object)
            ApplySlotUpdate(CType(state, IntPair))
        End Sub

        Private Sub DispatchStatus(ByVal state As Object)
            ApplySlotUpdateB(CType(state, IntPair))
        End Sub

        Private Sub DispatchFrame(ByVal state As Object)
            ApplySlotUpdateC(CType(state, IntPair))
        End Sub

        Private Sub DispatchBytes(ByVal state As Object)
            DispatchCommand(CType(state, Byte()))
        End Sub

        ''' <summary>
        ''' Queued by SignalIdle while the link is active: reset {3, 0, 2}.
        ''' </summary>
        Private Sub DispatchReset(ByVal state As Object)
            Dim request(2) As Byte
            request(0) = 3
            request(1) = 0
            request(2) = 2
            SyncLock _syncRoot
                TrySend(request, False)
            End SyncLock
        End Sub

        Private Sub OnResetEvent(ByVal state As Object)
            RequestStatus()
        End Sub

    End Class

End Module
