''' <summary>
''' Relays single-byte values to subscribers through three Shared events: key down, key up and voice
''' change. Because the events are Shared but the raising methods belong to instances, a call on any
''' instance reaches every handler attached to the class. SetFirstReading and SetSecondReading
''' simply forward to RaiseReceived and RaiseSent, and raising with no subscribers does nothing.
''' </summary>
Public NotInheritable Class ByteNotifier
    Public Sub New()
        MyBase.New()
    End Sub

    Public Delegate Sub ByteReceivedHandler(ByVal pressedKey As Byte)
    Public Delegate Sub ByteSentHandler(ByVal pressedKey As Byte)
    Public Delegate Sub ByteChangedHandler(ByVal voiceIndex As Byte)

    Public Shared Event KeyDownPress As ByteReceivedHandler
    Public Shared Event ChangeVoiceTo As ByteChangedHandler
    Public Shared Event KeyUpRelease As ByteSentHandler


    Public Sub RaiseReceived(ByVal pressedKey As Byte)
        RaiseEvent KeyDownPress(pressedKey)
    End Sub

    Public Sub RaiseSent(ByVal pressedKey As Byte)
        RaiseEvent KeyUpRelease(pressedKey)
    End Sub

    Public Sub RaiseChanged(ByVal voiceIndex As Byte)
        RaiseEvent ChangeVoiceTo(voiceIndex)
    End Sub

    ''' <summary>
    ''' The signal monitor's names for RaiseReceived and RaiseSent.
    ''' </summary>
    Public Sub SetFirstReading(ByVal pressedKey As Byte)
        RaiseReceived(pressedKey)
    End Sub

    Public Sub SetSecondReading(ByVal pressedKey As Byte)
        RaiseSent(pressedKey)
    End Sub
End Class
