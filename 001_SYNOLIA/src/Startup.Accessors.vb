Partial Module Startup

    ''' <summary>
    ''' The device session that InitialiseStorage creates; one is made here if it has not run yet.
    ''' </summary>
    Friend Function GetSession() As DeviceProtocol.BelrebexDevice
        If wBELREBEX Is Nothing Then wBELREBEX = New DeviceProtocol.BelrebexDevice
        Return wBELREBEX
    End Function

    ''' <summary>
    ''' The decoder data store that InitialiseStorage created.
    ''' </summary>
    Friend Function GetDataStore() As DecoderDataSetModule.DataSourceManager
        Return DDB
    End Function

    ''' <summary>
    ''' The palette manager that InitialiseStorage created.
    ''' </summary>
    Friend Function GetKryptonManager() As ComponentFactory.Krypton.Toolkit.KryptonManager
        Return KryptonManager1
    End Function

End Module
