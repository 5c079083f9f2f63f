Imports System.Threading

Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' Hands out handheld-controller slots 1..103 to locomotive addresses 1..9999 and frees slots
    ''' that have gone idle. Slot 0 and Owner 0 both mean "none".
    ''' </summary>
    Friend NotInheritable Class LegacyPortSource
        Inherits DeviceBase

        Private _configStore As DecoderDataSetModule.SettingsStore
        Private WithEvents Core As BelrebexDevice
        Private _stateCache As SxDevice
        Private _busy As Boolean
        ''' <summary>
        ''' Indexed by locomotive address. Owner holds the slot number, or 0 when the address has no
        ''' slot.
        ''' </summary>
        Private _cells() As CellRecord
        ''' <summary>
        ''' Indexed by slot. Holds the owning locomotive address, or 0 when the slot is free.
        ''' </summary>
        Private _slotOwners() As Integer
        ''' <summary>
        ''' Indexed by address. True marks a slot request made while disabled, which UpdateFlags
        ''' retries on enable.
        ''' </summary>
        Private _slotLocks() As Boolean
        ''' <summary>
        ''' Bit 7 (128) is the enabled flag. The other bits are kept as they are and passed on to
        ''' Core.SetPhase.
        ''' </summary>
        Private _stateFlags As Byte
        Private WithEvents ClearTimer As System.Timers.Timer

        Public Sub New()
            _configStore = New DecoderDataSetModule.SettingsStore
            Core = Startup.GetSession()
            _stateCache = New SxDevice
            ReDim _cells(0 To 9999)
            ReDim _slotOwners(0 To 127)
            ReDim _slotLocks(0 To 9999)
            ClearTimer = New System.Timers.Timer
        End Sub

        Public Overrides Function OpenPort(ByVal PortName As String, ByVal BaudRate As Integer) As Boolean
            ' When already busy, the cells are not reset again and the call still reports success.
            ' PortName and BaudRate are not used.
            If Interlocked.Read(_busy) Then
                Return True
            Else
                InitializeCells()
            End If
            Return True
        End Function

        Private Sub InitializeCells()

            Dim Mes As Byte()
            Dim ArgIn(,) As Integer

            ReDim Mes(0 To 111)
            ReDim ArgIn(0 To 0, 0 To 0)

            IsBusy = True
            Core.RaiseLayoutA(ArgIn, Mes)
            IsBusy = True

            ' Timestamps are backdated 30 minutes so every address is already past both the
            ' 1-minute and 20-minute idle windows in ExpireSlots.
            For LokAdr As Integer = 1 To 9999
                _cells(LokAdr).CreatedAt = Now.AddMinutes(-30)
                _cells(LokAdr).LastUpdated = Now.AddMinutes(-30)
            Next

            ' 60000 ms, so idle slots are checked once a minute.
            ClearTimer.Interval = 60000
            ClearTimer.Enabled = True
            ClearTimer.Start()

        End Sub

        Public Overrides Sub ClosePort()

            Dim LokAdr As Integer
            Dim CVad(0 To 9999, 0 To 5) As Integer
            Dim Mes(0 To 111) As Byte
            Dim MesLen As Integer
            Dim Modus As Integer

            Modus = 0
            MesLen = 0

            ' The expiry timer is stopped first so ExpireSlots cannot free slots while the tables
            ' below are being reset.
            ClearTimer.Enabled = False
            ClearTimer.Stop()

            Core.RaiseStarted()

            If CBool(_configStore.GetSettingValue(StringResources.LookupString(1433192723), False)) = True Then
                UpdateFlags(False)
            End If

            IsBusy = False

            Core.RaiseLayoutB(CVad, Mes)

            ' ReDim zeroes every cell and every slot owner. _slotLocks is not reset, so requests
            ' made while disabled survive a close.
            ReDim _cells(0 To 9999)
            ReDim _slotOwners(0 To 127)

            For LokAdr = 1 To 9999
                Core.SetBalance(LokAdr, 0)
            Next

            For AdrCount As Integer = 0 To 111
                ' Clears index 1 (Filler.Loco) of state-cache addresses 0..111.
                _stateCache.WriteCell(AdrCount, DeviceBase.Filler.Loco, 0)
            Next
            Core.SetIsRunning(False)

        End Sub

        Public Shadows Property IsBusy() As Boolean
            Get
                Return Interlocked.Read(_busy)
            End Get
            Set(ByVal Value As Boolean)
                Interlocked.Exchange(_busy, Value)
            End Set
        End Property

        ''' <summary>
        ''' XOR of every byte except the last. For example, {1, 2, 3, x} gives 1 Xor 2 Xor 3 = 0.
        ''' </summary>
        Private Function ComputeChecksum(ByVal b As Byte()) As Byte
            Dim lb As Integer = 0, hb As Integer = UBound(b) - 1
            ComputeChecksum = 0
            For i As Byte = lb To hb
                ComputeChecksum = b(i) Xor ComputeChecksum
            Next
        End Function

        ''' <summary>
        ''' Big-endian address: High 39, Low 15 gives 39*256+15 = 9999. Anything above 9999 maps to
        ''' 0.
        ''' </summary>
        Private Function ComputeIndex(ByVal High As Byte, ByVal Low As Byte) As Integer
            ComputeIndex = Low + High * 256
            If ComputeIndex > 9999 Then ComputeIndex = 0
        End Function

        Public Overrides Function FillSnapshot(ByRef jfAd() As BelrebexDevice.ChannelUpdate) As Integer

            Dim liNu As Integer = 0
            Dim LiAn As Integer = 0
            Dim LiAd As Integer

            ' The result is the entry count. When it is 0, jfAd is left as the caller passed it.
            liNu = Core.GetLevelOneIds().Count

            If liNu > 0 Then
                ReDim jfAd(0 To liNu - 1)
                For Each LiAd In Core.GetLevelOneIds()
                    jfAd(LiAn).Address = LiAd
                    jfAd(LiAn).Status = Core.GetLevel(LiAd)
                    jfAd(LiAn).Message = Core.GetTitle(LiAd)
                    jfAd(LiAn).Value = Core.GetGroup(LiAd)
                    LiAn += 1
                Next
            End If
            FillSnapshot = liNu
        End Function

        Public Overrides Sub ClearSlots()

            ' A free slot holds owner 0, so for free slots these writes land on cell 0, which lies
            ' outside the 1..9999 range the other loops use.
            For LokAdr As Integer = 1 To 103
                _cells(_slotOwners(LokAdr)).Owner = 0
                Core.SetBalance(_slotOwners(LokAdr), 0)
                _slotOwners(LokAdr) = 0
            Next

        End Sub

        Public Overrides Function SetValue(ByVal Adr As Integer, ByVal De0 As Byte, ByVal De3 As Byte, ByVal De4 As String, Optional ByVal FahrE As Boolean = False) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' While disabled, the address is only marked pending so enabling can assign it later.
        ''' </summary>
        Private Sub MarkSlot(ByRef LokAdr As Integer) Handles Core.guk
            If IsEnabled Then
                AcquireSlot(LokAdr)
            Else
                Interlocked.Exchange(_slotLocks(LokAdr), True)
            End If
        End Sub

        ''' <summary>
        ''' Returns the slot already owned by the address, the newly assigned slot, or 0 when
        ''' disabled or when all 103 slots are taken.
        ''' </summary>
        Friend Overrides Function AcquireSlot(ByVal LokAdr As Integer) As Byte
            Dim lAdd As Integer
            Dim SucB As Byte = 0

            If Interlocked.Read(_cells(LokAdr).Owner) = 0 Then

                If IsEnabled Then

                    For lAdd = 1 To 103
                        If Interlocked.Read(_slotOwners(lAdd)) = 0 Then
                            Interlocked.Exchange(_cells(LokAdr).Owner, lAdd)

                            Interlocked.Exchange(_slotLocks(LokAdr), False)

                            ' A freshly assigned slot gets at least one minute before ExpireSlots
                            ' may free it.
                            _cells(LokAdr).LastUpdated = Now

                            ' First free slot wins, so lower slot numbers fill first.
                            Interlocked.Exchange(_slotOwners(lAdd), LokAdr)                     'reserviert freien puffer

                            Core.SetBalance(LokAdr, lAdd)

                            SucB = lAdd

                            Exit For
                        End If
                    Next

                Else

                    Interlocked.Exchange(_slotLocks(LokAdr), True)

                End If

            Else

                Return Interlocked.Read(_cells(LokAdr).Owner)

            End If

            AcquireSlot = SucB

        End Function

        ''' <summary>
        ''' A slot is freed only when its Key is 0, it was last assigned more than 1 minute ago, and
        ''' CreatedAt is more than 20 minutes old.
        ''' </summary>
        Private Sub ExpireSlots() Handles ClearTimer.Elapsed

            If IsEnabled Then

                For LAdd As Integer = 1 To 103
                    Dim LokAdr As Integer

                    LokAdr = Interlocked.Read(_slotOwners(LAdd))
                    If LokAdr > 0 And Interlocked.Read(_cells(LokAdr).Key) = 0 And _cells(LokAdr).LastUpdated.AddMinutes(1) < Now And _cells(LokAdr).CreatedAt.AddMinutes(20) < Now Then
                        Interlocked.Exchange(_slotOwners(LAdd), 0)
                        Interlocked.Exchange(_cells(LokAdr).Owner, 0)
                        Interlocked.Exchange(_slotLocks(LokAdr), False)
                        Core.SetBalance(LokAdr, 0)
                    End If
                Next
            End If

        End Sub

        Private Function HighByte(ByVal i As Integer) As Byte
            ' Input must be 0..65535, or the conversion to Byte overflows. For example, 9999 gives
            ' 39.
            Return CType(i \ 256, Byte)
        End Function

        Private Function LowByte(ByVal i As Integer) As Byte
            ' For example, 9999 gives 15.
            Return CType(i Mod 256, Byte)
        End Function

        Public Overrides Property IsEnabled() As Boolean
            Get
                Return (Interlocked.Read(_stateFlags) And 128)
            End Get
            Set(ByVal Value As Boolean)
                If Value <> CBool(Interlocked.Read(_stateFlags) And 128) Then
                    UpdateFlags(Value)
                End If
            End Set
        End Property

        Private Sub UpdateFlags(ByVal v As Boolean)
            Dim LokAdr As Integer
            If v Then
                Interlocked.Exchange(_stateFlags, CByte(_stateFlags Or 128))
            Else
                Interlocked.Exchange(_stateFlags, CByte(_stateFlags And 127))
            End If
            Core.SetPhase(Interlocked.Read(_stateFlags))
            If v Then
                ' Enabling retries every address that asked for a slot while disabled, in
                ' ascending address order.
                For LokAdr = 1 To 9999
                    If Interlocked.Read(_slotLocks(LokAdr)) = True Then
                        AcquireSlot(LokAdr)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Exchange returns the previous value, so a slot is requested only when the value actually
        ''' changes.
        ''' </summary>
        Private Sub SetSlotState(ByRef LokAdr As Integer, ByRef vrFijcr As Integer) Handles Core.gtq
            If Core.GetGroup(LokAdr) AndAlso Core.GetGroup(LokAdr) Then

                If Interlocked.Exchange(_cells(LokAdr).Key, vrFijcr) <> vrFijcr Then
                    AcquireSlot(LokAdr)
                    ' A new Key restarts the 20-minute protection against expiry. A nonzero Key
                    ' blocks expiry altogether.
                    _cells(LokAdr).CreatedAt = Now
                End If

            End If
        End Sub

        Private Sub SetSlotMode(ByRef LokAdr As Integer, ByRef vrFikc As Byte) Handles Core.gtm
            If Core.GetGroup(LokAdr) AndAlso Core.GetGroup(LokAdr) Then

                If Interlocked.Exchange(_cells(LokAdr).Mode, vrFikc) <> vrFikc Then
                    AcquireSlot(LokAdr)
                End If

            End If
        End Sub

        Private Sub SetSlotLevel(ByRef LokAdr As Integer, ByRef vrFikc As Byte) Handles Core.gtg
            If Core.GetGroup(LokAdr) AndAlso Core.GetGroup(LokAdr) Then

                If Interlocked.Exchange(_cells(LokAdr).Level, vrFikc) <> vrFikc Then
                    AcquireSlot(LokAdr)
                End If

            End If
        End Sub

        Private Sub SetSlotGroup(ByRef LokAdr As Integer, ByRef vrFikc As Byte) Handles Core.gtk
            If Core.GetGroup(LokAdr) AndAlso Core.GetGroup(LokAdr) Then

                If Interlocked.Exchange(_cells(LokAdr).Group, vrFikc) <> vrFikc Then
                    AcquireSlot(LokAdr)
                End If

            End If
        End Sub

        Private Sub SetSlotStatus(ByRef LokAdr As Integer, ByRef vrFikc As Byte) Handles Core.gte
            If Core.GetGroup(LokAdr) AndAlso Core.GetGroup(LokAdr) Then

                If Interlocked.Exchange(_cells(LokAdr).Status, vrFikc) <> vrFikc Then
                    AcquireSlot(LokAdr)
                End If

            End If
        End Sub

        Public Overrides Function ValidateFrame(ByVal EnArray() As Byte) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Per-address state. Owner is a slot number 1..103, or 0 for none.
        ''' </summary>
        Friend Structure CellRecord
            Public Kind As Byte
            Public Index As Byte
            Public Level As Byte
            Public Group As Byte
            Public Status As Byte
            Public Key As Byte
            Public Owner As Byte
            Public Mode As Byte
            Public CreatedAt As Date
            Public LastUpdated As Date
        End Structure

    End Class

End Module
