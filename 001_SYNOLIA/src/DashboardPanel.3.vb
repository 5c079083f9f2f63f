' Keeps a station selector in step with a device-level counter: the screen list holds numeric
' station ids with 0 first, the name list holds matching titles at the same indexes, and
' _activeChannel is the chosen id for slot _categoryIndex. Initialize, reached directly or through
' the tick callback InitializeOnce, builds the lists, restores the stored counter and subscribes
' to list and device events, while BindToValue instead fixes the panel to one station. Device data
' events and owner-id changes go through NotifyChanged, which rebuilds the lists, reselects the
' prior station and commits it. Calls from other threads are moved onto the control's thread with
' Invoke before touching controls.
Imports System.Threading

Partial Friend NotInheritable Class DashboardPanel
    Inherits UserControl

#Region "Public Variables"
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Tick callback that reaches Initialize only while _isLoaded is still False.
    ''' </summary>
    Private Sub InitializeOnce()
        If Not _isLoaded Then
            Initialize()
        End If
    End Sub

    Public Sub Initialize()
        If Not _isLoaded Then
            ' The tick callback is removed before the controls are built, so later device ticks no
            ' longer reach InitializeOnce.
            DeviceProtocol.BelrebexDevice.RemoveTicked(New DeviceProtocol.BelrebexDevice.StartCallback(AddressOf InitializeOnce))
            InitializeControls()
            _isLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Fixes the panel to the single station vStationNo: both lists hold only that id and its title
    ''' and are disabled, and unlike InitializeControls no list or device handlers are attached.
    ''' </summary>
    Public Sub BindToValue(ByVal vStationNo As Integer)
        _isInitializing = True
        DeviceProtocol.BelrebexDevice.RemoveTicked(New DeviceProtocol.BelrebexDevice.StartCallback(AddressOf InitializeOnce))
        ' The speed handler stays detached until after RefreshDisplay, so setting up the selection
        ' and display does not run OnSpeedValueChanged.
        RemoveHandler nudSpeed.ValueChanged, AddressOf OnSpeedValueChanged
        pnlByName.Visible = False
        cmbxName.Enabled = False
        cmbxName.Width = 195
        cmbxScreen.Enabled = False

        tmrList.Interval = 500
        tmrFixLb.Interval = 500
        ShadowTable.Connection.ConnectionString = Startup.QuotedInstallPath
        ShadowTable.Fill(ShadowDataSet.Shadow)

        cmbxScreen.Items.Clear()
        cmbxScreen.Items.Add(vStationNo)
        cmbxName.Items.Clear()
        cmbxName.Items.Add(Device.GetTitle(vStationNo))

        _activeChannel = vStationNo

        Counter = New DeviceProtocol.DelayedCounter
        Counter.SetSlot(_categoryIndex)
        Counter.LoadKey(_activeChannel)

        cmbxScreen.SelectedItem = _activeChannel
        cmbxName.SelectedIndex = 0

        RefreshDisplay()

        AddHandler nudSpeed.ValueChanged, AddressOf OnSpeedValueChanged
        Interlocked.Exchange(_isHandlingChange, True)
        _hideCountdown = 0
        _isLoaded = True
    End Sub

    Private Sub InitializeControls()
        RemoveHandler nudSpeed.ValueChanged, AddressOf OnSpeedValueChanged

        tmrList.Interval = 500
        tmrFixLb.Interval = 500
        ShadowTable.Connection.ConnectionString = Startup.QuotedInstallPath
        ShadowTable.Fill(ShadowDataSet.Shadow)

        LoadItems()

        ' The stored counter for this slot picks the starting station; if the list lacks it, the
        ' leading 0 entry is selected instead, and the name list follows by index.
        _activeChannel = Device.GetCounter(_categoryIndex)

        Counter = New DeviceProtocol.DelayedCounter
        Counter.SetSlot(_categoryIndex)
        Counter.LoadKey(_activeChannel)

        If (cmbxScreen.Items.Contains(_activeChannel)) Then
            cmbxScreen.SelectedItem = _activeChannel
        Else
            cmbxScreen.SelectedItem = 0
        End If
        cmbxName.SelectedIndex = cmbxScreen.SelectedIndex

        RefreshDisplay()
        AddHandler nudSpeed.ValueChanged, AddressOf OnSpeedValueChanged

        AddHandler cmbxScreen.SelectedItemChanged, AddressOf OnUpRepeatStarted
        AddHandler cmbxName.SelectedIndexChanged, AddressOf OnDownRepeatStarted

        DeviceProtocol.BelrebexDevice.AddEventHandlerJe(New DeviceProtocol.BelrebexDevice.EventHandlerJe(AddressOf OnDataChangedSafe))

        Interlocked.Exchange(_isHandlingChange, True)
        _hideCountdown = 0
        ' The hide tick runs once straight away with a zero countdown, before the timer starts.
        OnHideTimerTick(New Object, New EventArgs)

        tmrHide.Enabled = True
        tmrHide.Start()
    End Sub

    Private Sub RefreshItemsSafe()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf LoadItems))
        Else
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both lists so name index i labels screen index i: 0 is paired with a looked-up
    ''' string, then come the slot's ids and names. A failed id fetch is ignored and leaves only 0;
    ''' a failed name fetch is logged and the names are padded with the ids as text, so ids 0, 5, 7
    ''' with one name entry give the entry, "5", "7".
    ''' </summary>
    Private Sub LoadItems()
        cmbxScreen.Items.Clear()
        cmbxScreen.Items.Add(0)

        Try
            cmbxScreen.Items.AddRange(Device.GetIdsForLevel(_categoryIndex))
        Catch ex As Exception

        End Try

        cmbxName.Items.Clear()
        cmbxName.Items.Add(StringResources.LookupString(1433184953))
        Try
            cmbxName.Items.AddRange(Device.GetNamesForLevel(_categoryIndex).ToArray())

        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString())
            For i As Integer = cmbxName.Items.Count To cmbxScreen.Items.Count - 1
                cmbxName.Items.Add(CStr(cmbxScreen.Items(i)))
            Next
        End Try

    End Sub

    Private Sub HandleValueChanged(ByRef vNewStnNo As Integer, ByRef vOldStnNo As Integer)
        ' Only after loading, and only when the first argument equals this panel's owner id and
        ' the active station differs from the second argument, is the second argument selected.
        If vNewStnNo = _categoryIndex And (_activeChannel <> vOldStnNo) And _isLoaded Then
            SetSelectedValue(vOldStnNo)
        End If
    End Sub

    Public Function GetSelectedValue() As Integer
        Return _activeChannel
    End Function

    ''' <summary>
    ''' Runs ApplySelectedValue on the control's thread; any exception from it or from Invoke is
    ''' logged, not thrown.
    ''' </summary>
    Public Sub SetSelectedValue(ByVal vStationNo As Integer)

        Try
            If Me.InvokeRequired Then
                Me.Invoke(New ChannelCallback(AddressOf ApplySelectedValue), New Object() {vStationNo})
            Else
                ApplySelectedValue(vStationNo)
            End If
        Catch ex As Exception
            LogCore.FileLogWriter.WriteEntry(ex.ToString())
        End Try

    End Sub

    Public Function GetIsFlagged() As Boolean
        Return _isEnabled
    End Function

    Public Sub SetIsFlagged(ByVal vIsEnabled As Boolean)
        _isEnabled = vIsEnabled
    End Sub

    ''' <summary>
    ''' Does nothing before loading. The list selection moves only if the id is listed, but
    ''' _activeChannel and the device counter are set either way: to the id if the device lists it
    ''' for this slot, otherwise to 0.
    ''' </summary>
    Private Sub ApplySelectedValue(ByVal vStationNo As Integer)
        If _isLoaded Then

            _hideCountdown = 17

            If (cmbxScreen.Items.Count > 0) Then
                If (cmbxScreen.Items.Contains(vStationNo)) Then
                    ' Detaching the speed handler keeps OnSpeedValueChanged from running while the
                    ' selection moves.
                    RemoveHandler nudSpeed.ValueChanged, AddressOf OnSpeedValueChanged
                    cmbxScreen.SelectedItem = vStationNo
                    AddHandler nudSpeed.ValueChanged, AddressOf OnSpeedValueChanged
                End If
            End If

            If (Device.GetIdsForLevel(_categoryIndex).Contains(vStationNo)) Then
                _activeChannel = vStationNo
            Else
                _activeChannel = 0
            End If

            Device.SetCounter(_categoryIndex, _activeChannel)

        End If

    End Sub

    ''' <summary>
    ''' Copies the screen selection into the name list and _activeChannel, then commits it; any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub SyncSelectionFromList()
        Try
            cmbxName.SelectedIndex = cmbxScreen.SelectedIndex
            _activeChannel = CInt(cmbxScreen.SelectedItem)
            CommitSelection()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PushSelectedIndex()
        cmbxScreen.SelectedIndex = cmbxName.SelectedIndex
    End Sub

    Public Function GetOwnerId() As Integer
        Return _categoryIndex
    End Function

    Public Sub SetOwnerId(ByVal vStatCaseNo As Integer)
        ' Interlocked.Exchange returns the previous id, so the rest runs only when the id actually
        ' changes and the panel is loaded; setting the same id again does nothing.
        If Interlocked.Exchange(_categoryIndex, vStatCaseNo) <> vStatCaseNo AndAlso _isLoaded Then

            Counter.SetSlot(CInt(Interlocked.Read(_categoryIndex)))

            NotifyChanged()

            ' The case label is shown only for positive ids.
            If _categoryIndex > 0 Then
                lblCaseNumber.Text = CStr(_categoryIndex)
                lblCaseNumber.Visible = True
            Else
                lblCaseNumber.Visible = False
            End If

        End If
    End Sub

    Private Sub OnDataChangedSafe()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf NotifyChanged))
        Else
            NotifyChanged()
        End If
    End Sub

    Private Sub NotifyChanged()
        ' The station is captured before the lists are rebuilt so it can be reselected afterward;
        ' if the device no longer lists it, ApplySelectedValue falls back to 0.
        Dim vStnNo As Integer = _activeChannel

        RefreshItemsSafe()

        SetSelectedValue(vStnNo)

        SyncSelectionFromList()

        ' The event delegate is copied to a local before the null check, so the check and the
        ' raise use the same value.
        Dim handler As DataRefreshedHandler = DataRefreshedEvent
        If handler IsNot Nothing Then
            handler.Invoke()
        End If
    End Sub

    ''' <summary>
    ''' Stores _activeChannel as the counter key and in the device slot, refreshes the display, then
    ''' reports the station through LokState.
    ''' </summary>
    Private Sub CommitSelection()
        Counter.LoadKey(_activeChannel)
        Device.SetCounter(_categoryIndex, _activeChannel)
        RefreshDisplay()

        Dim handler As IndexCallback = LokStateEvent
        If handler IsNot Nothing Then
            handler.Invoke(_activeChannel)
        End If
    End Sub

#End Region

End Class
