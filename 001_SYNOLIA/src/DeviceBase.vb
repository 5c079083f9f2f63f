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

        Public MustOverride Property IsBusy() As Boolean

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
