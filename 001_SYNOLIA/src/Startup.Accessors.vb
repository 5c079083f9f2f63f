Partial Module Startup

    ''' <summary>
    ''' The device session that InitialiseStorage created.
    ''' </summary>
    Friend Function GetSession() As DeviceProtocol.BelrebexDevice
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
