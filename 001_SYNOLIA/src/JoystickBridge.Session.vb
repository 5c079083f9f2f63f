Partial Module JoystickBridge

    ''' <summary>
    ''' The joystick mapping screen (ConfigurationView) uses its device as its session: Open (its
    ''' Apply button) and BeginEdit read the acquired device's input, EndEdit stops reading it.
    ''' </summary>
    Partial Friend NotInheritable Class JoystickDevice

        Public Sub Open()
            StopPolling()
            StartPolling()
        End Sub

        Public Sub BeginEdit()
            Open()
        End Sub

        Public Sub EndEdit()
            StopPolling()
        End Sub

    End Class

End Module
