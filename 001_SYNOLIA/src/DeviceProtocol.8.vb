' Ramps a per-device value one unit at a time toward a committed limit, stepping up with
' DelayTimer and down with RepeatTimer, and posts each value to the device object returned by
' GetDevice. LoadKey binds an instance to a device id, and SetSlot binds it to a slot. The current
' value, the limit and an active marker live in arrays shared by all instances and indexed by that
' slot, so instances on the same slot share them. Every value posted through PostFlagsA is also
' queued, and ApplyQueuedValue checks incoming reports against that queue in order to tell echoes
' from outside changes. SetTarget takes a nonzero value to zero before switching the active value
' and climbing back, SetLocked drops it to zero and later restores it, and three 8-bit fields hold
' 24 flags mirrored to the device.
Partial Friend Module DeviceProtocol
#Region " Mth2PrsBfrPrfSpdSts "
	Partial Friend NotInheritable Class DelayedCounter
		''' <summary>
		''' Stops, closes and disposes both timers; the ramping methods below start and stop these
		''' timers, so call this only once the instance is no longer used.
		''' </summary>
		Public Sub ReleaseTimers()
			Me.DelayTimer.Stop()
			Me.RepeatTimer.Stop()
			Me.DelayTimer.Close()
			Me.RepeatTimer.Close()
			Me.DelayTimer.Dispose()
			Me.RepeatTimer.Dispose()
		End Sub
		Public Function GetSlot() As Integer
			' The slot picks which entry of the shared value, limit and active arrays this
			' instance reads and writes.
			Return Threading.Interlocked.Read(Me._channelIndex)
		End Function
		Public Sub SetSlot(ByVal ind As Integer)
			' Changing the slot moves no data: the instance simply starts using whatever the new
			' slot's entries already hold.
			Threading.Interlocked.Exchange(Me._channelIndex, ind)
		End Sub
		Private Sub StopTimers()
			' Timers are stopped and marked idle only while the device reports it is running;
			' otherwise nothing changes.
			If (Me.GetDevice().GetIsRunning()) Then
				Me.DelayTimer.Stop()
				Me.RepeatTimer.Stop()
				Threading.Interlocked.Exchange(Me._timerRunning, 0)
			End If
		End Sub
		Private Sub Touch()
			If (Me.GetDevice().GetIsRunning()) Then
			End If
		End Sub
		Public Function GetKey() As Integer
			Return Me._deviceId
		End Function
		''' <summary>
		''' Binds the instance to a device id and reloads every per-device field from the device.
		''' Timers stop first so no step meant for the old device lands on the new one. The limit is
		''' set equal to the loaded value so nothing is left to ramp, and the target equals the
		''' active value. The echo queue is cleared because its entries belong to the previous
		''' binding.
		''' </summary>
		Public Sub LoadKey(ByVal ind As Integer)
			Me.RepeatTimer.Stop()
			Me.DelayTimer.Stop()
			Threading.Interlocked.Exchange(Me._timerRunning, 0)
			Threading.Interlocked.Exchange(Me._deviceId, ind)
			Threading.Interlocked.Exchange(Me._minValue, Me.GetDevice().GetGroup(Me._deviceId))
			Threading.Interlocked.Exchange(Me._maxValue, Me.GetDevice().GetOrder(Me._deviceId))
			Threading.Interlocked.Exchange(Me._flagsLow, Me.GetDevice().GetRank(Me._deviceId))
			Threading.Interlocked.Exchange(Me._flagsMid, Me.GetDevice().GetWeight(Me._deviceId))
			Threading.Interlocked.Exchange(Me._flagsHigh, Me.GetDevice().GetFlagsA(Me._deviceId))
			' The loaded value goes into this slot's shared entry, so the slot must already be set
			' when LoadKey runs.
			Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), Me.GetDevice().GetFlagsB(Me._deviceId))
			Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
			Threading.Interlocked.Exchange(Me._activeValue, Me.GetDevice().GetStatus(Me._deviceId))
			Threading.Interlocked.Exchange(Me._lastValue, Me._activeValue)
			Me.SetUpRate(Me.GetDevice().GetHitCount(Me._deviceId))
			Me.SetDownRate(Me.GetDevice().GetScore(Me._deviceId))
			Me._pendingQueue.Clear()
		End Sub
		Public Function GetFlagZero() As Boolean
			' A True flag becomes -1 in the Long. Reading bit 0 also writes it back unchanged
			' through SetFlag, which posts the whole low flag byte to the device.
			Dim flag As Long = Me.GetFlag(0)
			Dim result As Long = Threading.Interlocked.Read(flag)
			Me.SetFlag(0, flag <> 0)
			Return result <> 0
		End Function
		Public Sub SetFlagZero(ByVal val As Boolean)
			Me.SetFlag(0, val)
		End Sub
		Public Function GetFlagOne() As Boolean
			' Same read-and-rewrite as GetFlagZero, for bit 1, so it also posts the low byte.
			Dim flag As Long = Me.GetFlag(1)
			Dim result As Long = Threading.Interlocked.Read(flag)
			Me.SetFlag(1, flag <> 0)
			Return result <> 0
		End Function
		Public Sub SetFlagOne(ByVal val As Boolean)
			Me.SetFlag(1, val)
		End Sub
		''' <summary>
		''' Flags 0..23 are split over three 8-bit fields: 0..7 in _flagsLow, 8..15 in _flagsMid and
		''' 16..23 in _flagsHigh. For example, ind 10 tests bit 2 of _flagsMid with mask 4. Any
		''' other index reads False.
		''' </summary>
		Public Function GetFlag(ByVal ind As Integer) As Boolean
			If (ind >= 0 AndAlso ind <= 7) Then
				Return Threading.Interlocked.Read(Me._flagsLow) And CInt(2 ^ ind)
			End If
			If (ind >= 8 AndAlso ind <= 15) Then
				Return Threading.Interlocked.Read(Me._flagsMid) And CInt(2 ^ (ind - 8))
			End If
			If (ind >= 16 AndAlso ind <= 23) Then
				Return Threading.Interlocked.Read(Me._flagsHigh) And CInt(2 ^ (ind - 16))
			End If
			Return False
		End Function
		''' <summary>
		''' Sets or clears one bit, then posts the whole byte it lives in. Clearing uses 255 minus
		''' the bit, e.g. ind 3 gives mask 247, so the result keeps only the low 8 bits. Indices
		''' outside 0..23 change and post nothing.
		''' </summary>
		Public Sub SetFlag(ByVal ind As Integer, ByVal val As Boolean)
			If (ind >= 0 AndAlso ind <= 7) Then
				If (val) Then
					Threading.Interlocked.Exchange(Me._flagsLow, Me._flagsLow Or CInt(2 ^ ind))
				Else
					Threading.Interlocked.Exchange(Me._flagsLow, Me._flagsLow And CInt(255 - (2 ^ ind)))
				End If
				' The low byte is posted through PostValueChanged, the middle one through
				' PostRankChanged and the high one through PostWeightChanged.
				Me.GetDevice().PostValueChanged(Me._deviceId, Threading.Interlocked.Read(Me._flagsLow))
				Return
			End If
			If (ind >= 8 AndAlso ind <= 15) Then
				If (val) Then
					Threading.Interlocked.Exchange(Me._flagsMid, Me._flagsMid Or CInt(2 ^ (ind - 8)))
				Else
					Threading.Interlocked.Exchange(Me._flagsMid, Me._flagsMid And CInt(255 - (2 ^ (ind - 8))))
				End If
				Me.GetDevice().PostRankChanged(Me._deviceId, Threading.Interlocked.Read(Me._flagsMid))
				Return
			End If
			If (ind >= 16 AndAlso ind <= 23) Then
				If (val) Then
					Threading.Interlocked.Exchange(Me._flagsHigh, Me._flagsHigh Or CInt(2 ^ (ind - 16)))
				Else
					Threading.Interlocked.Exchange(Me._flagsHigh, Me._flagsHigh And CInt(255 - (2 ^ (ind - 16))))
				End If
				Me.GetDevice().PostWeightChanged(Me._deviceId, Threading.Interlocked.Read(Me._flagsHigh))
				Return
			End If
		End Sub
		Public Function GetCommittedValue() As Integer
			' Returns the limit the ramp is heading for, not the value reached so far, which
			' GetSlotValue gives.
			Return Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex))
		End Function
		''' <summary>
		''' Sets a new limit for this slot and ramps toward it. Requests above _maxValue, or equal
		''' to the current limit, are ignored. Any running ramp and any pending SetTarget switch are
		''' cancelled, and the target reverts to the active value. A rise is stepped by DelayTimer
		''' when raise steps are set, and a fall by RepeatTimer when the down rate is above zero.
		''' Otherwise the value jumps straight to the limit and is posted once.
		''' </summary>
		Public Sub CommitValue(ByVal PresentSpeed As Integer)
			If (PresentSpeed <= Me._maxValue) Then
				If (PresentSpeed <> Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex))) Then
					Me.RepeatTimer.Stop()
					Me.DelayTimer.Stop()
					Threading.Interlocked.Exchange(Me._timerRunning, 0)
					Threading.Interlocked.Exchange(Me._pendingStep, False)
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), PresentSpeed)
					Threading.Interlocked.Exchange(Me._lastValue, Me._activeValue)
					' When the request equals the current value, only the limit changes: no timer
					' starts and nothing is posted.
					Select Case (PresentSpeed)
						' For example, with value 3, a commit of 5 and raise steps set, StepUp
						' moves 3 to 4 to 5, posting each value, and stops at 5.
						Case Is > (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex)))
							If (Me._raiseSteps > 0) Then
								Me.DelayTimer.Interval = Me._raiseInterval
								' CInt(True) is -1, so this stores 1; _timerRunning is 1 while a
								' ramp runs and 0 when idle.
								Threading.Interlocked.Exchange(Me._timerRunning, -CInt(True))
								Me.DelayTimer.Start()
							Else
								Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), PresentSpeed)
								' Each posted value is queued so that ApplyQueuedValue can
								' recognise the device's echo of it.
								Me._pendingQueue.Enqueue(PresentSpeed)
								Me.GetDevice().PostFlagsA(Me._deviceId, PresentSpeed)
							End If
						Case Is < (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex)))
							If (Me._downRate > 0) Then
								Me.RepeatTimer.Interval = Me._downInterval
								Threading.Interlocked.Exchange(Me._timerRunning, -CInt(True))
								Me.RepeatTimer.Start()
							Else
								Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), PresentSpeed)
								Me._pendingQueue.Enqueue(PresentSpeed)
								Me.GetDevice().PostFlagsA(Me._deviceId, PresentSpeed)
							End If
					End Select
					' Here ChannelChanged reports the requested limit, while the step methods
					' report each intermediate value.
					RaiseEvent ChannelChanged(Me._deviceId, PresentSpeed, Me._channelIndex)
				End If
			End If
		End Sub
		Public Function GetSlotValue() As Integer
			' The slot's current ramped value, which trails GetCommittedValue while a timer runs.
			Return Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
		End Function
		''' <summary>
		''' One upward step. Below the limit it adds 1, stores the result, raises SlotChanged, and
		''' queues and posts the value; ChannelChanged fires only while the slot's active marker is
		''' set. At or above the limit DelayTimer stops. If a SetTarget switch is pending, the new
		''' target becomes the active value and is posted, the limit returns to the saved value, and
		''' RepeatTimer takes over.
		''' </summary>
		Private Sub StepUp()
			Dim passedDataDim As Integer = Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
			Select Case CLng(passedDataDim)
				Case Is < (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex)))
					passedDataDim = passedDataDim + 1
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), passedDataDim)
					If (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelActive(Me._channelIndex)) = True) Then
						RaiseEvent ChannelChanged(Me._deviceId, passedDataDim, Me._channelIndex)
					End If
					RaiseEvent SlotChanged(passedDataDim, Me._channelIndex)
					Me._pendingQueue.Enqueue(passedDataDim)
					Me.GetDevice().PostFlagsA(Me._deviceId, passedDataDim)
				Case Else
					Me.DelayTimer.Stop()
					' Exchange clears the pending flag and returns its old value in one call, so
					' the switch is carried out once.
					If (Threading.Interlocked.Exchange(Me._pendingStep, False) = True) Then
						Threading.Interlocked.Exchange(Me._activeValue, Me._lastValue)
						Me.GetDevice().PostStatusChanged(Me.GetKey(), Threading.Interlocked.Read(Me._lastValue))
						Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), Me._savedValue)
						Me.RepeatTimer.Interval = Me._downInterval
						Me.RepeatTimer.Start()
					End If
			End Select
		End Sub
		''' <summary>
		''' Mirror of StepUp that subtracts 1 per step while the value is above the limit. A pending
		''' switch is only set with a zero limit, so reaching the limit means reaching zero. Then
		''' the active value takes the new target, the limit returns to the saved value, and
		''' DelayTimer climbs back. For example, with a saved value of 3 the sequence is 3, 2, 1, 0,
		''' switch, 1, 2, 3.
		''' </summary>
		Private Sub StepDown()
			Dim passedDataDim As Integer = Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
			Select Case CLng(passedDataDim)
				Case Is > (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex)))
					passedDataDim = passedDataDim - 1
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), passedDataDim)
					If (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelActive(Me._channelIndex)) = True) Then
						RaiseEvent ChannelChanged(Me._deviceId, passedDataDim, Me._channelIndex)
					End If
					RaiseEvent SlotChanged(passedDataDim, Me._channelIndex)
					Me._pendingQueue.Enqueue(passedDataDim)
					Me.GetDevice().PostFlagsA(Me._deviceId, passedDataDim)
				Case Else
					Me.RepeatTimer.Stop()
					If (Threading.Interlocked.Exchange(Me._pendingStep, False) = True) Then
						Threading.Interlocked.Exchange(Me._activeValue, Me._lastValue)
						Me.GetDevice().PostStatusChanged(Me.GetKey(), Threading.Interlocked.Read(Me._lastValue))
						Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), Me._savedValue)
						Me.DelayTimer.Interval = Me._raiseInterval
						Me.DelayTimer.Start()
					End If
			End Select
		End Sub
		''' <summary>
		''' The target is the value SetTarget last received. It becomes the active value at once, or
		''' when the ramp reaches zero.
		''' </summary>
		Public Function GetTarget() As Integer
			Return Threading.Interlocked.Read(Me._lastValue)
		End Function
		''' <summary>
		''' Acts only when the target actually changes. If a down-then-up switch is still pending,
		''' it is cancelled: the ramp freezes where it is, the lock clears, and the new target is
		''' only stored. Otherwise a slot at zero switches at once. A nonzero slot first goes to
		''' zero, by stepping down when the down rate is above zero, or by dropping to zero and
		''' stepping back up when only raise steps are set.
		''' </summary>
		Public Sub SetTarget(ByVal CurrentMaxSpeed As Integer)
			If (Threading.Interlocked.Exchange(Me._lastValue, CurrentMaxSpeed) <> CurrentMaxSpeed) Then
				' A True pending flag reads back as -1.
				Select Case Threading.Interlocked.Read(Me._pendingStep)
					Case -1
						Me.RepeatTimer.Stop()
						' Setting the limit to the current value stops the ramp where it stands.
						Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
						Threading.Interlocked.Exchange(Me._pendingStep, False)
						Threading.Interlocked.Exchange(Me._downArmed, False)
						RaiseEvent StateChanged(Me._deviceId, False)
					Case Else
						Select Case Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
							Case 0
								Threading.Interlocked.Exchange(Me._activeValue, CurrentMaxSpeed)
								RaiseEvent ValueChanged(Me._deviceId, CurrentMaxSpeed)
								Me.GetDevice().PostStatusChanged(Me._deviceId, CurrentMaxSpeed)
							Case Else
								If (Me._downRate = 0) Then
									Me.DelayTimer.Stop()
									Me.RepeatTimer.Stop()
									Threading.Interlocked.Exchange(Me._timerRunning, 0)
									If (Me._raiseSteps > 0) Then
										' The value drops to zero in one go and the active value
										' switches. Then the limit is restored so that DelayTimer
										' climbs back to the saved value.
										Threading.Interlocked.Exchange(Me._savedValue, DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
										RaiseEvent ChannelChanged(Me._deviceId, Threading.Interlocked.Read(Me._savedValue), Me._channelIndex)
										Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), 0)
										Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), 0)
										RaiseEvent SlotChanged(0, Me._channelIndex)
										Me._pendingQueue.Enqueue(0)
										Me.GetDevice().PostFlagsA(Me._deviceId, 0)
										Threading.Interlocked.Exchange(Me._activeValue, CurrentMaxSpeed)
										Me.GetDevice().PostStatusChanged(Me._deviceId, CurrentMaxSpeed)
										Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), Me._savedValue)
										Me.DelayTimer.Interval = Me._raiseInterval
										Threading.Interlocked.Exchange(Me._timerRunning, -CInt(True))
										Me.DelayTimer.Start()
										Return
									End If
									' With neither rate set, the value is left as it is and only
									' the active value changes.
									Threading.Interlocked.Exchange(Me._activeValue, CurrentMaxSpeed)
									Me.GetDevice().PostStatusChanged(Me._deviceId, CurrentMaxSpeed)
									Return
								Else
									Me.DelayTimer.Stop()
									Me.RepeatTimer.Stop()
									Threading.Interlocked.Exchange(Me._timerRunning, 0)
									Threading.Interlocked.Exchange(Me._savedValue, DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
									RaiseEvent ChannelChanged(Me._deviceId, Threading.Interlocked.Read(Me._savedValue), Me._channelIndex)
									' The pending flag tells StepDown to switch the active value
									' once it reaches the zero limit.
									Threading.Interlocked.Exchange(Me._pendingStep, True)
									Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), 0)
									Me.RepeatTimer.Interval = Me._downInterval
									Threading.Interlocked.Exchange(Me._timerRunning, -CInt(True))
									Me.RepeatTimer.Start()
								End If
						End Select
				End Select
			End If
		End Sub
		Public Function GetActiveValue() As Integer
			Return Threading.Interlocked.Read(Me._activeValue)
		End Function
		''' <summary>
		''' Zeros the slot's value, limit and active marker, every per-instance field and the echo
		''' queue, then posts zero for each device field. The device id and slot stay bound.
		''' </summary>
		Public Sub Reset()
			Me.DelayTimer.Stop()
			Me.RepeatTimer.Stop()
			Threading.Interlocked.Exchange(Me._timerRunning, 0)
			Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), 0)
			Threading.Interlocked.Exchange(Me._activeValue, 0)
			Threading.Interlocked.Exchange(Me._lastValue, 0)
			Threading.Interlocked.Exchange(Me._flagsLow, 0)
			Threading.Interlocked.Exchange(Me._flagsMid, 0)
			Threading.Interlocked.Exchange(Me._flagsHigh, 0)
			Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), 0)
			Threading.Interlocked.Exchange(Me._savedValue, 0)
			Threading.Interlocked.Exchange(Me._pendingStep, 0)
			Threading.Interlocked.Exchange(Me._downArmed, 0)
			Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelActive(Me._channelIndex), 0)
			Me._pendingQueue.Clear()
			Me.GetDevice().PostFlagsA(Me._deviceId, 0)
			Me.GetDevice().PostStatusChanged(Me._deviceId, 0)
			Me.GetDevice().PostValueChanged(Me._deviceId, 0)
			Me.GetDevice().PostRankChanged(Me._deviceId, 0)
			Me.GetDevice().PostWeightChanged(Me._deviceId, 0)
			RaiseEvent ChannelChanged(Me._deviceId, 0, Me._channelIndex)
			RaiseEvent StateChanged(Me._deviceId, False)
		End Sub
		Public Function GetLocked() As Boolean
			Return Threading.Interlocked.Read(Me._downArmed)
		End Function
		''' <summary>
		''' Locking saves the current value and drives the slot to zero, stepping down when the down
		''' rate is above zero and otherwise dropping at once. Unlocking restores the limit to the
		''' saved value and climbs back with DelayTimer when raise steps are set, otherwise jumping
		''' straight there. StateChanged is raised before either path.
		''' </summary>
		Public Sub SetLocked(ByVal val As Boolean)
			Threading.Interlocked.Exchange(Me._downArmed, val)
			RaiseEvent StateChanged(Me._deviceId, val)
			Select Case val
				Case True
					Me.DelayTimer.Stop()
					Me.RepeatTimer.Stop()
					Threading.Interlocked.Exchange(Me._timerRunning, 0)
					Threading.Interlocked.Exchange(Me._savedValue, DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
					Threading.Interlocked.Exchange(Me._pendingStep, False)
					' Clearing the pending switch means StepDown stops at zero without restoring
					' anything.
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), 0)
					RaiseEvent ChannelChanged(Me._deviceId, 0, Me._channelIndex)
					If (Me._downRate > 0) Then
						Me.RepeatTimer.Interval = Me._downInterval
						Threading.Interlocked.Exchange(Me._timerRunning, -CInt(True))
						Me.RepeatTimer.Start()
						Return
					End If
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), 0)
					Me._pendingQueue.Enqueue(0)
					RaiseEvent SlotChanged(0, Me._channelIndex)
					Me.GetDevice().PostFlagsA(Me._deviceId, 0)
				Case Else
					' This is the value saved at the last lock or SetTarget switch; after Reset it
					' is 0.
					Dim passedDataDim As Integer = Threading.Interlocked.Read(Me._savedValue)
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), passedDataDim)
					RaiseEvent ChannelChanged(Me._deviceId, passedDataDim, Me._channelIndex)
					If (Me._raiseSteps > 0) Then
						Me.DelayTimer.Interval = Me._raiseInterval
						Threading.Interlocked.Exchange(Me._timerRunning, -CInt(True))
						Me.DelayTimer.Start()
						Return
					End If
					Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), passedDataDim)
					Me._pendingQueue.Enqueue(passedDataDim)
					RaiseEvent SlotChanged(passedDataDim, Me._channelIndex)
					Me.GetDevice().PostFlagsA(Me._deviceId, passedDataDim)
			End Select
		End Sub
		''' <summary>
		''' Clears the pending switch and the lock without touching timers, limit or value, so a
		''' running ramp continues to its current limit.
		''' </summary>
		Public Sub ClearFlags()
			Threading.Interlocked.Exchange(Me._pendingStep, 0)
			Threading.Interlocked.Exchange(Me._downArmed, 0)
			RaiseEvent StateChanged(Me._deviceId, False)
		End Sub
		''' <summary>
		''' Handles a low-byte report for this device only. The byte replaces _flagsLow without
		''' being posted back, and BitChanged is raised for each of bits 0..7, whether or not it
		''' changed.
		''' </summary>
		Private Sub BroadcastFlagsLow(ByRef _Mchn As Integer, ByRef val As Integer)
			If (_Mchn = Me._deviceId) Then
				Threading.Interlocked.Exchange(Me._flagsLow, val)
				Dim x As Integer = 0
				Do While (x <= 7)
					RaiseEvent BitChanged(_Mchn, x, Me.GetFlag(x))
					x = (x + 1)
				Loop
			End If
		End Sub
		''' <summary>
		''' Same as BroadcastFlagsLow, for bits 8..15 held in _flagsMid.
		''' </summary>
		Private Sub BroadcastFlagsMid(ByRef _Mchn As Integer, ByRef val As Integer)
			If (_Mchn = Me._deviceId) Then
				Threading.Interlocked.Exchange(Me._flagsMid, val)
				Dim x As Integer = 8
				Do While (x <= 15)
					RaiseEvent BitChanged(_Mchn, x, Me.GetFlag(x))
					x = (x + 1)
				Loop
			End If
		End Sub
		''' <summary>
		''' Same as BroadcastFlagsLow, for bits 16..23 held in _flagsHigh.
		''' </summary>
		Private Sub BroadcastFlagsHigh(ByRef _Mchn As Integer, ByRef _State As Integer)
			If (_Mchn = Me._deviceId) Then
				Threading.Interlocked.Exchange(Me._flagsHigh, _State)
				Dim x As Integer = 16
				Do While (x <= 23)
					RaiseEvent BitChanged(_Mchn, x, Me.GetFlag(x))
					x = (x + 1)
				Loop
			End If
		End Sub
		''' <summary>
		''' Checks a value reported for this device against what was posted: the oldest queued
		''' value, or the slot's current value when the queue is empty. A match is treated as an
		''' echo and only raises SlotChanged. A mismatch while the slot's active marker is 0 is
		''' adopted: timers stop, value and limit both take the reported value, the target reverts
		''' to the active value, and the pending and lock flags clear.
		''' </summary>
		Private Sub ApplyQueuedValue(ByRef _Mchn As Integer, ByRef val As Integer)
			If (_Mchn = Me._deviceId) Then
				Dim SpeedRead As Integer
				' One entry is dequeued per report, so matching relies on reports arriving in the
				' same order as the posts.
				If (Me._pendingQueue.Count > 0) Then
					Threading.Interlocked.Exchange(SpeedRead, Me._pendingQueue.Dequeue)
				Else
					Threading.Interlocked.Exchange(SpeedRead, DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex))
				End If
				Select Case CLng(val)
					Case Threading.Interlocked.Read(SpeedRead)
					Case Else
						' While the active marker is set, a mismatch is not adopted and only
						' SlotChanged is raised after the Select.
						If (Threading.Interlocked.Read(DeviceProtocol.DelayedCounter._channelActive(Me._channelIndex)) = 0) Then
							Me.DelayTimer.Stop()
							Me.RepeatTimer.Stop()
							Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelLimits(Me._channelIndex), val)
							Threading.Interlocked.Exchange(DeviceProtocol.DelayedCounter._channelValues(Me._channelIndex), val)
							Threading.Interlocked.Exchange(Me._lastValue, Me._activeValue)
							Threading.Interlocked.Exchange(Me._pendingStep, False)
							Threading.Interlocked.Exchange(Me._downArmed, False)
							RaiseEvent SlotChanged(val, 0)
							RaiseEvent StateChanged(_Mchn, False)
							Return
						End If
				End Select
				RaiseEvent SlotChanged(val, Me._channelIndex)
			End If
		End Sub
	End Class
#End Region
End Module
