' Owns a serial link. Connect reads port, channel and priority settings, opens the port and seeds
' a 128-by-3 value table from ErrorNotifier cells. It then starts ReadLoop on its own thread and
' subscribes to device and port events. Incoming bytes reach fce from both ReadLoop and the
' DataReceived handler; both hold _portLock, so these two calls never overlap. Disconnect signals
' ReadLoop through _closing, waits on _readerRunning until the loop has exited, and only then
' closes the port.
Imports System.Threading

Partial Friend Module DeviceProtocol
    Partial Friend NotInheritable Class SerialPortController

        Private _settings As New DecoderDataSetModule.SettingsStore
        Private WithEvents ErrorNotifier As New SxDevice
        Private WithEvents ChannelControl As BelrebexDevice = Startup.GetSession()
        Private _log As New LogCore.SendLogger
        ''' <summary>
        ''' _priorities(i) selects which ErrorNotifier cell seeds column i of _valueTable for each
        ''' address.
        ''' </summary>
        Private _priorities() As Byte = New Byte(2) {}
        Private _statusByte As Byte
        ''' <summary>
        ''' Rows 0 to 111 hold per-address bytes and row 127 holds the phase bit; each of the three
        ''' columns matches one entry of _priorities.
        ''' </summary>
        Private _valueTable(127, 2) As Byte
        Private WithEvents ComPort As New IO.Ports.SerialPort
        Private _connected As Boolean
        Private _hasFault As Boolean
        Private _hasWarning As Boolean
        Private _channelEnabled() As Boolean = New Boolean(1) {}
        Private _resetPending As Boolean = False
        Private _frameDelayMs As Integer
        Private _multiChannel As Boolean
        Private _channelCount As Integer = 1
        Private _pollThread As Threading.Thread
        Private _closing As Boolean
        Private _readerRunning As Boolean
        Private _monitor As New ContextDispatch.ContextDispatchQueue
        ''' <summary>
        ''' Serialises the port access in ReadLoop, in OnDataReceived and in the Close call in
        ''' Disconnect.
        ''' </summary>
        Private _portLock As New Object

        Public Function Connect() As Boolean
            ' Nothing happens unless ChannelControl reports running. A second call while already
            ' connected skips setup and still returns True.
            If ChannelControl.GetIsRunning() Then
                If Not _connected Then
                    Try
                        ' A rejected port name is logged, and Connect fails before the port is
                        ' configured further.
                        ComPort.PortName = _settings.GetSettingValue(StringResources.LookupString(1433204252), String.Empty)
                    Catch ex As Exception
                        _log.LogSentText(ex.ToString)
                        Return False
                    End Try
                    ComPort.BaudRate = CInt(_settings.GetSettingValue(StringResources.LookupString(1433204462), StringResources.LookupString(1433173496)))
                    ComPort.Parity = IO.Ports.Parity.None
                    ComPort.DataBits = 8
                    ComPort.StopBits = IO.Ports.StopBits.One
                    ComPort.Handshake = IO.Ports.Handshake.None
                    ComPort.RtsEnable = True
                    ComPort.DtrEnable = True
                    ComPort.DiscardNull = False
                    ' ReceivedBytesThreshold stays at its default, 1: Mono's SerialPort does not implement the setter.
                    _channelCount = CInt(_settings.GetSettingValue(StringResources.LookupString(1433204354), StringResources.LookupString(1433146302)))
                    ' Base delay in milliseconds from the byte rate: at 9600 baud, 40000 / 1200 =
                    ' 33.3, which rounds up to 34. The branches below then add either a configured
                    ' amount or a fixed 200.
                    _frameDelayMs = CInt(Math.Ceiling(40000 / (ComPort.BaudRate / 8)))
                    _multiChannel = CBool(_settings.GetSettingValue(StringResources.LookupString(1433204434), CStr(False)))
                    _priorities(0) = 0
                    _priorities(1) = 1
                    _priorities(2) = 2
                    ' In multi-channel mode, the channel count decides how many priority settings
                    ' are read. A count outside 1 to 3 keeps the defaults 0, 1, 2.
                    If _multiChannel Then
                        Select Case _channelCount
                            Case 1
                                _priorities(0) = CByte(_settings.GetSettingValue(StringResources.LookupString(1433204476), StringResources.LookupString(1433146302)))
                            Case 2
                                _priorities(0) = CByte(_settings.GetSettingValue(StringResources.LookupString(1433204476), StringResources.LookupString(1433146302)))
                                _priorities(1) = CByte(_settings.GetSettingValue(StringResources.LookupString(1433204430), StringResources.LookupString(1433146302)))
                                ' Equal priorities would seed two columns from the same cell, so
                                ' duplicates make Connect fail before the port is opened.
                                If _priorities(0) = _priorities(1) Then
                                    Return False
                                End If
                            Case 3
                                _priorities(0) = CByte(_settings.GetSettingValue(StringResources.LookupString(1433204476), StringResources.LookupString(1433146302)))
                                _priorities(1) = CByte(_settings.GetSettingValue(StringResources.LookupString(1433204430), StringResources.LookupString(1433146302)))
                                _priorities(2) = CByte(_settings.GetSettingValue(StringResources.LookupString(1433204416), StringResources.LookupString(1433146302)))
                                If _priorities(0) = _priorities(1) Or _priorities(0) = _priorities(2) Or _priorities(1) = _priorities(2) Then
                                    Return False
                                End If
                        End Select
                        _frameDelayMs += CInt(_settings.GetSettingValue(StringResources.LookupString(1433204587), StringResources.LookupString(1433146302)))
                    Else
                        ' Single-channel mode seeds column 0 from cell 9 when more than one
                        ' channel is configured and from cell 0 otherwise. It adds a fixed 200 ms
                        ' to the delay.
                        If _channelCount > 1 Then
                            _priorities(0) = 9
                        Else
                            _priorities(0) = 0
                        End If
                        _frameDelayMs += 200
                    End If
                    _statusByte = 0
                    Dim address As Byte
                    _log.LogSentText(StringResources.LookupString(1433240888) & ComPort.PortName & StringResources.LookupString(1433240859) & ComPort.BaudRate & StringResources.LookupString(1433241070))
                    Try
                        ComPort.Open()
                    Catch ex As Exception
                        _log.LogSentText(ex.ToString)
                        Return False
                    End Try
                    _log.LogSentText(StringResources.LookupString(1433253663) & _channelCount)
                    _log.LogSentText(StringResources.LookupString(1433253860) & _frameDelayMs)
                    _hasFault = False
                    _hasWarning = False
                    _channelEnabled(0) = False
                    _channelEnabled(1) = False
                    _resetPending = False
                    _connected = True
                    ' Seeds each address row from the current ErrorNotifier cells before any
                    ' handler is attached.
                    For address = 0 To 111
                        Interlocked.Exchange(_valueTable(address, 0), ErrorNotifier.ReadCell(address, _priorities(0)))
                        Interlocked.Exchange(_valueTable(address, 1), ErrorNotifier.ReadCell(address, _priorities(1)))
                        Interlocked.Exchange(_valueTable(address, 2), ErrorNotifier.ReadCell(address, _priorities(2)))
                    Next address
                    ' Row 127 keeps only bit 7 of the phase, so each column holds 0 or 128.
                    Interlocked.Exchange(_valueTable(127, 0), CByte(ChannelControl.GetPhase() And 128))
                    Interlocked.Exchange(_valueTable(127, 1), CByte(ChannelControl.GetPhase() And 128))
                    Interlocked.Exchange(_valueTable(127, 2), CByte(ChannelControl.GetPhase() And 128))
                    ChannelControl.SetIsLoaded(True)
                    _pollThread = New Threading.Thread(AddressOf ReadLoop)
                    ' _closing must be cleared before Start; if an earlier Disconnect left it
                    ' True, ReadLoop would end on its first test.
                    Interlocked.Exchange(_closing, False)
                    _pollThread.Start()
                    BelrebexDevice.AddModeHandler(New BelrebexDevice.ChannelOpenedHandler(AddressOf fcj))
                    SxDevice.AddCellWrittenListener(New SxDevice.SxEventHandler(AddressOf fcg))
                    AddHandler ComPort.ErrorReceived, AddressOf fci
                    AddHandler ComPort.DataReceived, AddressOf OnDataReceived
                    BelrebexDevice.AddCountHandler(New BelrebexDevice.RunningChangedHandler(AddressOf fck))
                End If
                Return True
            End If
            Return False
        End Function

        Public Sub Disconnect()
            ' Only a connected instance is torn down, so repeated calls do nothing.
            If Interlocked.Read(_connected) = True Then
                BelrebexDevice.RemoveModeHandler(New BelrebexDevice.ChannelOpenedHandler(AddressOf fcj))
                SxDevice.RemoveCellWrittenListener(New SxDevice.SxEventHandler(AddressOf fcg))
                RemoveHandler ComPort.ErrorReceived, AddressOf fci
                RemoveHandler ComPort.DataReceived, AddressOf OnDataReceived
                BelrebexDevice.RemoveCountHandler(New BelrebexDevice.RunningChangedHandler(AddressOf fck))
                ' Clearing _connected and setting _closing both end ReadLoop's While test. The
                ' spin below then waits for its Finally to clear _readerRunning, so the port is
                ' not closed under a running read.
                Interlocked.Exchange(_connected, False)
                Interlocked.Exchange(_closing, True)
                While Interlocked.Read(_readerRunning) = True
                    Thread.Sleep(1)
                End While
                ComPort.RtsEnable = False
                ComPort.DtrEnable = False
                ' Taking _portLock keeps Close from running while OnDataReceived is inside fce.
                SyncLock _portLock
                    Try
                        ComPort.Close()
                    Catch ex As Exception
                        _log.LogSentText(ex.ToString)
                    End Try
                End SyncLock
                ChannelControl.SetIsLoaded(False)
                _hasFault = False
                _hasWarning = False
                _channelEnabled(0) = False
                _channelEnabled(1) = False
                _resetPending = False
            End If
        End Sub

        ''' <summary>
        ''' Runs on _pollThread until the link closes. Each pass checks BytesToRead under _portLock
        ''' and calls fce when data is waiting.
        ''' </summary>
        Private Sub ReadLoop()
            Dim idleCount As Integer
            Dim bytesAvailable As Integer
            Interlocked.Exchange(_readerRunning, True)
            Try
            While Interlocked.Read(_connected) = True And Interlocked.Read(_closing) = False And ComPort.IsOpen
                SyncLock _portLock
                    bytesAvailable = ComPort.BytesToRead
                    If bytesAvailable >= 1 Then
                        fce()
                        idleCount = 0
                    Else
                        idleCount += 1
                    End If
                End SyncLock
                ' After more than 100 consecutive empty checks, each further pass sleeps 1 ms so
                ' an idle line does not spin at full speed. The next byte resets idleCount and
                ' restores tight polling.
                If idleCount > 100 Then
                    bytesAvailable = 0
                    Thread.Sleep(1)
                End If
            End While
            Catch ex As Exception
                _log.LogSentText(ex.ToString)
            Finally
                ' Placed in Finally so that Disconnect's wait ends even when the loop exits
                ' through an exception.
                Interlocked.Exchange(_readerRunning, False)
            End Try
        End Sub

        ''' <summary>
        ''' The IsOpen check is made under the lock because Disconnect may have closed the port
        ''' before this handler acquires it.
        ''' </summary>
        Private Sub OnDataReceived(ByVal sender As Object, ByVal e As IO.Ports.SerialDataReceivedEventArgs)
            SyncLock _portLock
                If ComPort.IsOpen AndAlso ComPort.BytesToRead >= 1 Then
                    fce()
                End If
            End SyncLock
        End Sub

    End Class
End Module
