Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' Common base for command-station interfaces. The overridable members default to "not
    ''' supported": False, 0, or no action.
    ''' </summary>
    Friend MustInherit Class DeviceBase

        Friend Ports() As String
        Friend Label As String
        ''' <summary>
        ''' DataBlock is a Structure, so GetState returns a copy. The array fields inside the copy
        ''' still refer to the same arrays.
        ''' </summary>
        Friend State As DataBlock = New DataBlock

        Public Event SomethingHappened As ProgressHandler
        Public Event FilterWatchdogReceived As StatusHandler

        Public MustOverride Function OpenPort(ByVal PortName As String, ByVal BaudRate As Integer) As Boolean

        Public MustOverride Sub ClosePort()

        Public MustOverride Function SetValue(ByVal Adr As Integer, ByVal De0 As Byte, ByVal De3 As Byte, ByVal De4 As String, Optional ByVal FahrE As Boolean = False) As Boolean

        Public MustOverride Property IsEnabled() As Boolean

        ''' <summary>
        ''' Busy means the link is up and its poll loop may run. Heirs with their own flag override
        ''' both; LegacyPortSource keeps its own IsBusy property.
        ''' </summary>
        Public Overridable Function IsBusy() As Boolean
            Return _busyFlag
        End Function

        Public Overridable Sub SetBusy(ByVal value As Boolean)
            _busyFlag = value
        End Sub

        Private _busyFlag As Boolean

        ''' <summary>
        ''' Track power. The default goes through the IsEnabled property.
        ''' </summary>
        Public Overridable Sub SetEnabled(ByVal value As Boolean, Optional ByVal force As Boolean = False)
            IsEnabled = value
        End Sub

        ''' <summary>
        ''' The open routine under its hidden name (ControlGroup calls it); the default opens with
        ''' OpenPort.
        ''' </summary>
        Public Overridable Function __nf2feabf6f7df87533e7829b4(ByVal PortName As String, ByVal BaudRate As Integer) As Boolean
            Return OpenPort(PortName, BaudRate)
        End Function

        ''' <summary>
        ''' The close routine under its hidden name; the default closes with ClosePort.
        ''' </summary>
        Public Overridable Sub __nbd8009f9bc12bdab01309f3a()
            ClosePort()
        End Sub

        Public Overridable Function SX1_Connect(ByVal COM As String, ByVal baud As Integer) As Boolean
            Return OpenPort(COM, baud)
        End Function

        Public Overridable Sub SX1_Disconnect()
            ClosePort()
        End Sub

        ''' <summary>
        ''' Loads a firmware file for the update (hidden name). Drivers without an update report
        ''' failure.
        ''' </summary>
        Friend Overridable Function __nf071befed12232204847f3bb(ByVal fileName As String) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Starts the firmware update (hidden name). Drivers without an update do nothing.
        ''' </summary>
        Friend Overridable Sub __nd8135d4d7916801dfde8c1c2(Optional ByVal verify As Boolean = True)
        End Sub

        Friend Function ValidateInfo(ByVal fileName As String) As Boolean
            Return __nf071befed12232204847f3bb(fileName)
        End Function

        Friend Sub StartLiveUpdate(ByVal verify As Boolean)
            __nd8135d4d7916801dfde8c1c2(verify)
        End Sub

        Friend Sub [Stop]()
            __nbd8009f9bc12bdab01309f3a()
        End Sub

        ''' <summary>
        ''' A failed update start is tried again (the caller counts the tries).
        ''' </summary>
        Friend Sub RetryConnection(ByVal verify As Boolean)
            __nd8135d4d7916801dfde8c1c2(verify)
        End Sub

        Friend Sub AddProgressListener(ByVal handler As ProgressHandler)
            AddHandler SomethingHappened, handler
        End Sub

        Friend Sub RemoveProgressListener(ByVal handler As ProgressHandler)
            RemoveHandler SomethingHappened, handler
        End Sub

        Friend Sub AddStatusListener(ByVal handler As StatusHandler)
            AddHandler FilterWatchdogReceived, handler
        End Sub

        Friend Sub RemoveStatusListener(ByVal handler As StatusHandler)
            RemoveHandler FilterWatchdogReceived, handler
        End Sub

        ''' <summary>
        ''' Subclasses that do not override this report failure and leave value unchanged.
        ''' </summary>
        Public Overridable Function TryReadCell(ByVal address As Integer, ByRef value As Byte, ByVal verify As Boolean, ByVal force As Boolean, ByVal retries As Integer) As Boolean
            Return False
        End Function

        Public Overridable Function TryWriteCell(ByVal address As Integer, ByRef value As Byte, ByVal verify As Boolean, ByVal force As Boolean, ByVal retries As Integer) As Boolean
            Return False
        End Function

        Public Overridable Function ApplyRecord(ByRef record As ConfigBlock.ChannelConfig, ByVal force As Boolean) As Boolean
            Return False
        End Function

        Public Overridable Function TryEncodeFrame(ByVal command As Byte, ByRef result As Byte, ByVal first As Byte, ByVal second As Byte, ByVal third As Byte) As Boolean
            Return False
        End Function

        Public Overridable Function ValidateFrame(ByVal EnArray() As Byte) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Returns the number of entries written. The base writes none and leaves the array
        ''' unchanged.
        ''' </summary>
        Public Overridable Function FillSnapshot(ByRef jfAd() As BelrebexDevice.ChannelUpdate) As Integer
            Return 0
        End Function

        Public Overridable Sub ClearSlots()
        End Sub

        Public Shared Function GetPortNames() As String()
            Return Startup.FolderNames
        End Function

        Public Shared Function GetSpeedNames() As String()
            Return Startup.FileNames
        End Function

        ''' <summary>
        ''' Listed in preference order, 115200 first.
        ''' </summary>
        Public Shared Function GetBaudRates() As Object()
            Dim rates(1) As Object
            rates(0) = 115200
            rates(1) = 57600
            Return rates
        End Function

        ''' <summary>
        ''' 0 means no slot was assigned.
        ''' </summary>
        Friend Overridable Function AcquireSlot(ByVal LokAdr As Integer) As Byte
            Return 0
        End Function

        Friend Overridable Function ProcessCommand(ByVal command As String) As Boolean
            Return False
        End Function

        Friend Overridable Sub SetActive(ByVal active As Boolean)
        End Sub

        Friend Overridable Sub OnReset()
        End Sub

        Friend Sub RaiseProgress(ByVal Sender As Object, ByVal Antwort As String, ByVal toReplySomething As Integer)
            RaiseEvent SomethingHappened(Antwort, toReplySomething)
        End Sub

        Friend Sub RaiseStatus(ByVal Sender As Object, ByVal Antwort As String, ByVal toReplySomething As Integer, ByVal AddCellToWaitList As Boolean)
            RaiseEvent FilterWatchdogReceived(Antwort, toReplySomething, AddCellToWaitList)
        End Sub

        ''' <summary>
        ''' names must already hold at least Ports.Length elements, or CopyTo throws. Without Ports,
        ''' names is replaced by three empty entries.
        ''' </summary>
        Public Sub FillPortNames(ByRef names() As String)
            If Not IsNothing(Ports) Then
                Ports.CopyTo(names, 0)
            Else
                ReDim names(2)
            End If
        End Sub

        Public Overridable Sub CopyPortNames(ByRef names() As String)
            If Not IsNothing(Ports) Then
                Ports.CopyTo(names, 0)
            Else
                ReDim names(2)
            End If
        End Sub

        Public Overridable Function TryReadPair(ByRef first As Byte, ByRef second As Byte, ByRef third As Byte, ByVal command As Byte) As Boolean
            Return False
        End Function

        Public Function GetLabel() As String
            Return Label
        End Function

        Public Function GetState() As DataBlock
            Return State
        End Function

        Public Delegate Sub StatusHandler(ByVal Antwort As String, ByVal toReplySomething As Integer, ByVal AddCellToWaitList As Boolean)

        Public Structure DataBlock
            Public DeviceName As String
            Public DeviceVersion As String
            Public ColorTable(,) As Byte
            Public EnabledMap(,) As Boolean
            Public Levels() As Integer
            Public Offsets() As Integer
            Public Flags() As Boolean
            Public IsOpen As Boolean
            Public Buffer1() As Byte
            Public Buffer2() As Byte
            Public Buffer3() As Byte
            Public Buffer4() As Byte
            Public Labels() As String
            Public Fillers() As Filler
            Public Data1() As Byte
            Public Mask1() As Boolean
            Public Mask2() As Boolean
            Public Codes1() As Byte
            Public Codes2() As Byte
            Public Toggles1() As Boolean
            Public Toggles2() As Boolean
            Public Sequence1() As Byte
            Public Sequence2() As Byte
            Public Timeout As Integer
            Public IsLocked As Boolean
            Public Title As String
            Public Subtitle As String
            Public Footer As String
            Public Width As Integer
            Public Height As Integer
            Public Caption As String
            Public Description As String
            Public Mode As Byte
            Public Indices1() As Integer
            Public Indices2() As Integer
            Public Indices3() As Integer
            Public Indices4() As Integer
            Public Indices5() As Integer
        End Structure

        Public Delegate Sub ProgressHandler(ByVal Antwort As String, ByVal toReplySomething As Integer)

        ''' <summary>
        ''' Stored as a Byte. Loco (1) is the cell index that ClosePort clears.
        ''' </summary>
        Public Enum Filler As Byte
            None = 0
            Loco = 1
            All = 2
        End Enum

    End Class

End Module
