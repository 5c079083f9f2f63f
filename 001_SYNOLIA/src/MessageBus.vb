' Keeps one process-wide multicast list of (Integer, String) callbacks and passes each
' notification to every callback on it. Subscribe and Unsubscribe, also reached through the
' ProgressChanged accessors, rebuild the list under a type-wide lock; Notify and RaiseEvent read
' it without locking.
Imports System.Runtime.CompilerServices

Friend NotInheritable Class MessageBus
    Friend Shared StatusText As String
    Private Shared handlers As MessageHandler
    Friend Shared IsActive As Boolean = False

    Public Sub New()
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Shared Sub Subscribe(ByVal e As MessageHandler)
        ' Combine returns a new delegate, so a copy already taken by Notify is unaffected;
        ' combining with Nothing yields e itself.
        handlers = CType([Delegate].Combine(handlers, e), MessageHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Shared Sub Unsubscribe(ByVal e As MessageHandler)
        ' Removing the only subscriber leaves handlers Nothing.
        handlers = CType([Delegate].Remove(handlers, e), MessageHandler)
    End Sub

    Friend Sub Notify(ByVal e As Integer, ByVal key As String)
        ' The local copy stops a concurrent Unsubscribe from nulling the list between check and
        ' call.
        Dim handler As MessageHandler = handlers
        If handler IsNot Nothing Then
            handler.Invoke(e, key)
        End If
    End Sub

    Friend Delegate Sub MessageHandler(ByVal p0 As Integer, ByVal p1 As String)

    ''' <summary>
    ''' The subscriber list as an event, so a WithEvents MessageBus can be handled (SplashForm).
    ''' </summary>
    Friend Shared Custom Event ProgressChanged As MessageHandler
        AddHandler(ByVal value As MessageHandler)
            Subscribe(value)
        End AddHandler
        RemoveHandler(ByVal value As MessageHandler)
            Unsubscribe(value)
        End RemoveHandler
        RaiseEvent(ByVal p0 As Integer, ByVal p1 As String)
            Dim handler As MessageHandler = handlers
            If handler IsNot Nothing Then handler.Invoke(p0, p1)
        End RaiseEvent
    End Event

End Class
