''' <summary>
''' Stands for the My objects of the project: GetKf for My.Application, GetNr for My.Computer,
''' GetUser for My.User and GetForms for the default form instances that the callers name.
''' </summary>
Friend NotInheritable Class ProjectInstances

    Friend Shared Function GetKf() As My.MyApplication
        Return My.Application
    End Function

    Friend Shared Function GetNr() As Microsoft.VisualBasic.Devices.Computer
        Return My.Computer
    End Function

    Friend Shared Function GetUser() As Microsoft.VisualBasic.ApplicationServices.User
        Return My.User
    End Function

    Friend Shared Function GetForms() As ProjectForms
        Return New ProjectForms
    End Function

    ''' <summary>
    ''' The default form instances under the names the callers use.
    ''' </summary>
    Friend NotInheritable Class ProjectForms

        ''' <summary>
        ''' The signal types dialog (SignalMonitorForm's "signal types" button).
        ''' </summary>
        Friend ReadOnly Property FirmwareDiskForm() As SYNOLIA.SignalTypesEditDialog
            Get
                Return My.Forms.SignalTypesEditDialog
            End Get
        End Property

        ''' <summary>
        ''' The joystick window, owner of the device's own control panel.
        ''' </summary>
        Friend ReadOnly Property auy() As JoystickOptionsForm
            Get
                Return My.Forms.JoystickOptionsForm
            End Get
        End Property

    End Class

End Class
