Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' DelayedCounter's two step timers stand under three names each in its pieces: the raise
    ''' timer is FDelayTimer = DelayTimer = UpTimer, the lower timer RDelayTimer = RepeatTimer =
    ''' DownTimer. The fields are the WithEvents ones; the other names read them.
    ''' </summary>
    Partial Friend NotInheritable Class DelayedCounter

        Public Sub New()
            FDelayTimer.AutoReset = True
            RDelayTimer.AutoReset = True
            ' The values the station reports come back through the session's shared lists.
            BelrebexDevice.AddConnectHandler(AddressOf BroadcastFlagsLow)
            BelrebexDevice.AddReadHandler(AddressOf BroadcastFlagsMid)
            BelrebexDevice.AddWriteHandler(AddressOf BroadcastFlagsHigh)
            BelrebexDevice.AddResetHandler(AddressOf ApplyQueuedValue)
            BelrebexDevice.AddErrorHandler(AddressOf ApplyValue)
        End Sub

        Private ReadOnly Property DelayTimer As System.Timers.Timer
            Get
                Return FDelayTimer
            End Get
        End Property

        Private ReadOnly Property UpTimer As System.Timers.Timer
            Get
                Return FDelayTimer
            End Get
        End Property

        Private ReadOnly Property RepeatTimer As System.Timers.Timer
            Get
                Return RDelayTimer
            End Get
        End Property

        Private ReadOnly Property DownTimer As System.Timers.Timer
            Get
                Return RDelayTimer
            End Get
        End Property

        Private Sub OnRaiseElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles FDelayTimer.Elapsed
            StepUp()
        End Sub

        Private Sub OnLowerElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles RDelayTimer.Elapsed
            StepDown()
        End Sub

        Friend Function GetDevice() As BelrebexDevice
            Return BELREBEX
        End Function

    End Class

End Module
