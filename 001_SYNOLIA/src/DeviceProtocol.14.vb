Imports System.Runtime.CompilerServices

Partial Module DeviceProtocol
    Partial Friend NotInheritable Class BelrebexDevice

#Region "Delegates"
        ''' <summary>
        ''' Handler parameters are ByRef, so a subscriber can write back into the variable it is
        ''' given; the raise methods here pass their own parameters or locals, so such writes stay
        ''' inside the raising method.
        ''' </summary>
        Public Delegate Sub CountChangedHandler(ByRef prm1 As Integer)
        Public Delegate Sub RankChangedHandler(ByRef prm1 As Integer, ByRef prm2 As Integer)
        Public Delegate Sub RunningChangedHandler(ByRef prm1 As Boolean)
        Public Delegate Sub LoadedHandler()
        Public Delegate Sub ReloadedHandler()
#End Region

        ''' <summary>
        ''' Synchronized on a Shared method locks on the class type, so every Add and Remove here
        ''' runs one at a time and two concurrent Combine calls cannot lose a handler; the fields
        ''' are shared, so a subscription reaches every instance.
        ''' </summary>
        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddRefreshed(ByVal handler As ChannelState)
            ' Combine with a field that is still Nothing returns the handler itself, so the first
            ' Add needs no special case.
            _iuStates = CType([Delegate].Combine(_iuStates, handler), ChannelState)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveRefreshed(ByVal handler As ChannelState)
            ' Delegate.Remove drops the last matching entry; removing a handler that was never
            ' added leaves the field as it was, and removing the only one sets it to Nothing,
            ' which the raise methods treat as no subscribers.
            _iuStates = CType([Delegate].Remove(_iuStates, handler), ChannelState)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddNameChanged(ByVal handler As NameChangedHandler)
            ' Handlers added here are called on a new thread started by RenameAsync, not on
            ' DataSession.
            _iqStates = CType([Delegate].Combine(_iqStates, handler), NameChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveNameChanged(ByVal handler As NameChangedHandler)
            _iqStates = CType([Delegate].Remove(_iqStates, handler), NameChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddReloaded(ByVal handler As ReloadedHandler)
            _iaStates = CType([Delegate].Combine(_iaStates, handler), ReloadedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveReloaded(ByVal handler As ReloadedHandler)
            _iaStates = CType([Delegate].Remove(_iaStates, handler), ReloadedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddCleared(ByVal handler As ClearedHandler)
            _clearedHandler = CType([Delegate].Combine(_clearedHandler, handler), ClearedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveCleared(ByVal handler As ClearedHandler)
            _clearedHandler = CType([Delegate].Remove(_clearedHandler, handler), ClearedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddCountChanged(ByVal handler As CountChangedHandler)
            _countChangedHandler = CType([Delegate].Combine(_countChangedHandler, handler), CountChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveCountChanged(ByVal handler As CountChangedHandler)
            _countChangedHandler = CType([Delegate].Remove(_countChangedHandler, handler), CountChangedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddValueChanged(ByVal handler As SessionState)
            ' Subscribers here are called by SetCounter, not by the row setters further down.
            _jlStates = CType([Delegate].Combine(_jlStates, handler), SessionState)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveValueChanged(ByVal handler As SessionState)
            _jlStates = CType([Delegate].Remove(_jlStates, handler), SessionState)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddLoaded(ByVal handler As LoadedHandler)
            ' Handlers added here run only when RaiseLoaded is called.
            _hzStates = CType([Delegate].Combine(_hzStates, handler), LoadedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveLoaded(ByVal handler As LoadedHandler)
            _hzStates = CType([Delegate].Remove(_hzStates, handler), LoadedHandler)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddVisibleChanged(ByVal handler As EnabledChangedCallback)
            ' The same field is invoked by SetIsVisible on every call.
            _jkStates = CType([Delegate].Combine(_jkStates, handler), EnabledChangedCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveVisibleChanged(ByVal handler As EnabledChangedCallback)
            _jkStates = CType([Delegate].Remove(_jkStates, handler), EnabledChangedCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddInitialized(ByVal handler As AbortCallback)
            ' LoadRows invokes these handlers when it completes while _isDirty is False.
            _initializedHandler = CType([Delegate].Combine(_initializedHandler, handler), AbortCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveInitialized(ByVal handler As AbortCallback)
            _initializedHandler = CType([Delegate].Remove(_initializedHandler, handler), AbortCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub AddTicked(ByVal handler As StartCallback)
            _iyStates = CType([Delegate].Combine(_iyStates, handler), StartCallback)
        End Sub

        <MethodImpl(MethodImplOptions.Synchronized)>
        Public Shared Sub RemoveTicked(ByVal handler As StartCallback)
            _iyStates = CType([Delegate].Remove(_iyStates, handler), StartCallback)
        End Sub

        Public Function GetCounter(ByVal index As Integer) As Integer
            ' Interlocked.Read works on 64-bit integers, so CInt narrows the result; unlike
            ' SetCounter there is no range check, so the index must lie within the array.
            Return CInt(Threading.Interlocked.Read(_channelCounts(index)))
        End Function

        Public Sub SetCounter(ByVal index As Integer, ByVal value As Integer)
            ' Interlocked.Exchange returns the previous value, so the handler runs only for a real
            ' change and only for indexes 1 to 1000; e.g. SetCounter(5, 3) twice notifies once,
            ' and SetCounter(0, 3) stores nothing because AndAlso skips the exchange.
            If index >= 1 And index <= 1000 AndAlso Threading.Interlocked.Exchange(_channelCounts(index), value) <> value Then
                ' Copying the field into a local before the null check keeps the check and the
                ' call on the same invocation list even if a Remove runs on another thread in
                ' between; every raise method below does the same.
                Dim handler As SessionState = _jlStates
                If handler IsNot Nothing Then handler.Invoke(index, value)
            End If
        End Sub

        Public Sub RaiseTicked()
            Dim handler As StartCallback = _iyStates
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        ''' <summary>
        ''' Queues Refresh on DataSession instead of running it on the caller's thread; the new
        ''' Object is only the post state.
        ''' </summary>
        Public Sub PostRefresh()
            Startup.DataSession.Post(AddressOf Refresh, New Object)
        End Sub

        ''' <summary>
        ''' Rows are reloaded first so the synchronous refresh handlers read the new lists, and the
        ''' completion notification is posted through DataSession instead of being called inline.
        ''' </summary>
        Public Sub Refresh()
            LoadRows()
            Dim handler As ChannelState = _iuStates
            If handler IsNot Nothing Then handler.Invoke()
            Startup.DataSession.Post(AddressOf RaiseRefreshDone, New Object)
        End Sub

        Private Sub RaiseRefreshDone(ByVal state As Object)
            ' Posted by Refresh after the reload and the _iuStates handlers, so _jeHandlers
            ' subscribers are signalled once those steps are done.
            Dim handler As EventHandlerJe = _jeHandlers
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        ''' <summary>
        ''' Replaces _rows and both level arrays with new objects, so values written through the
        ''' setters since the last load are discarded, and lists returned earlier by the level
        ''' getters keep their old contents.
        ''' </summary>
        Public Sub LoadRows()
            ' The store's connection is pointed at the install path before either Fill call uses
            ' it.
            _store.GetConnection().ConnectionString = Startup.QuotedInstallPath
            ' Slots 0 to 9999; each row id is used directly as an index below, so an id outside
            ' that range throws IndexOutOfRangeException.
            _rows = New DecoderSettings(9999) {}
            ' Slots 0 to 1000, of which the loop fills 1 to 1000; slot 0 stays Nothing.
            _channelLists = New List(Of Integer)(1000) {}
            _channelNames = New List(Of String)(1000) {}
            Dim i As Integer
            For i = 1 To 1000
                _channelLists(i) = New List(Of Integer)
                _channelNames(i) = New List(Of String)
            Next
            Dim rows As SYNOLIA.BELREBEXDataDataSet.LocoRowList
            ' This setting picks the query, and with it the order of ids and names in every level
            ' list.
            If ProjectSettings.GetSettings().LocoAlphaSorting Then
                _store.FillByAlpha(_dataSet.GetLocoBus())
                rows = _store.GetDataByAlpha()
            Else
                _store.Fill(_dataSet.GetLocoBus())
                rows = _store.GetData()
            End If
            Dim rowId As Integer
            Dim row As DataRow
            For Each row In rows
                ' Columns read: 0 id, 1 Mode, 2 Index, 3 Label, 4 Offset, 5 Length, 23 Cv; columns
                ' 6 to 22 are the level flags tested below.
                rowId = CInt(row(0))
                _rows(rowId).Label = CStr(row(3))
                _rows(rowId).Mode = CInt(row(1))
                _rows(rowId).Cv = CInt(row(23))
                _rows(rowId).Index = CInt(row(2))
                _rows(rowId).Offset = CInt(row(4))
                _rows(rowId).Length = CInt(row(5))
                ' Level 1 holds every row, which is why the level getters fall back to it.
                _channelLists(1).Add(rowId)
                ' Ids and names are appended in the same step throughout, so position k of a
                ' level's name list labels position k of its id list.
                _channelNames(1).Add(_rows(rowId).Label)
                ' A row joins level i only when column i + 4 is True, e.g. level 2 tests column 6
                ' and level 18 tests column 22.
                For i = 2 To 18
                    If row(i + 4) = True Then
                        _channelLists(i).Add(rowId)
                        _channelNames(i).Add(_rows(rowId).Label)
                    End If
                Next
                ' Levels 19 to 1000 take every row, like level 1.
                For i = 19 To 1000
                    _channelLists(i).Add(rowId)
                    _channelNames(i).Add(_rows(rowId).Label)
                Next
            Next
            ' The initialized handlers fire only while _isDirty is False, and setting it here
            ' keeps later reloads from firing them again.
            If Not _isDirty Then
                Dim handler As AbortCallback = _initializedHandler
                If handler IsNot Nothing Then handler.Invoke()
                _isDirty = True
            End If
        End Sub

        Public Function GetLevelOneIds() As List(Of Integer)
            ' Returns the list object itself, not a copy.
            Return _channelLists(1)
        End Function

        Public Function GetIdsForLevel(ByRef level As Integer) As List(Of Integer)
            ' Only 2 to 18 select their own list; any other level, including 19 to 1000 and 0,
            ' falls back to level 1, e.g. level 7 returns list 7 and level 25 returns list 1.
            Select Case level
                Case 2 To 18
                    Return _channelLists(level)
            End Select
            Return _channelLists(1)
        End Function

        Public Function GetNamesForLevel(ByRef level As Integer) As List(Of String)
            ' Uses the same level rule as GetIdsForLevel, so for any level the two results line up
            ' entry for entry.
            Select Case level
                Case 2 To 18
                    Return _channelNames(level)
            End Select
            Return _channelNames(1)
        End Function

        Public Sub PostCleared()
            ' Post* methods run the matching Raise* later through DataSession, while Raise*
            ' methods call their handlers at once on the current thread.
            Startup.DataSession.Post(AddressOf RaiseCleared, New Object)
        End Sub

        Public Sub RaiseCleared()
            Dim handler As ClearedHandler = _clearedHandler
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        Public Sub PostCountChanged(ByVal count As Integer)
            ' The count travels as the post state and reaches RaiseCountChanged as its argument.
            Startup.DataSession.Post(AddressOf RaiseCountChanged, count)
        End Sub

        Public Sub RaiseCountChanged(ByVal count As Integer)
            Dim handler As CountChangedHandler = _countChangedHandler
            If handler IsNot Nothing Then handler.Invoke(count)
        End Sub

        Public Sub RaiseStarted()
            Dim handler As CompletedCallback = _iwHandlers
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        Public Sub RaiseLayoutA(ByRef layout As Integer(,), ByVal data As Byte())
            Dim handler As LayoutAHandler = _ihHandlers
            If handler IsNot Nothing Then handler.Invoke(layout, data)
        End Sub

        Public Sub RaiseLayoutB(ByRef layout As Integer(,), ByVal data As Byte())
            Dim handler As BlockHandler = _ilHandlers
            If handler IsNot Nothing Then handler.Invoke(layout, data)
        End Sub

        Public Sub RaiseStopped()
            Dim handler As PageHandler = _izHandlers
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        Public Sub RaiseAborted()
            Dim handler As AbortedNotifier = _abortedNotifier
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        Public Sub RaiseLoaded()
            Dim handler As LoadedHandler = _hzStates
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        Public Sub RaisePaused()
            Dim handler As ItemHandler = _ijHandlers
            If handler IsNot Nothing Then handler.Invoke()
        End Sub

        Public Sub RenameAsync(ByVal name As String)
            ' A new thread is started for every call and the name change is raised on it, so
            ' subscribers run on neither the caller's thread nor DataSession, and several renames
            ' may run at the same time.
            Dim worker As Threading.Thread = New Threading.Thread(AddressOf RaiseNameChanged)
            worker.Start(name)
        End Sub

        Private Sub RaiseNameChanged(ByVal name As String)
            Dim handler As NameChangedHandler = _iqStates
            If handler IsNot Nothing Then handler.Invoke(name)
        End Sub

        Public Function GetHitCount(ByVal index As Integer) As Integer
            ' Offset is loaded from column 4 and reset by the next LoadRows.
            Return CInt(Threading.Interlocked.Read(_rows(index).Offset))
        End Function

        Public Sub SetHitCount(ByVal index As Integer, ByVal value As Integer)
            ' Stores without a change check and raises nothing, unlike the setters further down.
            Threading.Interlocked.Exchange(_rows(index).Offset, value)
        End Sub

        Public Function GetScore(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Length))
        End Function

        Public Sub SetScore(ByVal index As Integer, ByVal value As Integer)
            Threading.Interlocked.Exchange(_rows(index).Length, value)
        End Sub

        ''' <summary>
        ''' IntPair carries index and value as a single post state; this queues SetRank on
        ''' DataSession.
        ''' </summary>
        Public Sub PostValueChanged(ByVal index As Integer, ByVal value As Integer)
            Dim pair As IntPair
            pair.First = index
            pair.Second = value
            Startup.DataSession.Post(AddressOf ApplyValueChanged, pair)
        End Sub

        Private Sub ApplyValueChanged(ByVal pair As IntPair)
            ' Runs on DataSession, so SetRank's change check and both notifications happen there.
            SetRank(pair.First, pair.Second)
        End Sub

        Public Function GetRank(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Count))
        End Function

        Public Sub SetRank(ByVal index As Integer, ByVal value As Integer)
            ' A real change gives two notifications: _iiHandlers now on the caller's thread, and
            ' _ieHandlers later through the posted RaiseRankChanged; an unchanged value raises
            ' neither.
            If Threading.Interlocked.Exchange(_rows(index).Count, value) <> value Then
                Dim pair As IntPair
                pair.First = index
                pair.Second = value
                Dim handler As DataHandler = _iiHandlers
                If handler IsNot Nothing Then handler.Invoke(index, value)
                Startup.DataSession.Post(AddressOf RaiseRankChanged, pair)
            End If
        End Sub

        Private Sub RaiseRankChanged(ByVal pair As IntPair)
            Dim handler As ConnectHandler = _ieHandlers
            If handler IsNot Nothing Then handler.Invoke(pair.First, pair.Second)
        End Sub

        ''' <summary>
        ''' Queues SetWeight for the row through DataSession.
        ''' </summary>
        Public Sub PostRankChanged(ByVal index As Integer, ByVal value As Integer)
            Dim pair As IntPair
            pair.First = index
            pair.Second = value
            Startup.DataSession.Post(AddressOf ApplyRankChanged, pair)
        End Sub

        Private Sub ApplyRankChanged(ByVal pair As IntPair)
            SetWeight(pair.First, pair.Second)
        End Sub

        Public Function GetWeight(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Retries))
        End Function

        Public Sub SetWeight(ByVal index As Integer, ByVal value As Integer)
            ' Same change-only pattern on Retries, with _jcHandlers now and _irHandlers through
            ' DataSession.
            If Threading.Interlocked.Exchange(_rows(index).Retries, value) <> value Then
                Dim pair As IntPair
                pair.First = index
                pair.Second = value
                Dim handler As ErrorHandler2 = _jcHandlers
                If handler IsNot Nothing Then handler.Invoke(index, value)
                Startup.DataSession.Post(AddressOf RaiseWeightChanged, pair)
            End If
        End Sub

        Private Sub RaiseWeightChanged(ByVal pair As IntPair)
            Dim handler As PairNotifier = _irHandlers
            If handler IsNot Nothing Then handler.Invoke(pair.First, pair.Second)
        End Sub

        ''' <summary>
        ''' Queues SetFlagsA for the row through DataSession.
        ''' </summary>
        Public Sub PostWeightChanged(ByVal index As Integer, ByVal value As Integer)
            Dim pair As IntPair
            pair.First = index
            pair.Second = value
            Startup.DataSession.Post(AddressOf ApplyWeightChanged, pair)
        End Sub

        Private Sub ApplyWeightChanged(ByVal pair As IntPair)
            SetFlagsA(pair.First, pair.Second)
        End Sub

        Public Function GetFlagsA(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Timeout))
        End Function

        Public Sub SetFlagsA(ByVal index As Integer, ByVal value As Integer)
            ' Same change-only pattern on Timeout, with _flagsASetter now and _jgHandlers through
            ' DataSession.
            If Threading.Interlocked.Exchange(_rows(index).Timeout, value) <> value Then
                Dim pair As IntPair
                pair.First = index
                pair.Second = value
                Dim handler As CompleteHandler = _flagsASetter
                If handler IsNot Nothing Then handler.Invoke(index, value)
                Startup.DataSession.Post(AddressOf RaiseFlagsA, pair)
            End If
        End Sub

        Private Sub RaiseFlagsA(ByVal pair As IntPair)
            Dim handler As AddressChangedCallback = _jgHandlers
            If handler IsNot Nothing Then handler.Invoke(pair.First, pair.Second)
        End Sub

        ''' <summary>
        ''' Queues SetFlagsB for the row through DataSession.
        ''' </summary>
        Public Sub PostFlagsA(ByVal index As Integer, ByVal value As Integer)
            Dim pair As IntPair
            pair.First = index
            pair.Second = value
            Startup.DataSession.Post(AddressOf ApplyFlagsA, pair)
        End Sub

        Private Sub ApplyFlagsA(ByVal pair As IntPair)
            SetFlagsB(pair.First, pair.Second)
        End Sub

        Public Function GetFlagsB(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).StartValue))
        End Function

        Public Sub SetFlagsB(ByVal index As Integer, ByVal value As Integer)
            ' Same change-only pattern on StartValue, with _flagsBSetter now and _ixHandlers
            ' through DataSession.
            If Threading.Interlocked.Exchange(_rows(index).StartValue, value) <> value Then
                Dim pair As IntPair
                pair.First = index
                pair.Second = value
                Dim handler As FlagsBSetter = _flagsBSetter
                If handler IsNot Nothing Then handler.Invoke(index, value)
                Startup.DataSession.Post(AddressOf RaiseFlagsB, pair)
            End If
        End Sub

        Private Sub RaiseFlagsB(ByVal pair As IntPair)
            Dim handler As ExchangeCallback = _ixHandlers
            If handler IsNot Nothing Then handler.Invoke(pair.First, pair.Second)
        End Sub

        Public Function GetBalance(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).EndValue))
        End Function

        ''' <summary>
        ''' Also keeps _lookupTable as a reverse map from value to row: a nonzero value records this
        ''' row as the owner of that slot, and 0 clears the slot the old value pointed to. E.g.
        ''' SetBalance(12, 5) makes GetSlotOwner(5) return 12, and a later SetBalance(12, 0) writes
        ''' 0 into slot 5.
        ''' </summary>
        Public Sub SetBalance(ByVal index As Integer, ByVal value As Integer)
            Dim oldValue As Long
            Dim pair As IntPair
            ' The old value is read before the exchange because the zero branch needs it to find
            ' the slot to clear.
            oldValue = Threading.Interlocked.Read(_rows(index).EndValue)
            If Threading.Interlocked.Exchange(_rows(index).EndValue, value) <> value Then
                If value = 0 Then
                    Threading.Interlocked.Exchange(_lookupTable(CInt(oldValue)), 0)
                Else
                    Threading.Interlocked.Exchange(_lookupTable(value), index)
                End If
                pair.First = index
                pair.Second = value
                Dim handler As BalanceSetter = _balanceSetter
                If handler IsNot Nothing Then handler.Invoke(index, value)
                Startup.DataSession.Post(AddressOf RaiseBalance, pair)
            End If
        End Sub

        Private Sub RaiseBalance(ByVal pair As IntPair)
            Dim handler As BalanceNotifier = _balanceNotifier
            If handler IsNot Nothing Then handler.Invoke(pair.First, pair.Second)
        End Sub

        Public Function GetSlotOwner(ByVal slot As Byte) As Integer
            ' Returns the row index SetBalance recorded for this slot, or 0 once SetBalance has
            ' cleared it.
            Return CInt(Threading.Interlocked.Read(_lookupTable(slot)))
        End Function

        Public Function GetGroup(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Cv))
        End Function

        Public Sub SetGroup(ByVal index As Integer, ByVal value As Integer)
            ' A changed Cv triggers a lookup through Startup.AppState keyed by the new value; a
            ' found result is parsed with CInt into Index, which GetOrder returns, and text that
            ' is not numeric makes CInt throw. No handler is raised.
            If Threading.Interlocked.Exchange(_rows(index).Cv, value) <> value Then
                Dim result As String = Startup.AppState.LookupValue(StringResources.LookupString(1433148643), StringResources.LookupString(1433148643), StringResources.LookupString(1433148666), CStr(value))
                If result IsNot Nothing Then
                    _rows(index).Index = CInt(result)
                End If
            End If
        End Sub

        Public Function GetOrder(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Index))
        End Function

        Public Function GetTitle(ByVal index As Integer) As String
            ' Exchanging the label with itself serves as an atomic read; VB's = treats Nothing and
            ' an empty string as equal, so either gets a default title built from a resource
            ' prefix and PadId(index), which is stored before being returned.
            If Threading.Interlocked.Exchange(_rows(index).Label, _rows(index).Label) = Nothing Then
                Threading.Interlocked.Exchange(_rows(index).Label, StringResources.LookupString(1433148433) & PadId(index))
            End If
            Return _rows(index).Label
        End Function

        Public Sub SetTitle(ByVal index As Integer, ByVal value As String)
            ' Only a different value is stored; an empty value becomes the same default title
            ' GetTitle builds, and only the index is posted.
            If value <> Threading.Interlocked.Exchange(_rows(index).Label, _rows(index).Label) Then
                If value <> String.Empty Then
                    Threading.Interlocked.Exchange(_rows(index).Label, value)
                Else
                    Threading.Interlocked.Exchange(_rows(index).Label, StringResources.LookupString(1433148433) & PadId(index))
                End If
                Startup.DataSession.Post(AddressOf RaiseTitleChanged, index)
            End If
        End Sub

        Private Sub RaiseTitleChanged(ByVal index As Integer)
            Dim handler As LabelCallback = _jhHandlers
            ' The label is read when the posted call runs, so each handler sees the label as it is
            ' at that moment, which after several quick SetTitle calls is the newest one.
            If handler IsNot Nothing Then handler.Invoke(index, _rows(index).Label)
        End Sub

        Private Function PadId(ByVal index As Integer) As String
            Dim text As String = CStr(index)
            ' Prepends one copy of the padding resource per pass, from the current length up to 3:
            ' index 7 has length 1 and gets three copies, index 42 gets two, and index 1234 or
            ' longer gets none.
            For i As Integer = Len(text) To 3
                text = StringResources.LookupString(1433146302) & text
            Next
            Return text
        End Function

        ''' <summary>
        ''' Queues SetStatus for the row through DataSession.
        ''' </summary>
        Public Sub PostStatusChanged(ByVal index As Integer, ByVal value As Integer)
            Dim pair As IntPair
            pair.First = index
            pair.Second = value
            Startup.DataSession.Post(AddressOf ApplyStatusChanged, pair)
        End Sub

        Private Sub ApplyStatusChanged(ByVal pair As IntPair)
            SetStatus(pair.First, pair.Second)
        End Sub

        Public Function GetStatus(ByVal index As Integer) As Integer
            Return CInt(Threading.Interlocked.Read(_rows(index).Step))
        End Function

        Public Sub SetStatus(ByVal index As Integer, ByVal value As Integer)
            ' Same change-only pattern on Step, with _idHandlers now and _ivHandlers through
            ' DataSession.
            If Threading.Interlocked.Exchange(_rows(index).Step, value) <> value Then
                Dim pair As IntPair
                pair.First = index
                pair.Second = value
                Dim handler As RankChangedHandler = _idHandlers
                If handler IsNot Nothing Then handler.Invoke(index, value)
                Startup.DataSession.Post(AddressOf RaiseStatus, pair)
            End If
        End Sub

        Private Sub RaiseStatus(ByVal pair As IntPair)
            Dim handler As ErrorHandler = _ivHandlers
            If handler IsNot Nothing Then handler.Invoke(pair.First, pair.Second)
        End Sub

        Public Function GetPhase() As Integer
            Return CInt(Threading.Interlocked.Read(_currentIndex))
        End Function

        Public Sub SetPhase(ByVal value As Integer)
            ' The phase is held once per instance in _currentIndex; a change is announced through
            ' _ioHandlers now and _hyHandlers through DataSession.
            If Threading.Interlocked.Exchange(_currentIndex, value) <> value Then
                Dim handler As ChannelOpenedHandler = _ioHandlers
                If handler IsNot Nothing Then handler.Invoke(value)
                Startup.DataSession.Post(AddressOf RaisePhase, value)
            End If
        End Sub

        Private Sub RaisePhase(ByVal value As Integer)
            Dim handler As IntValueCallback = _hyHandlers
            If handler IsNot Nothing Then handler.Invoke(value)
        End Sub

        Public Function GetLevel(ByVal index As Integer) As Integer
            ' Mode is read and written plainly, without Interlocked or notification; LoadRows
            ' fills it from column 1.
            Return _rows(index).Mode
        End Function

        Public Sub SetLevel(ByVal index As Integer, ByVal value As Integer)
            _rows(index).Mode = value
        End Sub

        Friend Function GetIsRunning() As Boolean
            ' The Boolean flags live in 64-bit fields so Interlocked can be used, and CBool turns
            ' any nonzero value back into True.
            Return CBool(Threading.Interlocked.Read(_isRunning))
        End Function

        ''' <summary>
        ''' Unlike the numeric setters, the Boolean setters notify on every call even when the value
        ''' is unchanged; this one also writes the new value to the file log first.
        ''' </summary>
        Friend Sub SetIsRunning(ByVal value As Boolean)
            Threading.Interlocked.Exchange(_isRunning, value)
            LogCore.FileLogWriter.WriteEntry(StringResources.LookupString(1433253334) & CStr(value))
            Dim handler As RunningChangedHandler = _icHandlers
            If handler IsNot Nothing Then handler.Invoke(value)
        End Sub

        Friend Function GetIsLoaded() As Boolean
            Return CBool(Threading.Interlocked.Read(_isLoaded))
        End Function

        Friend Sub SetIsLoaded(ByVal value As Boolean)
            Threading.Interlocked.Exchange(_isLoaded, value)
            Dim handler As LoadedChangedHandler = _jmHandlers
            If handler IsNot Nothing Then handler.Invoke(value)
        End Sub

        Friend Function GetIsSuspended() As Boolean
            Return CBool(Threading.Interlocked.Read(_isReady))
        End Function

        Friend Sub SetIsSuspended(ByVal value As Boolean)
            Threading.Interlocked.Exchange(_isReady, value)
            Dim handler As LockCallback = _jpHandlers
            If handler IsNot Nothing Then handler.Invoke(value)
        End Sub

        Friend Function GetIsVisible() As Boolean
            Return CBool(Threading.Interlocked.Read(_isBusy))
        End Function

        Friend Sub SetIsVisible(ByVal value As Boolean)
            Threading.Interlocked.Exchange(_isBusy, value)
            Dim handler As EnabledChangedCallback = _jkStates
            If handler IsNot Nothing Then handler.Invoke(value)
        End Sub

        ''' <summary>
        ''' Reads _isConnected, the same field SetIsEnabled writes before raising
        ''' _enabledChangedHandler.
        ''' </summary>
        Friend Function GetIsEnabled() As Boolean
            Return CBool(Threading.Interlocked.Read(_isConnected))
        End Function

        Friend Sub SetIsEnabled(ByVal value As Boolean)
            Threading.Interlocked.Exchange(_isConnected, value)
            Dim handler As AlarmHandler = _enabledChangedHandler
            If handler IsNot Nothing Then handler.Invoke(value)
        End Sub

    End Class
End Module
