Partial Friend Module DeviceProtocol

    Partial Private NotInheritable Class LegacySerialDriver
        Inherits DeviceDriverBase

        ''' <summary>
        ''' The three bytes of a single frame command.
        ''' </summary>
        Friend Structure FrameCommand
            Public FirstByte As Byte
            Public SecondByte As Byte
            Public ThirdByte As Byte
        End Structure

    End Class

End Module
