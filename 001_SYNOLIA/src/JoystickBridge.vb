' Bridges game controllers read through SlimDX DirectInput to a shared device session, turning
' button, axis and POV input into counter, flag, lock, direction and light-bit changes on the
' selected slot. BridgeInitializer builds one DeviceMapper for each stored device whose enable
' setting matches, and DeviceRegistry writes and reads the per-device name, index and button-count
' settings. Each DeviceMapper owns a JoystickDevice, which runs a background thread that polls
' every 50 ms and raises events only when a value changes. The session's running state starts and
' stops that polling, and a lost device is retried once per second until it comes back.
Imports SlimDX
Imports SlimDX.DirectInput

Friend Module JoystickBridge
    ''' <summary>
    ''' Every JoystickDevice member calls through this instance, so it must hold a DirectInput
    ''' object before any device is listed, counted or acquired.
    ''' </summary>
    Friend DirectInputService As SlimDX.DirectInput.DirectInput
    ''' <summary>
    ''' Holds one mapper for each enabled device; it is Nothing when no device is enabled or after
    ''' Release.
    ''' </summary>
    Friend Bridges() As DeviceMapper

    ''' <summary>
    ''' JoystickDevice uses only Value, the last scaled reading, and DeviceMapper uses only Mode,
    ''' where 255 means the axis is unbound.
    ''' </summary>
    Private Structure AxisState
        Dim Mode As Integer
        Dim Value As Integer
    End Structure
    ''' <summary>
    ''' Direction holds the last POV reading (-1 when centred), and Mode 255 means the POV is
    ''' unbound.
    ''' </summary>
    Private Structure PovState
        Dim Mode As Integer
        Dim Direction As Integer
    End Structure
    ''' <summary>
    ''' Mode 255 means no light is bound; modes 1 to 8 name the bit plane that the Row and Column
    ''' cell is toggled in.
    ''' </summary>
    Private Structure LightBinding
        Dim Mode As Byte
        Dim Row As Byte
        Dim Column As Byte
        Dim Enabled As Boolean
    End Structure
    ''' <summary>
    ''' JoystickDevice tracks Pressed to detect edges; DeviceMapper uses Action, where 0 to 23 pick
    ''' a flag, 248 to 254 are special commands and 255 means no action.
    ''' </summary>
    Private Structure ButtonState
        Dim Pressed As Boolean
        Dim Action As Byte
    End Structure

    ''' <summary>
    ''' Owns the lifecycle of the Bridges array.
    ''' </summary>
    Friend NotInheritable Class BridgeInitializer

        ''' <summary>
        ''' Rebuilds Bridges from the stored device table, so calling it again replaces every
        ''' existing mapper.
        ''' </summary>
        Public Shared Sub Initialize()
            ' Detaches and drops any earlier mappers first, so their polling threads and retry
            ' timers stop before new ones are made.
            Release()
            Dim count As Integer
            ' Column 0 of each row is the device GUID string; only that column is used here.
            Dim devices(,) As String = DeviceRegistry.LoadDeviceTable()
            If Not (devices Is Nothing) Then
                count = 0
                Dim i As Integer
                For i = 0 To UBound(devices)
                    ' Only devices whose stored setting equals the enable value get a mapper.
                    ' Attach repeats the same check itself.
                    If Startup.AppState.gzh(devices(i, 0), StringResources.LookupString(1433170800)) = StringResources.LookupString(1433142125) Then
                        ' The array grows by one per enabled device, so count stays equal to the
                        ' number of mappers built.
                        ReDim Preserve Bridges(count)
                        Bridges(count) = New DeviceMapper()
                        Bridges(count).Attach(devices(i, 0))
                        count = count + 1
                    End If
                Next i
            End If
        End Sub

        ''' <summary>
        ''' Detaches each mapper before clearing the array, which stops polling and releases each
        ''' joystick.
        ''' </summary>
        Public Shared Sub Release()
            If Not (Bridges Is Nothing) Then
                Dim i As Integer
                For i = 0 To UBound(Bridges)
                    Bridges(i).Detach()
                Next i
                Bridges = Nothing
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Reads and writes the per-device settings that record a device's name, its index among
    ''' devices of the same name, and its button count.
    ''' </summary>
    Friend NotInheritable Class DeviceRegistry

        ''' <summary>
        ''' For each controller DirectInput reports, stores its name, the lowest free index among
        ''' other stored devices with the same name, and its button count.
        ''' </summary>
        Public Shared Sub AssignIndexes()
            Dim msg(,) As String
            ' Each row is the device GUID string in column 0 and its instance name in column 1;
            ' Nothing means no controllers, so no setting changes.
            msg = JoystickDevice.ListDevices
            If msg Is Nothing Then Exit Sub
            Dim Length As Integer = msg.GetLength(0)
            Dim HighestPort As Integer
            Dim HighestPin As Integer
            Dim msg2s() As Boolean
            Dim msg2Detail() As String
            Dim tVal As Integer
            Dim e As Integer
            ' HighestPin ends as the first index from 0 to 1024 that no other stored device with
            ' this name uses. Example: if two others hold 0 and 2, it becomes 1; if none share the
            ' name, it stays 0.
            For e = 0 To Length - 1
                HighestPort = 0
                HighestPin = 0
                ' The used-index table is rebuilt for every device, so marks never carry over
                ' between names.
                ReDim msg2s(1024)
                ' The stored list is read again on each pass, so it reflects settings written for
                ' earlier devices in this loop.
                msg2Detail = Startup.AppState.gzf(StringResources.LookupString(1433170755), StringResources.LookupString(1433147032), StringResources.LookupString(1433170771), StringResources.LookupString(1433170725))
                If Not (msg2Detail Is Nothing) Then
                    For tVal = 0 To msg2Detail.GetLength(0) - 1
                        ' Only stored devices with the same name count, and the device itself is
                        ' skipped so it never blocks its own index.
                        If (Startup.AppState.gzh(msg2Detail(tVal), StringResources.LookupString(1433170725)) = msg(e, 1)) Then
                            If msg2Detail(tVal) <> msg(e, 0) Then
                                HighestPort = HighestPort + 1
                                ' The other device's stored index is used directly as the table
                                ' position.
                                msg2s(CInt(Startup.AppState.gzh(msg2Detail(tVal), StringResources.LookupString(1433170739)))) = True
                            End If
                        End If
                    Next
                    If HighestPort > 0 Then
                        ' If indexes 0 to 1024 are all taken, the loop runs out and HighestPin
                        ' ends at 1025.
                        For HighestPin = 0 To 1024
                            If msg2s(HighestPin) = False Then Exit For
                        Next HighestPin
                    End If
                End If
                ' These three writes are keyed by the device GUID, so running this again
                ' overwrites the earlier values instead of adding rows.
                Startup.AppState.gzj(msg(e, 0), StringResources.LookupString(1433170725), msg(e, 1))
                Startup.AppState.gzj(msg(e, 0), StringResources.LookupString(1433170739), CStr(HighestPin))
                ' GetButtonCount opens the device briefly and returns 0 if the GUID is no longer
                ' listed.
                Startup.AppState.gzj(msg(e, 0), StringResources.LookupString(1433170691), CStr(JoystickDevice.GetButtonCount(msg(e, 0))))
            Next e

        End Sub

        ''' <summary>
        ''' Returns one row per stored device: column 0 is the stored key, and column 1 is a display
        ''' label built from the stored name and index. Returns Nothing when nothing is stored.
        ''' </summary>
        Public Shared Function LoadDeviceTable() As String(,)
            Dim msg As String
            Dim msg2() As String
            Dim msg2s(,) As String
            msg2 = Startup.AppState.gzf(StringResources.LookupString(1433170755), StringResources.LookupString(1433147032), StringResources.LookupString(1433170771), StringResources.LookupString(1433170725))
            If Not (msg2 Is Nothing) Then
                Dim Length As Integer = msg2.GetLength(0)
                ' Two columns per row: the key and the label.
                ReDim msg2s(Length - 1, 1)

                Dim e As Integer
                For e = 0 To Length - 1
                    msg2s(e, 0) = msg2(e)
                    ' The label shows the stored index plus one. Example: a second device of the
                    ' same name stored with index 1 is labelled with 2.
                    msg = Startup.AppState.gzh(msg2(e), StringResources.LookupString(1433170725)) & StringResources.LookupString(1433170927) & CStr(CInt(Startup.AppState.gzh(msg2(e), StringResources.LookupString(1433170739))) + 1) & StringResources.LookupString(1433148218)
                    msg2s(e, 1) = msg
                Next e

            Else
                ' Nothing tells Initialize that there are no devices to bridge.
                msg2s = Nothing
            End If
            LoadDeviceTable = msg2s

        End Function
    End Class

    ''' <summary>
    ''' Connects one physical controller to the shared session. Joystick events change the counter
    ''' object Lok and the light bits, while session events keep the selected slot and profile in
    ''' step.
    ''' </summary>
    Friend NotInheritable Class DeviceMapper
        ''' <summary>
        ''' Receives every slot, flag, lock, target and amount change that this mapper makes.
        ''' </summary>
        Private WithEvents Lok As DeviceProtocol.DelayedCounter = New DeviceProtocol.DelayedCounter()
        ''' <summary>
        ''' Holds the light cells that buttons bound to light modes 1 to 8 toggle.
        ''' </summary>
        Private mBits As DeviceProtocol.ByteBitAccessor = New DeviceProtocol.ByteBitAccessor()
        ''' <summary>
        ''' Obtained once per mapper; its CountHandler, ValueChanged and RefreshDone events drive
        ''' polling and slot selection.
        ''' </summary>
        Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()
        ''' <summary>
        ''' Declared WithEvents, so assigning a new JoystickDevice re-attaches the ButtonDown,
        ''' ButtonUp, AxisChanged and PovChanged handlers; Disconnected is wired separately with
        ''' AddHandler.
        ''' </summary>
        Private WithEvents JS As JoystickDevice

        ''' <summary>
        ''' The selected slot; 0 means none, and most button, axis and POV actions are skipped while
        ''' it is 0.
        ''' </summary>
        Private mSlot As Integer
        ''' <summary>
        ''' The slot value saved when the lock button engages, so it can be restored on release.
        ''' </summary>
        Private mSavedSpeed As Integer

        ''' <summary>
        ''' Both speed timers fire once after 500 ms of holding a full deflection and are stopped
        ''' again in their own handlers.
        ''' </summary>
        Private WithEvents SpeedUpTimer As New System.Timers.Timer
        Private WithEvents SpeedDownTimer As New System.Timers.Timer

        ''' <summary>
        ''' Starts at 0, so the first SetActiveProfile with any other value counts as a change and
        ''' loads the slots.
        ''' </summary>
        Private mProfile As Integer
        ''' <summary>
        ''' The slot IDs valid for the current profile, in session order; next and previous buttons
        ''' walk this list and wrap around.
        ''' </summary>
        Private mSlots As New List(Of Integer)
        ''' <summary>
        ''' Fires every 1000 ms while the device cannot be acquired.
        ''' </summary>
        Private WithEvents RetryTimer As New System.Timers.Timer
        ''' <summary>
        ''' Guards SetActiveProfile and OnRunningChanged, and is set before the profile is applied
        ''' during attach.
        ''' </summary>
        Private mAttached As Boolean
        Private mDeviceId As String
        ''' <summary>
        ''' Both hold times are in milliseconds: a release before the hold time has passed leaves a
        ''' toggled flag or light on.
        ''' </summary>
        Private mButtonHoldTime As Integer = 500
        Private mLightHoldTime As Integer = 500

        ''' <summary>
        ''' Indexed by flag number 0 to 23; each entry holds the moment after which a release turns
        ''' the flag back off.
        ''' </summary>
        Private mButtonTimes(23) As Date
        ''' <summary>
        ''' Indexed by button number; each entry is the light-toggle deadline for that button.
        ''' </summary>
        Private mLightTimes(127) As Date
        ''' <summary>
        ''' Indexed by 0-based button number; LoadBindings resets it and fills in actions.
        ''' </summary>
        Private mButtons(127) As ButtonState
        Private mAxes(5) As AxisState
        Private mPovs(1) As PovState
        ''' <summary>
        ''' Indexed by button number, so one button can carry both an action and a light binding.
        ''' </summary>
        Private mLights(127) As LightBinding

        ''' <summary>
        ''' Sets timer intervals, creates the joystick wrapper, and, if the device is enabled and
        ''' can be acquired, applies the stored profile, slot and bindings. If acquiring fails it
        ''' falls back to the retry timer.
        ''' </summary>
        Public Sub Attach(ByVal rDeviceId As String)
            SpeedUpTimer.Interval = 500
            SpeedDownTimer.Interval = 500
            RetryTimer.Interval = 1000
            mDeviceId = rDeviceId
            JS = New JoystickDevice()

            ' Disabled devices keep a JoystickDevice but never acquire it or start retrying.
            If (Startup.AppState.gzh(rDeviceId, StringResources.LookupString(1433170800)) = StringResources.LookupString(1433142125)) Then
                ' Polling does not start here; it begins when the session raises CountHandler with
                ' True.
                If (JS.AcquireDevice(mDeviceId)) Then
                    mAttached = True

                    ' A missing or non-numeric stored profile falls back to profile 1.
                    Dim msg007 As String = Startup.AppState.gzh(mDeviceId, StringResources.LookupString(1433170918))
                    If (msg007 Is Nothing) Then
                        SetActiveProfile(1)

                    ElseIf (IsNumeric(msg007)) Then
                        SetActiveProfile(CInt(msg007))

                    Else
                        SetActiveProfile(1)
                    End If

                    ' Only profiles 1..18 have a counter in BELREBEX. Other profiles start with the
                    ' slot unchanged.
                    Select Case mProfile
                        Case 1 To 18
                            SelectSlot(BELREBEX.GetCounter(mProfile))
                    End Select

                    ' Bindings are read after the profile and slot are set; this order leaves the
                    ' slot untouched.
                    LoadBindings()

                    ' Added only after a successful acquire; Detach and OnDisconnected remove it
                    ' again.
                    AddHandler JS.Disconnected, AddressOf OnDisconnected
                Else
                    ' The device is missing or busy: RetryAttach runs the same setup once the
                    ' timer fires.
                    RetryTimer.Start()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Stops the retry timer before releasing the joystick, so no retry can acquire the device
        ''' again after detaching.
        ''' </summary>
        Public Sub Detach()
            mAttached = False
            RetryTimer.Stop()
            ' StopPolling waits for the poll thread to end before the device is released.
            JS.StopPolling()
            JS.ReleaseJoystick()
            RemoveHandler JS.Disconnected, AddressOf OnDisconnected
            JS = Nothing
            ' The session's events are shared: a detached mapper lets go of them.
            BELREBEX = Nothing
        End Sub

        ''' <summary>
        ''' Runs on a timer thread and repeats the successful branch of Attach.
        ''' </summary>
        Private Sub RetryAttach() Handles RetryTimer.Elapsed
            ' Stopped first so that slow acquisition cannot overlap the next tick; it is restarted
            ' only when acquiring fails.
            RetryTimer.Stop()

            ' JS is Nothing only after Detach, so a pending tick after detaching does nothing.
            If (JS Is Nothing) Then
                Exit Sub
            ElseIf (JS.AcquireDevice(mDeviceId)) Then
                mAttached = True

                Dim msg007 As String = Startup.AppState.gzh(mDeviceId, StringResources.LookupString(1433170918))
                If (msg007 Is Nothing) Then
                    SetActiveProfile(1)

                ElseIf (IsNumeric(msg007)) Then
                    SetActiveProfile(CInt(msg007))

                Else
                    SetActiveProfile(1)
                End If

                Select Case mProfile
                    Case 1 To 18
                        SelectSlot(BELREBEX.GetCounter(mProfile))
                End Select

                LoadBindings()

                ' Re-added on every successful retry, because OnDisconnected removed it.
                AddHandler JS.Disconnected, AddressOf OnDisconnected

                ' Unlike Attach, polling starts here straight away if BELREBEX is already running.
                If (BELREBEX.GetIsRunning()) Then JS.StartPolling()


            Else
                RetryTimer.Start()

            End If

        End Sub
        ''' <summary>
        ''' Raised from the poll thread or from StartPolling when the device is lost.
        ''' </summary>
        Private Sub OnDisconnected()
            RemoveHandler JS.Disconnected, AddressOf OnDisconnected

            ' Clears the session flags for the selected slot so that inputs held at the moment of
            ' loss do not stay active.
            BELREBEX.SetFlagsB(mSlot, 0)
            JS.StopPolling()
            JS.ReleaseJoystick()
            JS = Nothing
            ' Assigning a fresh WithEvents instance moves the button, axis and POV handlers to it,
            ' so RetryAttach can acquire through it.
            JS = New JoystickDevice()

            ' Recovery continues in RetryAttach once per second until the device is attached
            ' again.
            RetryTimer.Start()

            Exit Sub
        End Sub
        ''' <summary>
        ''' Follows the session's running state: True starts polling and False stops it. It is
        ''' ignored before attach or after Detach.
        ''' </summary>
        Private Sub OnRunningChanged(ByRef rState As Boolean) Handles BELREBEX.CountHandler
            ' And evaluates both sides, which is harmless here because neither side has side
            ' effects.
            If Not (JS Is Nothing) And mAttached Then
                If (rState = True) Then
                    JS.StartPolling()
                Else
                    JS.StopPolling()
                End If
            End If

            Exit Sub
        End Sub
        ''' <summary>
        ''' Only profiles 1 to 18 have slot lists; any other profile leaves the list empty, so
        ''' ApplySlot always falls back to slot 0.
        ''' </summary>
        Private Sub LoadSlots()
            mSlots.Clear()

            ' The list is replaced with the one the session returns, not copied into the cleared
            ' list.
            Select Case mProfile
                Case 1 To 18
                    mSlots = BELREBEX.GetIdsForLevel(mProfile)
            End Select

        End Sub
        ''' <summary>
        ''' Resets every button, light, axis and POV binding to unbound, then applies the stored
        ''' rows for this device. Each row is a key in column 0 and a 1-based number in column 1.
        ''' </summary>
        Private Sub LoadBindings()
            Dim i As Integer
            Dim bindings(,) As String
            Dim parts(2) As String

            ' 255 and -1 act as "unbound" and "centred" sentinels, which the event handlers skip.
            For i = 0 To 127
                mButtons(i).Pressed = False
                mButtons(i).Action = 255
                mLights(i).Row = 255
                mLights(i).Mode = 255
                mLights(i).Column = 255
                mLights(i).Enabled = False

            Next i

            For i = 0 To 5
                mAxes(i).Mode = 255
                mAxes(i).Value = 0

            Next i

            For i = 0 To 1
                mPovs(i).Mode = 255
                mPovs(i).Direction = -1

            Next i
            ' Rows whose number is empty or non-numeric are skipped entirely.
            bindings = Startup.AppState.gzi(mDeviceId, StringResources.LookupString(1433170933))

            If Not (bindings Is Nothing) Then
                For i = 0 To bindings.GetUpperBound(0)
                    If (Not (bindings(i, 1) = String.Empty)) And IsNumeric(bindings(i, 1)) Then
                        ' Turns the stored 1-based number into a 0-based index. Example: "3"
                        ' becomes 2, so the setting binds the third button. The same decrement
                        ' also applies to the hold-time rows below.
                        bindings(i, 1) = CStr(CInt(bindings(i, 1)) - 1)

                        ' A key with this one-character prefix stores a flag or action number
                        ' after the prefix, which becomes the button's action.
                        If (Mid(bindings(i, 0), 1, 1) = StringResources.LookupString(1433170893)) Then
                            mButtons(CInt(bindings(i, 1))).Action = CByte(CInt((Mid(bindings(i, 0), 2, Len(bindings(i, 0)) - 1))))

                        ElseIf (Mid(bindings(i, 0), 1, 7) = StringResources.LookupString(1433170885)) Then
                            ' A key with this seven-character prefix has the prefix removed and is
                            ' split into three parts: a mode name, a row and a column.
                            parts = Split(Replace(bindings(i, 0), StringResources.LookupString(1433170885), String.Empty), StringResources.LookupString(1433170903))

                            ' Only the eight listed mode names bind a light; any other name leaves
                            ' the button without a light.
                            Select Case parts(0)
                                Case StringResources.LookupString(1433170863), StringResources.LookupString(1433170852), StringResources.LookupString(1433170873), StringResources.LookupString(1433170830), StringResources.LookupString(1433170819), StringResources.LookupString(1433170840), StringResources.LookupString(1433171053), StringResources.LookupString(1433171042)

                                    ' The light mode is the fourth character of the mode name,
                                    ' read as a number.
                                    mLights(CInt(bindings(i, 1))).Mode = CByte(Mid(parts(0), 4, 1))
                                    mLights(CInt(bindings(i, 1))).Row = CByte(parts(1))
                                    mLights(CInt(bindings(i, 1))).Column = CByte(parts(2))
                            End Select

                        Else
                            ' Fixed keys map to special actions: 248 is next slot, 249 previous
                            ' slot, 251 logging toggle, 252 reset, 253 lock and 254 direction.
                            Select Case bindings(i, 0)
                                Case StringResources.LookupString(1433171063)
                                    mButtons(CInt(bindings(i, 1))).Action = 248
                                Case StringResources.LookupString(1433171018)
                                    mButtons(CInt(bindings(i, 1))).Action = 249
                                Case StringResources.LookupString(1433171035)
                                    mButtons(CInt(bindings(i, 1))).Action = 251
                                Case StringResources.LookupString(1433170991)
                                    mButtons(CInt(bindings(i, 1))).Action = 252
                                Case StringResources.LookupString(1433170981)
                                    mButtons(CInt(bindings(i, 1))).Action = 253
                                Case StringResources.LookupString(1433171002)
                                    mButtons(CInt(bindings(i, 1))).Action = 254
                                Case StringResources.LookupString(1433170954)
                                    ' A per-device setting chooses how an axis is read: mode 0 is
                                    ' proportional and mode 1 steps the amount with the timers.
                                    If (Startup.AppState.gzh(mDeviceId, StringResources.LookupString(1433170975)) = StringResources.LookupString(1433142125)) Then
                                        mAxes(CInt(bindings(i, 1))).Mode = 0
                                    Else
                                        mAxes(CInt(bindings(i, 1))).Mode = 1
                                    End If

                                Case StringResources.LookupString(1433170962)
                                    mPovs(CInt(bindings(i, 1))).Mode = 0
                                Case StringResources.LookupString(1433171176)
                                    ' The number reaching here has already been lowered by one;
                                    ' for example, a stored 500 gives a 499 ms hold time.
                                    If IsNumeric(bindings(i, 1)) Then
                                        mButtonHoldTime = CInt(bindings(i, 1))
                                    Else
                                        mButtonHoldTime = 500
                                    End If

                                Case StringResources.LookupString(1433171191)
                                    If IsNumeric(bindings(i, 1)) Then
                                        mLightHoldTime = CInt(bindings(i, 1))
                                    Else
                                        mLightHoldTime = 500
                                    End If
                            End Select
                        End If
                    End If
                Next i
            End If

            Exit Sub
        End Sub
        ''' <summary>
        ''' Raised when a session counter changes; only changes for this mapper's profile move its
        ''' slot.
        ''' </summary>
        Private Sub OnValueChanged(ByRef rId As Integer, ByRef rSlot As Integer) Handles BELREBEX.ValueChanged
            ' The inequality test skips re-selecting the current slot, which would otherwise write
            ' the same counter back to the session.
            If (rId = mProfile) Then
                If Not (mSlot = rSlot) Then SelectSlot(rSlot)
            End If

            Exit Sub
        End Sub


        Public Function GetCurrentSlot() As Integer
            GetCurrentSlot = mSlot
            Exit Function
        End Function
        ''' <summary>
        ''' Public entry point; every slot change from buttons, events and attach goes through
        ''' ApplySlot.
        ''' </summary>
        Public Sub SelectSlot(ByVal rPin As Integer)

            ApplySlot(rPin)
            Exit Sub
        End Sub
        ''' <summary>
        ''' Accepts rPin only if it is in the current profile's slot list and uses 0 otherwise. It
        ''' then loads that slot into Lok and stores it as the session counter for profiles 1 to 18.
        ''' </summary>
        Private Sub ApplySlot(ByVal rPin As Integer)
            Dim msg As Integer


            If Not (mSlots Is Nothing) Then
                If (mSlots.Contains(rPin)) Then
                    mSlot = rPin

                Else
                    mSlot = 0

                End If

                ' Runs even when the slot fell back to 0, so Lok always matches mSlot.
                Lok.LoadKey(mSlot)
                msg = mProfile
                Select Case msg
                    Case 1 To 18
                        ' Writing the counter can make the session raise ValueChanged, and
                        ' OnValueChanged ignores it because the slot already matches.
                        BELREBEX.SetCounter(mProfile, mSlot)
                End Select
            End If

            Exit Sub
        End Sub

        ''' <summary>
        ''' Returns the current profile number.
        ''' </summary>
        Public Function GetActiveProfile() As Integer
            GetActiveProfile = CInt(Threading.Interlocked.Read(mProfile))
            Exit Function
        End Function
        ''' <summary>
        ''' Does nothing until the device is attached. An unchanged profile skips the reload,
        ''' because Exchange returns the old value.
        ''' </summary>
        Public Sub SetActiveProfile(ByVal rID As Integer)
            If Not (mAttached = True) Then Exit Sub

            ' Example: switching from 3 to 5 calls SetSlot(5) and reloads the slot list, while
            ' calling with 5 again does nothing.
            If (Threading.Interlocked.Exchange(mProfile, rID) <> rID) Then
                Lok.SetSlot(rID)
                LoadSlots()
            End If

            Exit Sub
        End Sub
        ''' <summary>
        ''' Raised when the session finishes a refresh, which may change the slot lists.
        ''' </summary>
        Private Sub OnEventJe() Handles BELREBEX.RefreshDone
            RefreshSlots()

            Exit Sub
        End Sub
        ''' <summary>
        ''' Reloads the slot list and re-selects the current slot, which stays only if it is still
        ''' in the new list and otherwise becomes 0.
        ''' </summary>
        Private Sub RefreshSlots()
            Dim slot As Integer
            slot = mSlot
            LoadSlots()
            SelectSlot(slot)

            Exit Sub
        End Sub
        ''' <summary>
        ''' Raised on the poll thread when a button goes from released to pressed.
        ''' </summary>
        Private Sub OnButtonDown(ByVal rIndex As Byte) Handles JS.ButtonDown
            ' With a slot selected, all actions apply. With none, only next and previous act, and
            ' they pick the first or last slot.
            If (mSlot <> 0) Then
                Select Case mButtons(rIndex).Action
                    Case 0 To 23
                        ' Each press toggles the flag. Turning it on also records a deadline so
                        ' that OnButtonUp can tell a tap, which latches, from a hold, which is
                        ' momentary.
                        If (Lok.GetFlag(mButtons(rIndex).Action) = False) Then
                            Lok.SetFlag(mButtons(rIndex).Action, True)
                            mButtonTimes(mButtons(rIndex).Action) = Now.AddMilliseconds(mButtonHoldTime)
                        Else
                            Lok.SetFlag(mButtons(rIndex).Action, False)
                        End If

                    ' Next slot, wrapping. Example: with slots 4, 7, 9 and slot 9 selected, i
                    ' reaches 3 and slot 4 is chosen. If the selected slot is not in the list,
                    ' nothing changes.
                    Case 248
                        If Not (mSlots Is Nothing) Then
                            Dim i As Integer
                            For i = 1 To mSlots.Count
                                If (mSlot = mSlots.Item(i - 1)) Then
                                    If (i < mSlots.Count) Then
                                        SelectSlot(mSlots.Item(i))
                                        Exit For
                                    Else
                                        SelectSlot(mSlots.Item(0))
                                        Exit For
                                    End If

                                End If

                            Next i
                        End If
                    ' Previous slot, wrapping. Example: with slots 4, 7, 9 and slot 4 selected,
                    ' slot 9 is chosen.
                    Case 249
                        If Not (mSlots Is Nothing) Then
                            Dim i As Integer
                            For i = 1 To mSlots.Count
                                If (mSlot = mSlots.Item(i - 1)) Then
                                    If (i > 1) Then
                                        SelectSlot(mSlots.Item(i - 2))
                                        Exit For
                                    Else
                                        SelectSlot(mSlots.Item(mSlots.Count - 1))
                                        Exit For
                                    End If
                                End If

                            Next i

                        End If

                    Case 252
                        Lok.Reset()
                    Case 253
                        ' Locking saves the current slot value and commits 0; unlocking restores
                        ' the saved value.
                        If (Lok.GetLocked() = False) Then
                            mSavedSpeed = Lok.GetSlotValue()
                            Lok.SetLocked(True)
                            Lok.CommitValue(0)
                        Else
                            Lok.SetLocked(False)
                            Lok.CommitValue(mSavedSpeed)
                        End If

                    ' Toggles the target between 0 and 1.
                    Case 254
                        If (Lok.GetTarget() = 0) Then
                            Lok.SetTarget(1)
                        Else
                            Lok.SetTarget(0)
                        End If
                    Case 255
                End Select
            Else
                Select Case mButtons(rIndex).Action
                    Case 248
                        If Not (mSlots Is Nothing) AndAlso mSlots.Count >= 1 Then
                            SelectSlot(mSlots.Item(0))
                        End If
                    Case 249
                        If Not (mSlots Is Nothing) AndAlso mSlots.Count >= 1 Then
                            SelectSlot(mSlots.Item(mSlots.Count - 1))
                        End If
                End Select
            End If

            ' Action 251 works whether or not a slot is selected, and flips the logger's current
            ' state.
            If (mButtons(rIndex).Action = 251) Then
                DeviceProtocol.Logger.eeu(Not DeviceProtocol.Logger.eet())
            End If

            ' Light bindings are independent of the slot and of the button's action.
            Select Case mLights(rIndex).Mode
                Case 1, 2, 3, 4, 5, 6, 7, 8
                    mBits.SetBit(mLights(rIndex).Row, mLights(rIndex).Column, mLights(rIndex).Mode, Not mBits.GetBit(mLights(rIndex).Row, mLights(rIndex).Column, mLights(rIndex).Mode))
                    mLightTimes(rIndex) = Now.AddMilliseconds(mLightHoldTime)
            End Select

        End Sub

        ''' <summary>
        ''' Raised on the poll thread when a button goes from pressed to released.
        ''' </summary>
        Private Sub OnButtonUp(ByVal rIndex As Byte) Handles JS.ButtonUp
            If (mSlot <> 0) Then
                Select Case mButtons(rIndex).Action
                    Case 0 To 23
                        ' Clears the flag only if the hold time has passed. Example: with 500 ms,
                        ' a 200 ms tap leaves the flag on and an 800 ms hold turns it off.
                        If (mButtonTimes(mButtons(rIndex).Action) < Now) Then Lok.SetFlag(mButtons(rIndex).Action, False)

                    Case 255

                End Select
            End If

            ' A light toggled by a short press stays toggled; a press longer than the hold time
            ' toggles it back on release.
            Select Case mLights(rIndex).Mode
                Case 1, 2, 3, 4, 5, 6, 7, 8
                    If (mLightTimes(rIndex) < Now) Then mBits.SetBit(mLights(rIndex).Row, mLights(rIndex).Column, mLights(rIndex).Mode, Not mBits.GetBit(mLights(rIndex).Row, mLights(rIndex).Column, mLights(rIndex).Mode))

            End Select

        End Sub

        ''' <summary>
        ''' rState arrives in -127 to 127 from the poll loop's scaling. Mode 0 drives the amount
        ''' proportionally and mode 1 steps it at full deflection.
        ''' </summary>
        Private Sub OnAxisChanged(ByVal rIndex As Byte, ByVal rState As Integer) Handles JS.AxisChanged
            ' A Static local is kept per mapper and shared by all six axes, so any axis returning
            ' to 0 stops movement started by another.
            Static axisMoving As Boolean
            If Not (mSlot = 0) Then


                ' The session's limit for the selected slot scales full deflection.
                Dim maxSpeed As Integer = BELREBEX.GetOrder(mSlot)

                Dim direction As Integer = Lok.GetActiveValue()
                Dim target As Integer = Lok.GetTarget()
                Select Case mAxes(rIndex).Mode
                    Case 0
                        ' Example: with a limit of 28, rState 127 becomes 28 and rState 64 becomes
                        ' CInt(14.11), which is 14.
                        rState = CInt(rState * (maxSpeed / 127))
                        If ((rState >= -maxSpeed) And (rState <= maxSpeed)) Then
                            ' Any axis movement inside the range clears Lok's flags while it is
                            ' locked.
                            If (Lok.GetLocked()) Then Lok.ClearFlags()


                            ' While moving, a deflection against the active direction commits 0
                            ' first, so the direction can change only once the value is 0.
                            If (Lok.GetSlotValue() <> 0) Then
                                If (rState < 0) And (direction = 1) Then
                                    Lok.CommitValue(0)

                                ElseIf (rState > 0) And (direction = 0) Then
                                    Lok.CommitValue(0)

                                ElseIf (Lok.GetCommittedValue() <> Math.Abs(rState)) Then
                                    Lok.CommitValue(Math.Abs(rState))

                                End If

                            Else
                                ' At rest, the sign of the deflection picks the target: negative
                                ' gives 0 and positive gives 1. The value is then committed.
                                If (rState < 0) And (target = 1) Then
                                    Lok.SetTarget(0)
                                ElseIf (rState > 0) And (target = 0) Then
                                    Lok.SetTarget(1)
                                End If

                                If (Lok.GetCommittedValue() <> Math.Abs(rState)) Then Lok.CommitValue(Math.Abs(rState))

                            End If
                        End If

                    ' Only full deflection, -126/-127 or 126/127, and centre act in this mode;
                    ' other positions are ignored.
                    Case 1
                        Select Case rState
                            Case 0
                                ' Returning to centre stops both hold timers and the channel, but
                                ' only if this mapper started a movement.
                                If (axisMoving) Then
                                    SpeedDownTimer.Stop()
                                    SpeedUpTimer.Stop()
                                    Lok.StopChannel()
                                    axisMoving = False

                                End If
                            ' Each If reads the slot value again, so a branch sees the change that
                            ' an earlier branch made in the same call.
                            Case -126, -127
                                If (Lok.GetSlotValue() > 0) And (direction = 0) Then
                                    SpeedUpTimer.Start()
                                    Lok.AddAmount(1)
                                    axisMoving = True
                                End If

                                If (Lok.GetSlotValue() > 0) And (direction = 1) Then
                                    SpeedDownTimer.Start()
                                    Lok.SubtractAmount(1)
                                    axisMoving = True
                                End If

                                ' From standstill, negative deflection sets target 0 and starts
                                ' increasing.
                                If (Lok.GetSlotValue() = 0) Then
                                    Lok.SetTarget(0)
                                    SpeedUpTimer.Start()
                                    Lok.AddAmount(1)
                                    axisMoving = True

                                End If

                            ' Mirrors the negative case with the directions swapped: from
                            ' standstill, positive deflection sets target 1.
                            Case 126, 127
                                If (Lok.GetSlotValue() > 0) And (direction = 0) Then
                                    SpeedDownTimer.Start()
                                    Lok.SubtractAmount(1)
                                    axisMoving = True
                                End If

                                If (Lok.GetSlotValue() > 0) And (direction = 1) Then
                                    SpeedUpTimer.Start()
                                    Lok.AddAmount(1)
                                    axisMoving = True

                                End If

                                If (Lok.GetSlotValue() = 0) Then
                                    Lok.SetTarget(1)
                                    SpeedUpTimer.Start()
                                    Lok.AddAmount(1)
                                    axisMoving = True

                                End If

                        End Select
                End Select

            End If

        End Sub
        ''' <summary>
        ''' rState is the POV angle in hundredths of a degree, or -1 when centred.
        ''' </summary>
        Private Sub OnPovChanged(ByVal rIndex As Byte, ByVal rState As Integer) Handles JS.PovChanged
            ' Shared by both POVs of this mapper, like axisMoving is for axes.
            Static povMoving As Boolean
            If Not (mSlot = 0) Then

                Dim target As Integer = Lok.GetTarget()

                ' Only POVs bound with mode 0 act.
                Select Case mPovs(rIndex).Mode
                    Case 0

                        Select Case rState
                            ' Centring stops both timers and the channel only after up or down
                            ' started a movement.
                            Case -1
                                If (povMoving) Then
                                    SpeedDownTimer.Stop()
                                    SpeedUpTimer.Stop()
                                    Lok.StopChannel()
                                    povMoving = False
                                End If
                            ' Up (0) steps the amount up, and down (18000) steps it down. Holding
                            ' either for 500 ms lets the matching timer start the continuous
                            ' change.
                            Case 0
                                SpeedUpTimer.Start()
                                Lok.AddAmount(1)
                                povMoving = True
                            ' Right (9000) and left (27000) switch the target only when it
                            ' differs, clearing flags first if locked.
                            Case 9000
                                If (target = 1) Then
                                    If (Lok.GetLocked()) Then
                                        Lok.ClearFlags()
                                    End If

                                    Lok.SetTarget(0)
                                End If
                            Case 18000
                                SpeedDownTimer.Start()
                                Lok.SubtractAmount(1)
                                povMoving = True
                            Case 27000
                                If (target = 0) Then
                                    If (Lok.GetLocked()) Then
                                        Lok.ClearFlags()
                                    End If

                                    Lok.SetTarget(1)

                                End If

                        End Select
                End Select
            End If

        End Sub
        ''' <summary>
        ''' Fires once after the 500 ms hold; the timer is stopped so it does not repeat.
        ''' </summary>
        Private Sub SpeedUpTick() Handles SpeedUpTimer.Elapsed
            SpeedUpTimer.Stop()
            Lok.StartIncrement()

            Exit Sub
        End Sub
        ''' <summary>
        ''' Fires once after the 500 ms hold, like SpeedUpTick, starting the decrement.
        ''' </summary>
        Private Sub SpeedDownTick() Handles SpeedDownTimer.Elapsed
            SpeedDownTimer.Stop()
            Lok.StartDecrement()

            Exit Sub
        End Sub
    End Class

    ''' <summary>
    ''' Wraps one DirectInput joystick. It keeps the last-seen state of six axes, two POVs and 128
    ''' buttons and raises events from a background poll thread only when a value changes.
    ''' </summary>
    Friend NotInheritable Class JoystickDevice

        ''' <summary>
        ''' Only Pressed is used here, to detect press and release edges.
        ''' </summary>
        Private mButtons(127) As ButtonState
        Private mAxes(5) As AxisState
        Private mPovs(1) As PovState

        ''' <summary>
        ''' Nothing until a successful AcquireDevice.
        ''' </summary>
        Private mJoystick As Joystick
        Private mState As New JoystickState


        Private mThread As Threading.Thread
        ''' <summary>
        ''' Starts True so that StopPolling before any start does not wait; PollLoop exits once it
        ''' becomes True.
        ''' </summary>
        Private mStopped As Boolean = True
        Private mGuid As Guid

        ''' <summary>
        ''' Every event is raised on the poll thread, except Disconnected, which StartPolling can
        ''' also raise on the caller's thread.
        ''' </summary>
        Public Event ButtonDown As ButtonDownHandler
        Public Event ButtonUp As ButtonUpHandler
        Public Event AxisChanged As AxisChangedHandler
        Public Event PovChanged As PovChangedHandler
        Public Event Disconnected As DisconnectedHandler

        ''' <summary>
        ''' Disposes the joystick if there is one; the field keeps its reference.
        ''' </summary>
        Public Sub ReleaseJoystick()

            If (mJoystick Is Nothing = False) Then mJoystick.Dispose()

            Exit Sub
        End Sub

        ''' <summary>
        ''' Looks for an attached game controller whose GUID string equals rGuid and opens it.
        ''' Returns False if it is not found or enumeration throws.
        ''' </summary>
        Public Function AcquireDevice(ByVal rGuid As String) As Boolean
            mJoystick = Nothing
            Dim obj As DeviceObjectInstance
            Dim dev As DeviceInstance
            Dim ex As Exception
            Try
                ' AttachedOnly limits the search to devices that are plugged in, so an unplugged
                ' device fails here and goes to the retry timer.
                For Each dev In DirectInputService.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.AttachedOnly)
                    If dev.InstanceGuid.ToString = rGuid Then
                        If (mJoystick Is Nothing = False) Then mJoystick.Dispose()
                        mJoystick = New Joystick(DirectInputService, dev.InstanceGuid)
                        mGuid = dev.InstanceGuid
                        Exit For
                    End If
                Next dev
            Catch ex
                mJoystick = Nothing
            End Try

            If mJoystick Is Nothing Then Return False

            ' A new Form supplies the window handle that SetCooperativeLevel requires. Exclusive
            ' plus Background lets the device be read while the application is not in front.
            mJoystick.SetCooperativeLevel(New System.Windows.Forms.Form(), CooperativeLevel.Exclusive Or CooperativeLevel.Background)

            ' Every axis is given the range -1400 to 1400, which the poll loop's dead zone and
            ' divisor turn into -127 to 127.
            For Each obj In mJoystick.GetObjects()
                If 0 <> (obj.ObjectType And ObjectDeviceType.Axis) Then
                    mJoystick.GetObjectPropertiesById(CInt(obj.ObjectType)).SetRange(-1400, 1400)
                End If
            Next obj

            Return True
        End Function

        ''' <summary>
        ''' Returns a row of GUID string and instance name for each game controller, including
        ''' unplugged ones, or Nothing when there are none.
        ''' </summary>
        Public Shared Function ListDevices() As String(,)
            Dim msg As DeviceInstance
            Dim msg002 As Integer = 0
            ' The first pass only counts devices, so the array can be sized before the second pass
            ' fills it.
            For Each msg In DirectInputService.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.AllDevices)
                msg002 = msg002 + 1
            Next msg

            If msg002 = 0 Then
                ListDevices = Nothing
                Exit Function
            End If

            Dim msg004(msg002 - 1, 1) As String
            msg002 = 0
            For Each msg In DirectInputService.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.AllDevices)
                msg004(msg002, 0) = msg.InstanceGuid.ToString


                msg004(msg002, 1) = msg.InstanceName.ToString
                msg002 = msg002 + 1
            Next msg

            ListDevices = msg004
        End Function


        ''' <summary>
        ''' Opens the matching device briefly to read its button count and disposes it at once;
        ''' returns 0 if no device matches.
        ''' </summary>
        Public Shared Function GetButtonCount(ByVal rGuid As String) As Integer
            Dim dev As DeviceInstance
            Dim stick As Joystick = Nothing

            Dim msg2 As Integer

            ' IncludeHidden is used here, unlike the other enumerations.
            For Each dev In DirectInputService.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.IncludeHidden)
                If dev.InstanceGuid.ToString = rGuid Then
                    stick = New Joystick(DirectInputService, dev.InstanceGuid)
                    Exit For
                End If
            Next dev

            If stick Is Nothing Then
                GetButtonCount = 0
                Exit Function
            End If

            ' Capabilities is read before Dispose, so the count survives closing the device.
            msg2 = stick.Capabilities.ButtonCount
            stick.Dispose()

            GetButtonCount = msg2
        End Function

        ''' <summary>
        ''' Opens the device's own control panel with a form as owner when a joystick is open, and
        ''' DirectInput's general panel otherwise.
        ''' </summary>
        Public Sub ShowControlPanel()
            If (mJoystick Is Nothing = False) Then

                mJoystick.RunControlPanel(ProjectInstances.GetForms().auy)
            Else
                DirectInputService.RunControlPanel()
            End If

            Exit Sub
        End Sub

        ''' <summary>
        ''' Acquires the device, records a first snapshot without raising events, then starts
        ''' PollLoop on a background thread. A missing device does nothing; an exception raises
        ''' Disconnected.
        ''' </summary>
        Friend Sub StartPolling()
            Dim i, magnitude As Integer
            Dim axes(5) As Integer
            Try
                ' 130 of the 1400 range is treated as rest, so small drift near centre reads as 0.
                Const DeadZone As Integer = 130
                ' If the device is gone, neither the thread nor any event is started.
                If (DirectInputService.IsDeviceAttached(mGuid) = True) Then
                    mJoystick.Acquire()

                    ' The snapshot makes buttons already held and axes already deflected at start
                    ' count as known state, so PollLoop reports only later changes. Errors in the
                    ' snapshot are ignored.
                    Try
                        mJoystick.Poll()
                        mState = mJoystick.GetCurrentState()

                        axes(0) = mState.X
                        axes(1) = mState.Y
                        axes(2) = mState.Z
                        axes(3) = mState.RotationX
                        axes(4) = mState.RotationY
                        axes(5) = mState.RotationZ

                        ' Example: a raw reading of 1400 gives (1400 - 130) \ 10 = 127; a reading
                        ' of -700 gives -57.
                        For i = 0 To 5
                            magnitude = Math.Abs(axes(i))
                            If (magnitude > DeadZone) Then
                                mAxes(i).Value = CInt(((magnitude - DeadZone) * (axes(i) / magnitude)) \ 10)

                            Else
                                mAxes(i).Value = 0

                            End If

                        Next i

                        For i = 0 To 1
                            mPovs(i).Direction = mState.GetPointOfViewControllers()(i)

                        Next i

                        For i = 0 To 127
                            mButtons(i).Pressed = mState.GetButtons()(i)

                        Next i

                    Catch ex As Exception

                    End Try

                    ' IsBackground lets the process exit without waiting for this thread.
                    mThread = New Threading.Thread(AddressOf PollLoop)
                    mThread.IsBackground = True
                    ' Cleared just before the thread starts, so that the loop's exit test sees it
                    ' as running.
                    Threading.Interlocked.Exchange(mStopped, False)
                    mThread.Start()

                End If

            Catch ex As Exception
                ' An exception from the attach check or from Acquire reports the device as lost.
                RaiseEvent Disconnected()

            End Try

            Exit Sub
        End Sub

        ''' <summary>
        ''' Marks polling as stopped, waits for the poll thread to end when called from another
        ''' thread, then unacquires the device and ignores any error.
        ''' </summary>
        Friend Sub StopPolling()
            Dim msg As Exception
            ' Exchange returns the old value, so only the first caller after a start does the
            ' wait.
            If Threading.Interlocked.Exchange(mStopped, True) = False Then
                ' The current-thread test matters because PollLoop calls this on its own thread,
                ' which would otherwise wait for itself forever.
                If ((mThread Is Nothing = False) AndAlso (mThread IsNot Threading.Thread.CurrentThread) AndAlso (mThread.ThreadState = Threading.ThreadState.Running)) Then
                    Do
                    Loop Until (mThread.ThreadState = Threading.ThreadState.Stopped)

                End If
            End If

            ' Unacquire runs even when polling was already stopped, so repeated calls are
            ' harmless.
            Try
                If (mJoystick Is Nothing = False) Then mJoystick.Unacquire()

            Catch msg

            End Try

            Exit Sub
        End Sub

        ''' <summary>
        ''' Polls about every 50 ms and raises AxisChanged, PovChanged, ButtonDown and ButtonUp only
        ''' for values that differ from the last reading.
        ''' </summary>
        Private Sub PollLoop()
            Const DeadZone As Integer = 130
            Const Divisor As Integer = 10
            Dim axes(5) As Integer

            ' The exit test runs after each pass, so at least one poll happens even if StopPolling
            ' ran first.
            Do
                Try
                    ' A device that is no longer attached ends the loop and raises Disconnected.
                    If (DirectInputService.IsDeviceAttached(mGuid) And (mJoystick Is Nothing = False)) Then
                        mJoystick.Poll()
                        mState = mJoystick.GetCurrentState()

                        axes(0) = mState.X
                        axes(1) = mState.Y
                        axes(2) = mState.Z
                        axes(3) = mState.RotationX
                        axes(4) = mState.RotationY
                        axes(5) = mState.RotationZ

                        Dim i, magnitude As Integer
                        ' Same dead zone and scale as StartPolling. Example: a raw 1000 gives 870
                        ' / 10 = 87, and CInt keeps it at 87.
                        For i = 0 To 5
                            magnitude = Math.Abs(axes(i))


                            If (magnitude > DeadZone) Then
                                axes(i) = CInt(((magnitude - DeadZone) * (axes(i) / magnitude)) / Divisor)
                            Else
                                axes(i) = 0
                            End If

                        Next i

                        ' Comparing with the stored values means a steady deflection raises no
                        ' more events.
                        For i = 0 To 5
                            If (mAxes(i).Value <> axes(i)) Then
                                mAxes(i).Value = axes(i)
                                RaiseEvent AxisChanged(CByte(i), axes(i))

                            End If

                        Next i

                        For i = 0 To 1 '<-- Change this if a device brand is released with multiple point of view controllers
                            If (mPovs(i).Direction <> mState.GetPointOfViewControllers()(i)) Then
                                mPovs(i).Direction = mState.GetPointOfViewControllers()(i)
                                RaiseEvent PovChanged(CByte(i), mPovs(i).Direction)

                            End If

                        Next i

                        ' Edges only: ButtonDown fires once per press and ButtonUp once per
                        ' release.
                        For i = 0 To 127
                            If mState.GetButtons()(i) = True Then
                                If mButtons(i).Pressed = False Then
                                    mButtons(i).Pressed = True
                                    RaiseEvent ButtonDown(CByte(i))

                                End If
                            Else
                                If (mButtons(i).Pressed = True) Then
                                    mButtons(i).Pressed = False
                                    RaiseEvent ButtonUp(CByte(i))

                                End If
                            End If

                        Next i
                        ' The 50 ms sleep sets the poll rate at about 20 passes a second.
                        Threading.Thread.Sleep(50)

                    Else
                        ' StopPolling skips the wait because it runs on this thread, then
                        ' Disconnected lets the owner recover.
                        StopPolling()
                        RaiseEvent Disconnected()
                        Exit Sub

                    End If
                Catch ex As Exception
                    ' Any failure while polling is treated like a lost device.
                    StopPolling()
                    RaiseEvent Disconnected()
                    Exit Sub
                End Try

            Loop Until Threading.Interlocked.Read(mStopped) = True

            Exit Sub
        End Sub

        ''' <summary>
        ''' Button, axis and POV events carry the 0-based index; axis values range from -127 to 127,
        ''' and POV values are hundredths of a degree or -1.
        ''' </summary>
        Public Delegate Sub DisconnectedHandler()
        Public Delegate Sub ButtonDownHandler(ByVal rCode As Byte)
        Public Delegate Sub PovChangedHandler(ByVal rCode As Byte, ByVal rState As Integer)
        Public Delegate Sub ButtonUpHandler(ByVal rCode As Byte)
        Public Delegate Sub AxisChangedHandler(ByVal rCode As Byte, ByVal rState As Integer)
    End Class

End Module
