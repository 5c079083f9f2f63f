' Keeps channel values between zero and a maximum, relaunches configured programs when a watched
' event finds them absent, and drives a device over a serial port. DelayedCounter steps or shifts
' the value at the current channel index, then stores, queues and posts it and raises
' ChannelChanged; its rate setters turn a rate into the timer interval for stepping. ProcessGuard
' builds shared module objects once and hooks three checks that read an enable flag, a path and
' arguments from settings. DefaultHandler and IdleHandler probe and open a port, run a reader
' thread, and stop it before closing.
Imports ProcessRule = DeviceProtocol.ServerListener
Partial Friend Module DeviceProtocol
    Partial Friend NotInheritable Class DelayedCounter
        '####################################################################################

        Public Delegate Sub ValueChangedHandler(ByVal Axis As Integer, ByVal Value As Integer)
        ''' <summary>
        ''' Each delegate takes the axis first; ChannelChangedHandler's (axis, value, index) order
        ''' fits the ChannelChanged raises below, which pass the device id, the new value and the
        ''' channel index.
        ''' </summary>
        Public Delegate Sub ChannelChangedHandler(ByVal Axis As Integer, ByVal Value As Integer, ByVal Index As Integer)
        Public Delegate Sub StateChangedHandler(ByVal Axis As Integer, ByVal State As Boolean)
        Public Delegate Sub SlotChangedHandler(ByVal Axis As Integer, ByVal Value As Integer)
        Public Delegate Sub BitChangedHandler(ByVal Axis As Integer, ByVal Value As Integer, ByVal Direction As Boolean)

        '####################################################################################

        '####################################################################################

        '####################################################################################

        '####################################################################################

        Private Sub ApplyValue(ByRef Axis As Integer, ByRef Value As Integer)
            ' Calls for any other axis are ignored entirely, so no event is raised for them.
            If Axis <> _deviceId Then Return
            ' Interlocked.Exchange stores the new value and returns the old one, so this branch
            ' runs only on a real change; a change stops both ramp timers, records the value and
            ' clears the pending-step and down-armed flags.
            If Value <> System.Threading.Interlocked.Exchange(_activeValue, Value) Then
                Call UpTimer.Stop() : Call DownTimer.Stop()
                Call System.Threading.Interlocked.Exchange(_lastValue, Value)
                Call System.Threading.Interlocked.Exchange(_pendingStep, False)
                Call System.Threading.Interlocked.Exchange(_downArmed, False)
                RaiseEvent StateChanged(Axis, False)
            End If
            ' Raised on every call for this axis, whether or not the value changed; when it did,
            ' StateChanged(False) comes first.
            RaiseEvent ValueChanged(Axis, Value)
        End Sub

        Public Sub StartIncrement()
            ' A device id of zero or less means no device is bound; nothing is stepped and no
            ' timer starts.
            If _deviceId <= 0 Then Return
            ' Stopping first means a repeated call restarts the countdown instead of leaving the
            ' old one running.
            Call UpTimer.Stop()
            ' One unit per call. Example: with _maxValue 100, a value of 99 becomes 100 and is
            ' posted; a further call leaves 100 unchanged, yet the timer below is still started.
            Dim en As Integer = System.Threading.Interlocked.Read(_channelValues(_channelIndex))
            If en < _maxValue Then
                en += 1
                '--------------------------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(_channelValues(_channelIndex), en)
                '--------------------------------------------------------------------------------
                Call _pendingQueue.Enqueue(en)
                ' The value is queued before it is posted; the channel is then marked active with
                ' _maxValue as its limit, the top of the range this ramp heads for, and
                ' ChannelChanged is raised last.
                Call GetDevice().PostFlagsA(_deviceId, en)
                '-------------------------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(_channelActive(_channelIndex), True)
                '-------------------------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(_channelLimits(_channelIndex), _maxValue)
                '--------------------------------------------------------------------------------
                RaiseEvent ChannelChanged(_deviceId, en, _channelIndex)
                '--------------------------------------------------------------------------------
            End If
            '--------------------------------------------------------------------------------
            UpTimer.Interval() = _raiseInterval
            ' Runs whether or not a step was taken, with the interval SetUpRate derived.
            UpTimer.Start()
            '--------------------------------------------------------------------------------
        End Sub

        Public Sub StartDecrement()
            ' Same guard as StartIncrement: no bound device, no step and no timer.
            If _deviceId <= 0 Then Return
            Call DownTimer.Stop()
            Dim en As Integer = System.Threading.Interlocked.Read(_channelValues(_channelIndex))
            ' Mirror of StartIncrement with zero as the floor: a value of 0 is left alone and only
            ' the timer restarts; a value of 1 becomes 0 and is posted.
            If en > 0 Then
                en -= 1
                '--------------------------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(_channelValues(_channelIndex), en)
                '--------------------------------------------------------------------------------
                Call _pendingQueue.Enqueue(en)
                ' Here the device is addressed with the result of GetKey() rather than _deviceId;
                ' the limit set below is 0, the bottom of the range.
                Call GetDevice().PostFlagsA(GetKey(), en)
                '-------------------------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(_channelActive(_channelIndex), True)
                '-------------------------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(_channelLimits(_channelIndex), 0)
                '--------------------------------------------------------------------------------
                RaiseEvent ChannelChanged(_deviceId, en, _channelIndex)
                '--------------------------------------------------------------------------------
            End If
            '--------------------------------------------------------------------------------
            DownTimer.Interval() = _downInterval
            ' Uses the interval SetDownRate derived.
            DownTimer.Start()
            '--------------------------------------------------------------------------------
        End Sub

        Public Sub StopChannel()
            ' No device-id guard, so this works even when no device is bound.
            Call UpTimer.Stop() : Call DownTimer.Stop()
            '--------------------------------------------------------------------------------
            Call System.Threading.Interlocked.Exchange(_channelLimits(_channelIndex), _channelValues(_channelIndex))
            Call System.Threading.Interlocked.Exchange(_channelActive(_channelIndex), False)
            '--------------------------------------------------------------------------------
        End Sub

        ''' <summary>
        ''' Example: with _maxValue 100 and a stored value of 95, AddAmount(5) stores and posts 100,
        ''' while AddAmount(10) would reach 105 and returns without any change; the sum is never
        ''' clamped.
        ''' </summary>
        Public Sub AddAmount(ByVal Value As Integer)
            If _deviceId <= 0 Then Return
            Dim en As Integer = System.Threading.Interlocked.Read(_channelValues(_channelIndex)) + Value
            If en > _maxValue Then Return
            Call System.Threading.Interlocked.Exchange(_channelValues(_channelIndex), en)
            ' The limit follows the value, so no ramp target remains; unlike the step methods, no
            ' timer is touched and ChannelChanged is raised before the device is posted.
            Call System.Threading.Interlocked.Exchange(_channelLimits(_channelIndex), en)
            Call _pendingQueue.Enqueue(en)
            RaiseEvent ChannelChanged(_deviceId, en, _channelIndex)
            Call GetDevice().PostFlagsA(_deviceId, en)
        End Sub

        ''' <summary>
        ''' Example: with a stored value of 3, SubtractAmount(5) gives -2 and returns unchanged,
        ''' while SubtractAmount(3) stores and posts 0.
        ''' </summary>
        Public Sub SubtractAmount(ByVal Value As Integer)
            If _deviceId <= 0 Then Return
            Dim en As Integer = System.Threading.Interlocked.Read(_channelValues(_channelIndex)) - Value
            If en < 0 Then Return
            Call System.Threading.Interlocked.Exchange(_channelValues(_channelIndex), en)
            Call System.Threading.Interlocked.Exchange(_channelLimits(_channelIndex), en)
            Call _pendingQueue.Enqueue(en)
            RaiseEvent ChannelChanged(_deviceId, en, _channelIndex)
            Call GetDevice().PostFlagsA(_deviceId, en)
        End Sub

        Public Function GetUpRate() As Integer
            ' Returns the stored rate, not the derived interval.
            Return _raiseSteps
        End Function

        Public Sub SetUpRate(ByVal Value As Integer)
            _raiseSteps = Value
            If Value > 0 Then
                ' The interval in milliseconds is the rate times 1000 spread over _maxValue steps,
                ' so _maxValue intervals add up to about _raiseSteps times 1000 ms. Example: rate
                ' 5 with _maxValue 100 gives 50; with _maxValue 300 it gives 16.67, which CInt
                ' rounds to 17. The division is floating point, so _maxValue must be nonzero for
                ' CInt to succeed.
                _raiseInterval = CInt((_raiseSteps * 1000) / _maxValue)
            Else
                ' A zero or negative rate picks the shortest interval, 1 ms, rather than disabling
                ' the timer.
                _raiseInterval = 1
            End If
        End Sub

        Public Function GetDownRate() As Integer
            Return _downRate
        End Function

        Public Sub SetDownRate(ByVal Value As Integer)
            _downRate = Value
            If Value > 0 Then
                ' Same arithmetic for the down ramp. Example: rate 2 with _maxValue 100 gives 20
                ' ms.
                _downInterval = CInt((_downRate * 1000) / _maxValue)
            Else
                _downInterval = 1
            End If
        End Sub
    End Class

    '########################################################################################

    Friend NotInheritable Class ProcessGuard
        '####################################################################################

        Private WithEvents BELREBEX As BelrebexDevice
        Private WithEvents CU As ControlGroup

        '####################################################################################

        Private _settingsStore As DecoderDataSetModule.SettingsStore
        ''' <summary>
        ''' Shared, so the setup in Initialize runs once for all instances in the process, not once
        ''' per instance.
        ''' </summary>
        Private Shared _initialized As Boolean

        '########################################################################################

        Public Sub New()
            ' CheckBelrebexRule later reads this session's loaded state.
            BELREBEX = Startup.GetSession()

            '####################################################################################

            CU = New ControlGroup()

            '####################################################################################

            _settingsStore = New DecoderDataSetModule.SettingsStore()

        End Sub

        '####################################################################################

        Public Sub Initialize()
            ' Later calls, from this or any other instance, return at once, so module objects are
            ' not rebuilt and handlers are not registered twice.
            If _initialized Then Return
            ' The license kind decides which encoder PacketEncoder holds: the two named kinds get
            ' FirmwareLoadTask, every other kind LegacyPortSource.
            Select Case Activation.KeyKind
                Case Activation.LicenseKind.XMP_SINGLE, Activation.LicenseKind.XMP_RA
                    PacketEncoder = New FirmwareLoadTask
                Case Else
                    PacketEncoder = New LegacyPortSource
            End Select
            Logger = New Heartbeat
            CentralDb = New SerialPortController
            ' Each handler is registered only after the object its check reads exists:
            ' CheckBelrebexRule reads the session set in the constructor, CheckFileRule reads
            ' DbSync created just before its registration, CheckProcessRule reads InputHooks
            ' created just before its own. Moving a registration earlier could let a check meet an
            ' unset field.
            BelrebexDevice.AddResultHandler(AddressOf CheckBelrebexRule)
            DbSync = New AlertRule
            BelrebexDevice.AddSessionHandler(AddressOf CheckFileRule)
            ActiveSession = New FileRule
            InputHooks = New ProcessRule
            BelrebexDevice.AddVisibleChanged(AddressOf CheckProcessRule)
            ' Set last, after every object and handler is in place.
            _initialized = True
        End Sub

        '########################################################################################

        Private Sub CheckFileRule()
            ' Each Check method has the same shape: return unless its watched object reports
            ' running or loaded, return unless its enable setting is true, then pass the stored
            ' path and arguments to LaunchIfNotRunning.
            If Not DbSync.IsRunning() Then Return
            ' The default is the text of False, so CBool yields False when the setting was never
            ' stored; a stored text that is not a Boolean makes CBool throw.
            Dim Enabled As Boolean = CBool(_settingsStore.GetSettingValue(StringResources.LookupString(1433203673), CStr(False)))
            If Not Enabled Then Return
            ' Path and arguments default to empty; an empty path fails File.Exists, so nothing is
            ' launched.
            Call LaunchIfNotRunning(_settingsStore.GetSettingValue(StringResources.LookupString(1433203685), String.Empty), _settingsStore.GetSettingValue(StringResources.LookupString(1433203696), String.Empty))
        End Sub

        Private Sub CheckBelrebexRule()
            If Not BELREBEX.GetIsLoaded() Then Return
            Dim Enabled As Boolean = CBool(_settingsStore.GetSettingValue(StringResources.LookupString(1433204560), CStr(False)))
            If Not Enabled Then Return
            Call LaunchIfNotRunning(_settingsStore.GetSettingValue(StringResources.LookupString(1433204602), String.Empty), _settingsStore.GetSettingValue(StringResources.LookupString(1433204550), String.Empty))
        End Sub

        Private Sub CheckProcessRule()
            ' Same shape, gated on InputHooks, the ServerListener created in Initialize.
            If Not InputHooks.IsRunning() Then Return
            Dim Enabled As Boolean = CBool(_settingsStore.GetSettingValue(StringResources.LookupString(1433240678), CStr(False)))
            If Not Enabled Then Return
            Call LaunchIfNotRunning(_settingsStore.GetSettingValue(StringResources.LookupString(1433240647), String.Empty), _settingsStore.GetSettingValue(StringResources.LookupString(1433240623), String.Empty))
        End Sub

        Private Sub LaunchIfNotRunning(ByVal FilePath As String, ByVal Args As String)
            ' File.Exists returns False for an empty or missing path, so nothing starts unless the
            ' file is present.
            If Not System.IO.File.Exists(FilePath) Then Return
            Dim Started As Boolean = False
            Dim IsPAF As Boolean = False, IsJava As Boolean = False
            Dim ProcessName As String = String.Empty
            Dim InfoFile As New System.IO.FileInfo(FilePath)
            ' The upper-cased extension and name are compared with looked-up resource strings,
            ' which must be upper case to match; each match builds ProcessName, a WMI query text,
            ' from a format string and the file name.
            If UCase(InfoFile.Extension) = StringResources.LookupString(1433240629) Then
                IsJava = True
                ProcessName = String.Format(StringResources.LookupString(1433240586), InfoFile.Name)
            End If
            ' When both checks match, IsJava stays set, so the Java branch runs, but with the
            ' ProcessName built here, since this assignment comes second.
            If (UCase(InfoFile.Name) = StringResources.LookupString(1433240755)) Or
                (UCase(InfoFile.Name) = StringResources.LookupString(1433240708)) Then
                IsPAF = True
                ProcessName = String.Format(StringResources.LookupString(1433240724), InfoFile.Name)
            End If

            ' IsJava takes precedence over IsPAF; with neither set, the file is checked as a plain
            ' executable by module path.
            If IsJava Then
                Try
                    ' Any object the query returns counts as a running instance, whatever its
                    ' arguments; a failing query is swallowed, leaving Started False, so the
                    ' program is launched.
                    Dim ProcessCollection As New System.Management.ManagementObjectSearcher(ProcessName)
                    Dim ProcessSet As System.Management.ManagementObjectCollection = ProcessCollection.Get
                    If ProcessSet.Count > 0 Then Started = True
                Catch ex As Exception 'quien se atreve a usar java??
                End Try
            ElseIf IsPAF Then
                Try
                    ' Same query mechanics, but here each result's command line must contain both
                    ' the path and the arguments.
                    Dim ProcessCollection As New System.Management.ManagementObjectSearcher(ProcessName)
                    Dim ProcessSet As System.Management.ManagementObjectCollection = ProcessCollection.Get
                    For Each ManagObj As System.Management.ManagementObject In ProcessSet
                        Dim CmdLine As String = Convert.ToString(ManagObj(StringResources.LookupString(1433240874)))
                        ' InStr returns 1 for an empty search string, so with empty Args any
                        ' instance whose command line contains the path counts as running. A
                        ' process with no readable command line reads as an empty string and is
                        ' skipped, so the search goes on.
                        If ((InStr(CmdLine, FilePath) >= 1) And (InStr(CmdLine, Args) >= 1)) Then
                            Started = True
                            Exit For
                        End If
                    Next
                Catch ex As Exception 'quien se atreve a usar pocket access?.
                End Try
            Else
                ' Process.MainModule throws for processes whose modules cannot be read, such as
                ' those of another bitness or higher privilege; the exception is swallowed and
                ' that process skipped.
                For Each Process As Process In Process.GetProcesses
                    Try
                        ' The comparison is an exact string match on the full path and ignores
                        ' Args, so FilePath must be spelled as the module path is reported for a
                        ' running copy to be found.
                        If Process.MainModule.FileName = FilePath Then Started = True : Exit For
                    Catch ex As Exception
                    End Try
                Next
            End If

            If Not Started Then
                ' Process.Start can return Nothing when no new process is created; otherwise the
                ' handle is disposed at once, which releases the Process object but leaves the
                ' started program running.
                Dim TmpProc As Process = Process.Start(FilePath, Args)
                If TmpProc IsNot Nothing Then TmpProc.Dispose()
            End If
        End Sub
    End Class

    '########################################################################################


    Private NotInheritable Class DefaultHandler
        Inherits DeviceDriverBase
        '#####################################################################################

        Dim WithEvents ComPort As New System.IO.Ports.SerialPort

        ''' <summary>
        ''' Used for every outgoing write and every incoming pair, plus the reader's start, end and
        ''' error text.
        ''' </summary>
        Dim _codec As LogCore.ReceiveLogger
        Dim _frameStore As BitOps
        '------------------------------------------------------------------------------------
        Dim _syncRoot As New Object

        '************************************************************************************

        Friend Structure Frame
            ''' <summary>
            ''' Index is carried along, but SendFrame transmits only Channel and Value.
            ''' </summary>
            Public Index As Byte
            Public Channel As Byte
            Public Value As Byte
        End Structure

        ''' <summary>
        ''' Writes from the channel-set method are handed to this queue instead of being sent on the
        ''' caller's thread.
        ''' </summary>
        Dim _dispatcher As ContextDispatch.ContextDispatchQueue '' tuve que poner un nivel mas de paralelismo para que funcione.
        Dim _worker As System.Threading.Thread
        ''' <summary>
        ''' Read through Interlocked.Read, which takes a Long; True widens to -1, which is why the
        ''' checks compare with -1 and 0.
        ''' </summary>
        Dim _stopRequested As Boolean, _readerActive As Boolean

        '************************************************************************************

        Public Sub New()
            _codec = New LogCore.ReceiveLogger
            _frameStore = New BitOps
            _dispatcher = New ContextDispatch.ContextDispatchQueue
        End Sub

        '************************************************************************************

        Public Overrides Function GetBaudRates() As Object()
            ' Offered fastest first.
            Dim sg(3) As Object
            sg(0) = 19200
            sg(1) = 9600
            sg(2) = 4800
            sg(3) = 2400
            Return sg
        End Function

        '************************************************************************************

        Public Overrides Function Open2(ByVal PortName As String, ByVal BaseRate As Integer) As Boolean
            ' Only a closed driver is configured and opened; when already open, the function falls
            ' through and reports the current state, True.
            If System.Threading.Interlocked.Read(IsOpen) = 0 Then
                '------------------------------------------------------------------------------------
                With ComPort
                    ' 8 data bits, no parity, one stop bit, no handshake, with RTS raised.
                    .Parity = System.IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = System.IO.Ports.StopBits.One
                    .Handshake = System.IO.Ports.Handshake.None
                    .RtsEnable = True
                End With
                '------------------------------------------------------------------------------------
                If (PortName <> String.Empty) And (BaseRate <> 0) Then
                    ' ProbePort opens and closes the port itself, so the port is opened again
                    ' below once the probe succeeds. An empty or Nothing port name, which compares
                    ' equal to String.Empty in VB, or a zero rate fails before any probe.
                    If Me.ProbePort(PortName, BaseRate) = True Then
                        '------------------------------------------------------------------
                        'probe connection
                        '------------------------------------------------------------------
                        ComPort.Open()
                        ' The FF 00 pair is logged before it is written, as SendFrame does for
                        ' every frame.
                        Call _codec.LogReceivedBytes(New Byte() {&HFF, &H0})
                        ComPort.Write(New Byte() {&HFF, &H0}, 0, 2) ' latch command bits to avoid lose command when swap
                        '------------------------------------------------------------------
                        Dim Status As New Frame
                        ' SendFrame adds &H80 to the channel, so this status frame goes out as FE
                        ' 50; the input buffer is then emptied so bytes received so far are
                        ' dropped before the reader starts.
                        Status.Channel = &H7E : Status.Value = &H50 : Status.Index = &H0
                        Call Me.SendFrame(Status)
                        ComPort.DiscardInBuffer()
                        ' Set before the reader thread starts, because ReadLoop leaves at once
                        ' while IsOpen reads 0.
                        Call System.Threading.Interlocked.Exchange(IsOpen, True)

                        '------------------------------------------------------------------
                        'configure io bits
                        Call MyClass.RaiseStatusChanged(True)
                        ' The same frame with value &H90 goes out as FE 90.
                        Status.Value = &H90
                        Call Me.SendFrame(Status)
                        '-----------------------------------------------------------------
                        'Start read cache thread
                        _worker = New System.Threading.Thread(AddressOf Me.ReadLoop)
                        ' Cleared before Start so a flag left set by an earlier Close2 does not
                        ' end the new loop at once. The thread is not marked as background, so it
                        ' keeps the process alive until Close2 stops it.
                        Call System.Threading.Interlocked.Exchange(_stopRequested, False)
                        _worker.Start()
                    Else
                        Call System.Threading.Interlocked.Exchange(IsOpen, False)
                        ' Return Nothing in a Boolean function yields False.
                        Return Nothing
                    End If
                Else
                    Call System.Threading.Interlocked.Exchange(IsOpen, False)
                    Return Nothing
                End If
            End If
            Return CBool(System.Threading.Interlocked.Read(IsOpen))
        End Function

        '************************************************************************************

        Public Overrides Sub Close2()
            ' -1 is True read as a Long; a closed driver is left untouched.
            If System.Threading.Interlocked.Read(IsOpen) = -1 Then
                Call System.Threading.Interlocked.Exchange(_stopRequested, True)
                ' Waits until ReadLoop has left its loop and cleared _readerActive, so the reader
                ' has stopped before the closing frame is written and the port closed.
                While System.Threading.Interlocked.Read(_readerActive) = -1
                    System.Threading.Thread.Sleep(1)
                End While
                '------------------------------------------------------------------------------------
                'Set channels to output
                '------------------------------------------------------------------------------------
                Dim Status As New Frame
                ' Sends FE 50, the same status frame Open2 sends first.
                Status.Channel = &H7E : Status.Value = &H50 : Status.Index = &H0
                Call Me.SendFrame(Status)
                ComPort.DiscardInBuffer()
                '--------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(IsOpen, False)
                ' Listeners hear of the close before the port itself is closed.
                Call MyClass.RaiseStatusChanged(False)
                '--------------------------------------------------------------
                _worker = Nothing

                If ComPort.IsOpen Then ComPort.Close()
            End If
        End Sub

        '************************************************************************************
        Function ProbePort(ByVal name As String, ByVal rate As Integer) As Boolean
            ' The port is opened only for this exchange and closed again before every return.
            Dim _ack As Byte
            Dim outBuf(1) As Byte, inbuf(0) As Byte
            ' The probe sends 7F 00 and waits for a single reply byte.
            outBuf(0) = &H7F : outBuf(1) = 0
            ComPort.PortName = name
            ComPort.BaudRate = rate
            ' With 1000 ms timeouts, a silent port makes Read throw after one second, and the
            ' Catch below closes the port and returns False.
            ComPort.ReadTimeout = 1000
            ComPort.WriteTimeout = 1000

            Try
                ComPort.Open()
            Catch ex As Exception
                Return False
            End Try
            '-----------------------------------------------------------------------------------------------
            Try ' Buffers de Salida y entrada
                ComPort.DiscardInBuffer()
                ComPort.DiscardOutBuffer()

                ComPort.Write(outBuf, 0, 2)
                ComPort.Read(inbuf, 0, 1)
                ' Only the top bit of the reply is kept.
                _ack = inbuf(0) And &H80
            Catch ex As Exception
                ComPort.Close()
                Return False
            End Try

            '-----------------------------------------------------------------------------------------------
            ComPort.Close()
            ' Comparisons bind tighter than Or, and after masking _ack can only be &H0 or &H80, so
            ' any single byte read in time counts as success.
            Return _ack = &H80 Or _ack = &H0
            '-----------------------------------------------------------------------------------------------
        End Function

        '************************************************************************************

        Private Sub SendFrame(ByVal CmdStr As Frame)
            ' Channel is a Byte and &H80 an Integer, so the sum is computed as Integer and
            ' narrowed back; a Channel of &H80 or more overflows, the exception is swallowed and
            ' nothing is sent. Example: channel &H05 goes out as &H85.
            Dim outBuf(1) As Byte
            ' The lock shared with ReadLoop keeps a write from interleaving with the read of a
            ' byte pair.
            SyncLock _syncRoot
                Try
                    outBuf(0) = CmdStr.Channel + &H80 : outBuf(1) = CmdStr.Value
                    Call _codec.LogReceivedBytes(outBuf)
                    ComPort.Write(outBuf, 0, 2)
                Catch Ex As Exception
                End Try
            End SyncLock
        End Sub

        '************************************************************************************
        Private Sub ReadLoop()
            Call _codec.LogReceivedText(StringResources.LookupString(1433241323))

            Dim inbuf(1) As Byte
            Dim Msg As Boolean = False

            ' Set before the loop so Close2's wait has something to wait on.
            Call System.Threading.Interlocked.Exchange(_readerActive, True)
            Try
            ' Both flags are re-read on every pass, so either a close or a stop request ends the
            ' loop.
            Do While (System.Threading.Interlocked.Read(IsOpen) = -1) And (System.Threading.Interlocked.Read(_stopRequested) = 0)

                SyncLock _syncRoot
                    '-----------------------------------------------------------------------------------
                    If ComPort.BytesToRead >= 2 Then
                        '-----------------------------------------------------------------------------------
                        Try
                            ' Bytes are taken in fixed pairs, channel byte then value byte;
                            ' waiting for two means a lone byte stays in the buffer until its
                            ' partner arrives.
                            ComPort.Read(inbuf, 0, 2)
                            '--------------------------------------------------------------------------------------
                            Call _codec.LogReceivedPacket(inbuf)
                            ' The pair is decoded after the lock is released, so FrameReceived
                            ' handlers run outside it. The top bit of the first byte is masked off
                            ' to give the channel, StateTable(channel, 0) is swapped with the
                            ' value, and the event fires only when it changed. Example: bytes 85
                            ' 3C set channel 5 to &H3C and raise once; the same pair again raises
                            ' nothing.
                            Msg = True
                            '--------------------------------------------------------------------------------------
                        Catch
                            ' A failed read ends the loop; the thread then clears _readerActive
                            ' and exits.
                            Exit Do
                        End Try
                        '--------------------------------------------------------------------------------------
                    Else
                        Msg = False
                    End If
                End SyncLock
                '-----------------------------------------------------------------------------------
                '-----------------------------------------------------------------------------------
                If Msg Then
                    '-----------------------------------------------------------------------------------
                    If System.Threading.Interlocked.Exchange(Me.StateTable(CInt(inbuf(0) And &H7F), 0), inbuf(1)) <> inbuf(1) Then
                        '-----------------------------------------------------------------------------------
                        Call Me.RaiseFrameReceived(CByte(inbuf(0) And &H7F), inbuf(1), 0)
                    End If
                    '-----------------------------------------------------------------------------------
                Else
                    ' Sleeps 1 ms when fewer than two bytes are waiting, rather than spinning.
                    System.Threading.Thread.Sleep(1)
                End If
                '-----------------------------------------------------------------------------------
            Loop
            Catch ex As Exception
                ' Any other exception is logged as text and also ends the thread.
                Call _codec.LogReceivedText(ex.ToString())
            End Try

            ' Reached on every exit path, which is what lets Close2 stop waiting.
            Call System.Threading.Interlocked.Exchange(_readerActive, False)
            Call _codec.LogReceivedText(StringResources.LookupString(1433241331))
        End Sub

        '************************************************************************************

        Public Overrides Sub __n773633e284780ee19adee8cc(ByVal Channel As Byte, ByVal Value As Byte, Optional ByVal Vector As Byte = 0)
            '--------------------------------------------------------------
            'Si el Valor del Registro del Canal cambio
            If System.Threading.Interlocked.Exchange(Me.StateTable(Channel, Vector), Value) <> Value Then
                ' Only a changed register is sent: StateTable(Channel, Vector) is swapped with the
                ' new value and the old one compared, so repeating a value sends nothing, and
                ' since ReadLoop updates StateTable(channel, 0), a value just reported by the
                ' device for vector 0 is not sent back. The frame is queued with SendFrame as the
                ' work item, so the caller does not wait for the port.
                Dim Cmd As New Frame
                Cmd.Channel = Channel : Cmd.Value = Value : Cmd.Index = Vector
                '--------------------------------------------------------------------------------------
                'La version anterior de este codigo no soportaba Reentrada a la hora
                'de arrojar los comandos reiterativos que buscan completar LA DEFICIENCIA
                'DE MI COMANDO DATA OUT. A mi entender una cola de threads, lo solucione.
                '--------------------------------------------------------------------------------------
                Call _dispatcher.Enqueue(AddressOf Me.SendFrame, Cmd)

            End If
        End Sub
    End Class

    '***************************************************************************************
    Partial Private NotInheritable Class IdleHandler
        Inherits DeviceDriverBase
        '####################################################################################
        Private WithEvents ComPort As New System.IO.Ports.SerialPort
        Private _readerThread As System.Threading.Thread
        ''' <summary>
        ''' Read through Interlocked.Read, where True becomes -1.
        ''' </summary>
        Private _closing, _pollingRunning As Boolean
        '--------------------------------------------------------------------------------------
        Dim _syncRoot As New Object
        Dim _pendingFrames As New Queue(Of Byte())
        Dim _codec As LogCore.ReceiveLogger
        '************************************************************************************

        Sub New()
            _codec = New LogCore.ReceiveLogger
        End Sub

        '************************************************************************************

        Public Overrides Function GetBaudRates() As Object()
            Dim sg(3) As Object
            sg(0) = 19200
            sg(1) = 9600
            sg(2) = 4800
            sg(3) = 2400
            Return sg
        End Function

        '************************************************************************************

        Public Overrides Function Open2(ByVal PortName As String, ByVal BaseRate As Integer) As Boolean
            ' Unlike DefaultHandler, Open2 on an already open driver returns False (Nothing)
            ' rather than True.
            If Not (System.Threading.Interlocked.Read(IsOpen) = 0) Then Return Nothing
            '------------------------------------------------------------------------------------
            With ComPort
                .Parity = System.IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = System.IO.Ports.StopBits.One
                '------------------------------------------------------------------------------------
                .Handshake = System.IO.Ports.Handshake.None
                ' Here RTS and DTR are both held low.
                .RtsEnable = False
                .DtrEnable = False
            End With
            '------------------------------------------------------------------------------------

            If (PortName <> String.Empty) And (BaseRate <> 0) Then
                ' After TestPort passes, the port is opened and only the FF 00 pair is logged and
                ' written; no status frames follow.
                If Me.TestPort(PortName, BaseRate) = True Then
                    '------------------------------------------------------------------
                    'probe connection
                    '------------------------------------------------------------------
                    ComPort.Open() : Call _codec.LogReceivedBytes(New Byte() {&HFF, &H0})
                    ComPort.Write(New Byte() {&HFF, &H0}, 0, 2)
                    '------------------------------------------------------------------

                    Call System.Threading.Interlocked.Exchange(IsOpen, True)

                    '------------------------------------------------------------------
                    'configure io bits
                    Call MyClass.RaiseStatusChanged(True)
                    '-----------------------------------------------------------------
                    'Start read cache thread
                    _readerThread = New System.Threading.Thread(AddressOf Me.PollLoop)
                    ' A background thread does not keep the process alive, so an unclosed driver
                    ' does not block exit.
                    _readerThread.IsBackground = True

                    ' Cleared before Start, so a flag left set by an earlier Close2 does not stop
                    ' the new thread.
                    Call System.Threading.Interlocked.Exchange(_closing, False)

                    _readerThread.Start()
                    ' IsOpen is set a second time after the thread starts; it is already True from
                    ' above.
                    Call System.Threading.Interlocked.Exchange(IsOpen, True)

                    Return True
                Else
                    Call System.Threading.Interlocked.Exchange(IsOpen, False)
                    Return False
                End If
            End If
            ' Reached for an empty port name or a zero rate.
            Call System.Threading.Interlocked.Exchange(IsOpen, False)
            Return False
        End Function

        '************************************************************************************

        Public Overrides Sub Close2()
            If System.Threading.Interlocked.Read(IsOpen) = -1 Then
                ' IsOpen is cleared and listeners are told before the thread is asked to stop, the
                ' reverse of DefaultHandler's order, and no closing frame is sent.
                Call System.Threading.Interlocked.Exchange(IsOpen, False)
                Call MyClass.RaiseStatusChanged(False)
                Call System.Threading.Interlocked.Exchange(_closing, True)
                ' Waits until _pollingRunning reads False before the port is closed.
                While System.Threading.Interlocked.Read(_pollingRunning) = -1
                    System.Threading.Thread.Sleep(1)
                End While
                '--------------------------------------------------------------
                Try
                    ' Errors from Close are swallowed so the final IsOpen clear always runs.
                    ComPort.Close()
                Catch Ex As Exception
                End Try
                '--------------------------------------------------------------
                Call System.Threading.Interlocked.Exchange(IsOpen, False)

            End If
        End Sub
    End Class
End Module
