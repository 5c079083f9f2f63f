' Handles the device-selection part of the configuration view. On load it gathers named controls,
' releases the bridge initializer and fills the device combo box from a table whose column 0 holds
' profile names and column 1 device names. Setting the combo index then raises the selection
' handler, which acquires the chosen device through JS, records success in ProfileFlags and sets
' the LED and buttons to match. ProfileNames, _deviceNames and ProfileFlags share the combo box's
' indexes.
Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds

Partial Public NotInheritable Class ConfigurationView
    Inherits System.Windows.Forms.UserControl

#Region "VARIABLES"


#End Region

#Region "Cab Bus"

    Private Sub HandleLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs even in the designer; only the bridge and device work is skipped there.
        NamedControls = GetAllSwitchName(Me)
        If Not Me.DesignMode Then
            JoystickBridge.BridgeInitializer.Release()
            LoadDeviceList()
        End If
    End Sub

    Public Sub CloseSession()
        JS.StopPolling()
        ResetControls()
        JS.ReleaseJoystick()
        ' Polling stops and the joystick is released before the bridge is initialized again,
        ' reversing the Release in HandleLoad.
        JoystickBridge.BridgeInitializer.Initialize()
    End Sub

#End Region

#Region "Local Attach"

    Private Sub LoadDeviceList()
        _cellValues = JoystickBridge.DeviceRegistry.LoadDeviceTable()
        If Not _cellValues Is Nothing Then
            Dim myLength As Integer = _cellValues.GetLength(0)

            ' Each array gets one slot per table row so a combo index addresses all three;
            ' ProfileFlags stays unset until a row is selected.
            ReDim ProfileNames(myLength - 1)
            ReDim _deviceNames(myLength - 1)
            ReDim ProfileFlags(myLength - 1)

            Dim count As Integer = 0

            For i As Integer = count To CInt(myLength - 1)
                ProfileNames(i) = _cellValues(i, 0)
                _deviceNames(i) = _cellValues(i, 1)
            Next
            DeviceListComboBox.Items.Clear()
            DeviceListComboBox.Items.AddRange(_deviceNames)
            EditButton.Enabled = True

        Else
            ProfileNames = Nothing
            _deviceNames = Nothing
            ProfileFlags = Nothing

            DeviceListComboBox.Items.Clear()
            DeviceListComboBox.Items.Add("No Device Found")

            DeleteButton.Enabled = False
            EditButton.Enabled = False

        End If
        ' After Clear the index is -1, so setting 0 raises HandleDeviceSelected for the first row
        ' or the placeholder.
        DeviceListComboBox.SelectedIndex = 0
    End Sub

    Private Sub HandleDeviceSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeviceListComboBox.SelectedIndexChanged
        Dim myCurrentIndex As Integer = DeviceListComboBox.SelectedIndex
        Dim myNewCabAddress As String
        If Not _cellValues Is Nothing Then

            myNewCabAddress = ProfileNames(myCurrentIndex)
            GetSelectedCABSetting(myNewCabAddress)

            ' The previous device is released before the new profile is acquired.
            JS.ReleaseJoystick()

            ProfileFlags(myCurrentIndex) = JS.AcquireDevice(myNewCabAddress)

            If ProfileFlags(myCurrentIndex) Then
                If OptionCheckBox.Checked Then
                    AttachedLED.LedColor = Color.Lime
                Else
                    AttachedLED.LedColor = Color.Yellow
                End If
                EditButton.Enabled = True
                DeleteButton.Enabled = False
            Else
                AttachedLED.LedColor = Color.Red
                OptionCheckBox.Checked = False
                EditButton.Enabled = False
                DeleteButton.Enabled = True
            End If
            AttachedLED.State = LBLed.LedState.On
            ApplyButton.Enabled = ProfileFlags(myCurrentIndex)
        Else
            ProfileFlags = Nothing

            AttachedLED.State = LBLed.LedState.Off
            ApplyButton.Enabled = False
            OptionCheckBox.Checked = False
        End If
        ' Calls the numeric handler directly so it runs after every selection.
        LocoImpulsNumericUpDown_ValueChanged(New Object, New EventArgs)

    End Sub

#End Region

End Class
