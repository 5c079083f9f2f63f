Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' The events that screens and drivers handle (Handles / AddHandler), joined to the shared
    ''' handler lists of the Add*/Remove* methods, so a handler added either way is called by the
    ''' same Set*/Raise* code. Names after LegacyPortSource's Handles clauses (guk, gt*) are the
    ''' same lists: guk the count change, gtq the speed (record), gte the status (device), gtm,
    ''' gtg and gtk the three values of frame 40 (timeout, progress, complete).
    ''' </summary>
    Partial Friend NotInheritable Class BelrebexDevice

        ''' <summary>
        ''' Level, Title and Group are Status, Message and Value under the names of
        ''' GetLevel / GetTitle / GetGroup (FillSnapshot fills them that way).
        ''' </summary>
        Partial Public Structure ChannelUpdate
            Public Property Level As Integer
                Get
                    Return Status
                End Get
                Set(ByVal value As Integer)
                    Status = value
                End Set
            End Property
            Public Property Title As String
                Get
                    Return Message
                End Get
                Set(ByVal value As String)
                    Message = value
                End Set
            End Property
            Public Property Group As Integer
                Get
                    Return Value
                End Get
                Set(ByVal value As Integer)
                    Me.Value = value
                End Set
            End Property
        End Structure

        Public Shared Custom Event Refreshed As ChannelState
            AddHandler(ByVal value As ChannelState)
                AddRefreshed(value)
            End AddHandler
            RemoveHandler(ByVal value As ChannelState)
                RemoveRefreshed(value)
            End RemoveHandler
            RaiseEvent()
                Dim handler As ChannelState = _iuStates
                If handler IsNot Nothing Then handler.Invoke()
            End RaiseEvent
        End Event

        Public Shared Custom Event NameChanged As NameChangedHandler
            AddHandler(ByVal value As NameChangedHandler)
                AddNameChanged(value)
            End AddHandler
            RemoveHandler(ByVal value As NameChangedHandler)
                RemoveNameChanged(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As String)
                Dim handler As NameChangedHandler = _iqStates
                If handler IsNot Nothing Then handler.Invoke(p0)
            End RaiseEvent
        End Event

        Public Shared Custom Event Ticked As StartCallback
            AddHandler(ByVal value As StartCallback)
                AddTicked(value)
            End AddHandler
            RemoveHandler(ByVal value As StartCallback)
                RemoveTicked(value)
            End RemoveHandler
            RaiseEvent()
                Dim handler As StartCallback = _iyStates
                If handler IsNot Nothing Then handler.Invoke()
            End RaiseEvent
        End Event

        Public Shared Custom Event Count As RunningChangedHandler
            AddHandler(ByVal value As RunningChangedHandler)
                AddCountHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As RunningChangedHandler)
                RemoveCountHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Boolean)
                Dim handler As RunningChangedHandler = _icHandlers
                If handler IsNot Nothing Then handler.Invoke(p0)
            End RaiseEvent
        End Event

        Public Shared Custom Event CountHandler As RunningChangedHandler
            AddHandler(ByVal value As RunningChangedHandler)
                AddCountHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As RunningChangedHandler)
                RemoveCountHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Boolean)
                Dim handler As RunningChangedHandler = _icHandlers
                If handler IsNot Nothing Then handler.Invoke(p0)
            End RaiseEvent
        End Event

        Public Shared Custom Event Flag As CompletedCallback
            AddHandler(ByVal value As CompletedCallback)
                AddFlagHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As CompletedCallback)
                RemoveFlagHandler(value)
            End RemoveHandler
            RaiseEvent()
                Dim handler As CompletedCallback = _iwHandlers
                If handler IsNot Nothing Then handler.Invoke()
            End RaiseEvent
        End Event

        Public Shared Custom Event FlagHandler As CompletedCallback
            AddHandler(ByVal value As CompletedCallback)
                AddFlagHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As CompletedCallback)
                RemoveFlagHandler(value)
            End RemoveHandler
            RaiseEvent()
                Dim handler As CompletedCallback = _iwHandlers
                If handler IsNot Nothing Then handler.Invoke()
            End RaiseEvent
        End Event

        Public Shared Custom Event Param As LayoutAHandler
            AddHandler(ByVal value As LayoutAHandler)
                AddParamHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As LayoutAHandler)
                RemoveParamHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer(,), ByRef p1 As Byte())
                Dim handler As LayoutAHandler = _ihHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event Block As BlockHandler
            AddHandler(ByVal value As BlockHandler)
                AddBlockHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As BlockHandler)
                RemoveBlockHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer(,), ByRef p1 As Byte())
                Dim handler As BlockHandler = _ilHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event Record As FlagsBSetter
            AddHandler(ByVal value As FlagsBSetter)
                AddRecordHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As FlagsBSetter)
                RemoveRecordHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As FlagsBSetter = _flagsBSetter
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event Device As RankChangedHandler
            AddHandler(ByVal value As RankChangedHandler)
                AddDeviceHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As RankChangedHandler)
                RemoveDeviceHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As RankChangedHandler = _idHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event Timeout As DataHandler
            AddHandler(ByVal value As DataHandler)
                AddTimeoutHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As DataHandler)
                RemoveTimeoutHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As DataHandler = _iiHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event Progress As ErrorHandler2
            AddHandler(ByVal value As ErrorHandler2)
                AddProgressHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As ErrorHandler2)
                RemoveProgressHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As ErrorHandler2 = _jcHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event Complete As CompleteHandler
            AddHandler(ByVal value As CompleteHandler)
                AddCompleteHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As CompleteHandler)
                RemoveCompleteHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As CompleteHandler = _flagsASetter
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event ValueChanged As SessionState
            AddHandler(ByVal value As SessionState)
                AddValueChanged(value)
            End AddHandler
            RemoveHandler(ByVal value As SessionState)
                RemoveValueChanged(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As SessionState = _jlStates
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event RefreshDone As EventHandlerJe
            AddHandler(ByVal value As EventHandlerJe)
                AddEventHandlerJe(value)
            End AddHandler
            RemoveHandler(ByVal value As EventHandlerJe)
                RemoveEventHandlerJe(value)
            End RemoveHandler
            RaiseEvent()
                Dim handler As EventHandlerJe = _jeHandlers
                If handler IsNot Nothing Then handler.Invoke()
            End RaiseEvent
        End Event

        Public Shared Custom Event guk As CountChangedHandler
            AddHandler(ByVal value As CountChangedHandler)
                AddCountChanged(value)
            End AddHandler
            RemoveHandler(ByVal value As CountChangedHandler)
                RemoveCountChanged(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer)
                Dim handler As CountChangedHandler = _countChangedHandler
                If handler IsNot Nothing Then handler.Invoke(p0)
            End RaiseEvent
        End Event

        Public Shared Custom Event gtq As FlagsBSetter
            AddHandler(ByVal value As FlagsBSetter)
                AddRecordHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As FlagsBSetter)
                RemoveRecordHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As FlagsBSetter = _flagsBSetter
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event gte As RankChangedHandler
            AddHandler(ByVal value As RankChangedHandler)
                AddDeviceHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As RankChangedHandler)
                RemoveDeviceHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As RankChangedHandler = _idHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event gtm As DataHandler
            AddHandler(ByVal value As DataHandler)
                AddTimeoutHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As DataHandler)
                RemoveTimeoutHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As DataHandler = _iiHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event gtg As ErrorHandler2
            AddHandler(ByVal value As ErrorHandler2)
                AddProgressHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As ErrorHandler2)
                RemoveProgressHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As ErrorHandler2 = _jcHandlers
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

        Public Shared Custom Event gtk As CompleteHandler
            AddHandler(ByVal value As CompleteHandler)
                AddCompleteHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As CompleteHandler)
                RemoveCompleteHandler(value)
            End RemoveHandler
            RaiseEvent(ByRef p0 As Integer, ByRef p1 As Integer)
                Dim handler As CompleteHandler = _flagsASetter
                If handler IsNot Nothing Then handler.Invoke(p0, p1)
            End RaiseEvent
        End Event

    End Class

End Module
