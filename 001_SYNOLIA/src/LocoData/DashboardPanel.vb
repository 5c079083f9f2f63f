' A Windows Forms control that drives the locomotive on channel _activeChannel through
' CurrentLocomotive: a speed bar, knob, meter and display, function buttons, a mode logo, a lights
' lock and up/down repeat buttons. Notifications that may come from other threads are passed to
' the UI thread with Invoke or BeginInvoke before any control is touched. The _isHandlingChange
' flag is cleared around every value the code sets on _cmb_light_power, so OnSpeedValueChanged
' forwards only user moves to the locomotive. Each UI refresh sets _hideCountdown back to 17, and
' OnHideTimerTick counts it down before _tt_help may reappear.
Imports System.Threading

Partial Friend NotInheritable Class DashboardPanel
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub ChannelCallback(ByVal value As Integer)
    ''' <summary>
    ''' SpeedCallback and SpeedSetCallback share one signature and are used as BeginInvoke targets
    ''' for ShowSpeed and ApplySpeed.
    ''' </summary>
    Public Delegate Sub SpeedCallback(ByVal speed As Byte)
    Public Delegate Sub SpeedSetCallback(ByVal speed As Byte)
    Public Delegate Sub FunctionCallback(ByVal index As Byte, ByVal state As Boolean)
    Friend Delegate Sub IndexCallback(ByVal index As Integer)
    Friend Delegate Sub DataRefreshedHandler()



#Region " Initialization "
    ''' <summary>
    ''' Copies function states 0 to 16 into _channelFlags, then mirrors them so that button
    ''' _btn_lower_n shows state n-1.
    ''' </summary>
    Private Sub LoadFunctionButtons()
        ' Any visible refresh delays _tt_help by 17 hide-timer ticks.
        Me._hideCountdown = 17
        For i As Byte = 0 To 16
            Me._channelFlags(i) = Me.CurrentLocomotive.GetButtonState(i)
        Next
        Me._btn_lower_1.Checked = Me._channelFlags(0)
        Me._btn_lower_2.Checked = Me._channelFlags(1)
        Me._btn_lower_3.Checked = Me._channelFlags(2)
        Me._btn_lower_4.Checked = Me._channelFlags(3)
        Me._btn_lower_5.Checked = Me._channelFlags(4)
        Me._btn_lower_6.Checked = Me._channelFlags(5)
        Me._btn_lower_7.Checked = Me._channelFlags(6)
        Me._btn_lower_8.Checked = Me._channelFlags(7)
        Me._btn_lower_9.Checked = Me._channelFlags(8)
        Me._btn_lower_10.Checked = Me._channelFlags(9)
        Me._btn_lower_11.Checked = Me._channelFlags(10)
        Me._btn_lower_12.Checked = Me._channelFlags(11)
        Me._btn_lower_13.Checked = Me._channelFlags(12)
        Me._btn_lower_14.Checked = Me._channelFlags(13)
        Me._btn_lower_15.Checked = Me._channelFlags(14)
        Me._btn_lower_16.Checked = Me._channelFlags(15)
        Me._btn_lower_17.Checked = Me._channelFlags(16)
    End Sub
#End Region

#Region " Mode "
    ''' <summary>
    ''' Ignores channel 0 and other channels; Invoke blocks the caller until the image is updated,
    ''' unlike the BeginInvoke in OnStateChanged.
    ''' </summary>
    Private Sub OnModeChanged(ByVal id As Integer, ByVal mode As Byte)
        If id > 0 AndAlso id = Me._activeChannel Then
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf Me.UpdateModeImage))
            Else
                Me.UpdateModeImage()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 and 1 choose the two logo bitmaps; any other index leaves the current image in
    ''' place.
    ''' </summary>
    Private Sub UpdateModeImage()
        Me._hideCountdown = 17
        Me._currentMode = _
            Me.CurrentLocomotive.LogoImageIndex()
        Select Case Me._currentMode
            Case 0
                Me._btn_logo.StateCommon.Back.Image = _
                    ImageResources2.GetBitmap31()
            Case 1
                Me._btn_logo.StateCommon.Back.Image = _
                    ImageResources2.GetBitmap30()
        End Select
    End Sub

    ''' <summary>
    ''' A locked lights state first stops the blinking logo; then 0 switches to 1 and any other
    ''' index switches to 0.
    ''' </summary>
    Private Sub ToggleMode(ByVal sender As Object, _
                           ByVal e As System.EventArgs)
        If Me.CurrentLocomotive.LockedLights() Then
            Me.CurrentLocomotive.StopBlinkingLogo()
        End If
        If Me.CurrentLocomotive.LogoVisualizationIndex() = 0 Then
            Me.CurrentLocomotive.SwapToBlinkedLogo(1)
        Else
            Me.CurrentLocomotive.SwapToBlinkedLogo(0)
        End If
    End Sub

#End Region

#Region " Halt "

    ''' <summary>
    ''' Toggles the lights lock. With bar 40 and unlocked, LightsPower (say 40) is saved, the bar
    ''' drops to 0 and the lock is set; the next call restores 40 and unlocks. With bar 0 and
    ''' unlocked nothing happens.
    ''' </summary>
    Private Sub OnSpeedStepTick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Evitiamo che l'impostazione del valore della barra provochi
        ' una chiamata ricorsiva dell'evento
        If Me._cmb_light_power.Value > 0 AndAlso Not Me.CurrentLocomotive.LockedLights() Then
            Interlocked.Exchange(Me._isHandlingChange, False)
            Me._savedLevel = Me.CurrentLocomotive.LightsPower()
            Me._cmb_light_power.Value = 0
            Interlocked.Exchange(Me._isHandlingChange, True)
            Me.CurrentLocomotive.SetLockedLights(True)
        ElseIf Me.CurrentLocomotive.LockedLights() Then
            ' A saved level above the bar's Maximum is not written back, but the lock is still
            ' released.
            If Me._savedLevel <= Me._cmb_light_power.Maximum Then
                Interlocked.Exchange(Me._isHandlingChange, False)
                Me._cmb_light_power.Value = Me._savedLevel
                Interlocked.Exchange(Me._isHandlingChange, True)
            End If
            Me.CurrentLocomotive.SetLockedLights(False)
        End If
    End Sub

    ''' <summary>
    ''' Unlike OnModeChanged, channel 0 is not excluded; the image comes from LockedLights(), not
    ''' from the locked argument.
    ''' </summary>
    Private Sub OnStateChanged(ByVal id As Integer, ByVal locked As Boolean)
        If id <> Me._activeChannel Then Exit Sub
        If Me.InvokeRequired Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.UpdateStateImage))
        Else
            Me.UpdateStateImage()
        End If
    End Sub

    ''' <summary>
    ''' Locked and unlocked lights each have their own bitmap on _btn_light_lock.
    ''' </summary>
    Private Sub UpdateStateImage()
        Me._hideCountdown = 17
        If Me.CurrentLocomotive.LockedLights() Then
            Me._btn_light_lock.StateCommon.Back.Image = ImageResources2.GetBitmap26()
        Else
            Me._btn_light_lock.StateCommon.Back.Image = ImageResources2.GetBitmap33()
        End If
    End Sub

    Private Sub OnResetClick(ByVal sender As Object, _
                             ByVal e As System.EventArgs)
        Me.CurrentLocomotive.SwapLockedSetAccessories()
    End Sub
#End Region

#Region " Functions "
    ''' <summary>
    ''' Each SetFunctionN handler forwards its fixed index N, from 1 to 16, to TrySetLowerState.
    ''' </summary>
    Private Sub SetFunction1(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(1, state)
    End Sub

    Private Sub SetFunction2(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(2, state)
    End Sub

    Private Sub SetFunction3(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(3, state)
    End Sub

    Private Sub SetFunction4(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(4, state)
    End Sub

    Private Sub SetFunction5(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(5, state)
    End Sub

    Private Sub SetFunction6(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(6, state)
    End Sub

    Private Sub SetFunction7(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(7, state)
    End Sub

    Private Sub SetFunction8(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(8, state)
    End Sub

    Private Sub SetFunction9(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(9, state)
    End Sub

    Private Sub SetFunction10(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(10, state)
    End Sub

    Private Sub SetFunction11(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(11, state)
    End Sub

    Private Sub SetFunction12(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(12, state)
    End Sub

    Private Sub SetFunction13(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(13, state)
    End Sub

    Private Sub SetFunction14(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(14, state)
    End Sub

    Private Sub SetFunction15(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(15, state)
    End Sub

    Private Sub SetFunction16(ByVal state As Boolean)
        Me.CurrentLocomotive.TrySetLowerState(16, state)
    End Sub

#End Region

#Region " Speed "

    ''' <summary>
    ''' Runs only while _isHandlingChange is True, i.e. not during the programmatic sets in
    ''' ShowSpeed or OnSpeedStepTick. The display and meter jump at once only when the locomotive
    ''' has no ramp in that direction: from level 10 to 30 with IncreasingSteps() = 0 they show 30
    ''' immediately, otherwise only the knob moves and later speed reports update them. An equal
    ''' level changes no display.
    ''' </summary>
    Private Sub OnSpeedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Evitiamo che l'impostazione del valore della barra provochi
        ' una chiamata ricorsiva dell'evento
        Dim speed As Byte
        Dim toggle = Interlocked.Read(Me._isHandlingChange)
        If toggle = True Then
            speed = CByte(Me._cmb_light_power.Value)
            If Me.CurrentLocomotive.LockedLights() Then
                Me.CurrentLocomotive.StopBlinkingLogo()
            End If
            Dim current_level As Integer = Me.CurrentLocomotive.CurrentLevel()
            If current_level < speed Then
                If Me.CurrentLocomotive.IncreasingSteps() = 0 Then
                    Me._disp_speed.ShowValue(speed)
                    Me._meter_speed.Value = speed
                End If
            ElseIf current_level > speed AndAlso Me.CurrentLocomotive.DecreasingSteps() = 0 Then
                Me._disp_speed.ShowValue(speed)
                Me._meter_speed.Value = speed
            End If
            ' The knob always follows the bar, whatever the ramp, before the level is requested.
            Me._knob_speed.Value = speed
            Me.CurrentLocomotive.TrySetLevel(speed)
        End If
    End Sub

    ''' <summary>
    ''' The display and meter are always updated; the knob and bar are moved only when the report's
    ''' category differs from _categoryIndex, matching reports being handled by OnSpeedReceived.
    ''' </summary>
    Private Sub SetSpeed(ByVal speed As Byte, ByVal category As Integer)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New SpeedSetCallback(AddressOf Me.ApplySpeed), New Object() {speed})
        Else
            Me.ApplySpeed(speed)
        End If
        If category <> Me._categoryIndex Then
            If Me.InvokeRequired Then
                Me.BeginInvoke(New SpeedCallback(AddressOf Me.ShowSpeed), New Object() {speed})
            Else
                Me.ShowSpeed(speed)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any exception from the display or meter is caught and dropped; if it comes before the
    ''' countdown line, _hideCountdown is not reset.
    ''' </summary>
    Private Sub ApplySpeed(ByVal speed As Byte)
        Try
            Me._disp_speed.ShowValue(speed)
            Me._meter_speed.Value = speed
            Me._hideCountdown = 17
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both channel and category must match; And evaluates both sides.
    ''' </summary>
    Private Sub OnSpeedReceived(ByVal id As Integer, ByVal speed As Byte, ByVal category As Integer)
        If id = Me._activeChannel And category = Me._categoryIndex Then
            If Me.InvokeRequired Then
                Me.BeginInvoke(New SpeedCallback(AddressOf Me.ShowSpeed), New Object() {speed})
            Else
                Me.ShowSpeed(speed)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A speed above the bar's Maximum is ignored entirely, knob included. The flag is cleared
    ''' around the set so the bar's ValueChanged does not send the same speed back.
    ''' </summary>
    Private Sub ShowSpeed(ByVal speed As Byte)
        If speed <= Me._cmb_light_power.Maximum Then
            Me._hideCountdown = 17
            Interlocked.Exchange(Me._isHandlingChange, False)
            Me._knob_speed.Value = speed
            Me._cmb_light_power.Value = speed
            Interlocked.Exchange(Me._isHandlingChange, True)
        End If
    End Sub

#End Region

#Region " Repeat Up "
    ''' <summary>
    ''' The timer starts before one immediate step of 1, so a single click raises the level even if
    ''' no tick follows.
    ''' </summary>
    Private Sub StartRepeatUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._tm_accelleration.Start()
        Me.CurrentLocomotive.TryIncreaseLevel(1)
    End Sub

    ''' <summary>
    ''' StopRepeatUp ends the ramp with StopIncreaseLevel, whereas OnUpButtonUp calls
    ''' ReleaseStoppedLocomotive.
    ''' </summary>
    Private Sub StopRepeatUp()
        Me._tm_accelleration.Stop()
        Me.CurrentLocomotive.StopIncreaseLevel()
    End Sub

    Private Sub OnUpButtonUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._tm_accelleration.Stop()
        Me.CurrentLocomotive.ReleaseStoppedLocomotive()
    End Sub
#End Region

#Region " Repeat Down "
    ''' <summary>
    ''' Mirror of StartRepeatUp: timer first, then one immediate step down of 1.
    ''' </summary>
    Private Sub StartRepeatDown(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._tm_deccelleration.Start()
        Me.CurrentLocomotive.TryDecreaseLevel(1)
    End Sub

    ''' <summary>
    ''' StopRepeatDown ends the ramp with StopDecreaseLevel, whereas OnDownButtonUp calls
    ''' ReleaseStoppedLocomotive.
    ''' </summary>
    Private Sub StopRepeatDown()
        Me._tm_deccelleration.Stop()
        Me.CurrentLocomotive.StopDecreaseLevel()
    End Sub

    Private Sub OnDownButtonUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._tm_deccelleration.Stop()
        Me.CurrentLocomotive.ReleaseStoppedLocomotive()
    End Sub
#End Region

#Region "Handle Show Locomotive Data"
    ''' <summary>
    ''' Hides _tt_help while the cursor is over the control and no data dialog is open; otherwise
    ''' counts _hideCountdown down, so after a refresh 17 ticks pass before it can show, and then
    ''' only if _isEnabled and _imageLoaded.
    ''' </summary>
    Private Sub OnHideTimerTick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cursor_over_control As Control = _
            Me.GetChildAtPoint(
                Me.PointToClient(
                    System.Windows.Forms.Control.MousePosition))
        If (Me.Contains(cursor_over_control) Or _
          cursor_over_control Is Me) And Not _
          _isDialogOpen Then
            Me._tt_help.Visible = False
        ElseIf _hideCountdown > 0 Then
            Me._tt_help.Visible = False
            Me._hideCountdown -= 1
        Else
            If Not Me._isEnabled Then
                Me._tt_help.Visible = False
            Else
                Me._tt_help.Visible = Me._imageLoaded
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the data form only for a channel above 0; _isDialogOpen stays True during the modal
    ''' ShowDialog, so the hide timer skips its cursor-over branch until the form closes and is
    ''' disposed.
    ''' </summary>
    Private Sub OnLocoDataClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me._activeChannel > 0 Then
            Application.UseWaitCursor = True
            Dim ldf As New SYNOLIA.LocoDataForm(Me._activeChannel)
            _isDialogOpen = True
            ldf.ShowDialog()
            ldf.Dispose()
            _isDialogOpen = False
        End If
    End Sub

#End Region

End Class
