Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds

''' <summary>
''' The names that ConfigurationView.2/.3/.4 and JoystickOptionsForm call, over the declared controls
''' and the methods that stand under other names.
''' </summary>
Partial Public NotInheritable Class ConfigurationView

    ''' <summary>The option that marks an attached device's profile as active.</summary>
    Private ReadOnly Property OptionCheckBox() As KryptonCheckBox
        Get
            Return ActiveCheckBox
        End Get
    End Property

    ''' <summary>The button that opens the session for the attached device.</summary>
    Private ReadOnly Property ApplyButton() As KryptonButton
        Get
            Return KryptonButton23
        End Get
    End Property

    ''' <summary>The session of this screen: its own joystick device.</summary>
    Private Function GetSession() As JoystickBridge.JoystickDevice
        Return JS
    End Function

    Private Function GetSwitchDataGridView() As KryptonDataGridView
        Return SwitchDataGridView
    End Function

    Private Function GetProfileSelector() As KryptonComboBox
        Return DeviceListComboBox
    End Function

    Private Function GetOptionCheckBox() As KryptonCheckBox
        Return ActiveCheckBox
    End Function

    Private Function GetAttachedLed() As LBLed
        Return AttachedLED
    End Function

    Private Function GetEditButton() As KryptonButton
        Return EditButton
    End Function

    Private Function GetReloadButton() As KryptonButton
        Return ReloadButton
    End Function

    Private Function GetApplyButton() As KryptonButton
        Return KryptonButton23
    End Function

    Private Function GetSaveButton() As KryptonButton
        Return SaveButton
    End Function

    Private Function GetCancelButton() As KryptonButton
        Return CancelButton
    End Function

    Private Function GetNoteLabel() As KryptonLabel
        Return NoteLabel
    End Function

    Private Function GetDisplayGroup() As KryptonGroupBox
        Return DriveGroupBox
    End Function

    Private Function GetNetworkGroup() As KryptonGroupBox
        Return SwitchGroupBox
    End Function

    Private Function GetGeneralGroup() As KryptonGroupBox
        Return CentralGroupBox
    End Function

    Private Function GetExtendedGroupBox() As KryptonGroupBox
        Return ExtendedGroupBox
    End Function

    Private Function GetAllSwitchName(ByVal parent As Control) As Microsoft.VisualBasic.Collection
        Return CollectControls(parent)
    End Function

    Private Sub GetSelectedCABSetting(ByVal profileName As String)
        LoadProfile(profileName)
    End Sub

    Private Sub ResetControls()
        ClearSelection()
    End Sub

    Private Sub SelectInputTextBox(ByVal sender As Object)
        SelectTextBox(sender)
    End Sub

    ''' <summary>
    ''' A captured value is in its text box: the selection ends.
    ''' </summary>
    Private Sub CommitSelectedValue()
        ClearSelection()
    End Sub

    ''' <summary>
    ''' After a selection the input of the selected device is read only while it is attached, so
    ''' the grid and the key capture follow that device.
    ''' </summary>
    Private Sub LocoImpulsNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        JS.StopPolling()
        If ProfileFlags IsNot Nothing AndAlso DeviceListComboBox.SelectedIndex >= 0 AndAlso ProfileFlags(DeviceListComboBox.SelectedIndex) Then
            JS.StartPolling()
        End If
    End Sub

    ''' <summary>The host form passes its keys (KeyPreview) to the panel.</summary>
    Public Sub KTextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        HandleKeyDown(sender, e)
    End Sub

End Class
