' Drives a settings panel that writes one device's configuration both to the device and to several
' bound data sources. OnStartClick validates the name and address, enters the busy state and
' starts a background worker. OnDoWork runs ApplyChanges and OnWorkCompleted2 reads its Boolean
' result. ApplyChanges first rewrites the device when Request differs from DeviceRequest, then
' upserts rows keyed by Request.Address and refreshes the decode engine. The progress handlers
' mirror each reported step on the status label, bar and title. The binding-change handlers
' rebuild the preset combo, and the slot handlers keep KeyBytes in step with the channel combo
' labels.
Option Strict Off
Imports System.ComponentModel
Imports DeviceProtocol

Partial Public Class CapabilityPickerPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Property descriptors for the list source; an entry of this collection supplies the column
    ''' that OnSlotToggled and OnSlotValueChanged search with Find.
    ''' </summary>
    Private _listProperties As PropertyDescriptorCollection

    ''' <summary>
    ''' Runs on the worker thread and returns False only when a device write fails; True means every
    ''' data source write was attempted. intStartProgress maps the four milestones onto the
    ''' remaining range: start 0 gives 25/35/50/75, and start 40 gives 25*60\100+40 = 55 for the
    ''' first.
    ''' </summary>
    Private Function ApplyChanges(ByRef bwSender As BackgroundWorker, ByVal intStartProgress As Integer) As Boolean
        Dim resConstraint As Boolean
        Dim resDuplicate As Boolean

        Dim intIndex As Integer
        Dim intPosition As Integer

        ' Records whether constraints were already on, so they are switched on and back off only
        ' when this call turned them on.
        resConstraint = GetDecodeSession().ConstraintsEnabled()

        bwSender.ReportProgress(25 * (100 - intStartProgress) \ 100 + intStartProgress, StringResources.LookupString(1433169341))

        ' When the request is unchanged there is nothing to write to the device, so the flow jumps
        ' straight to the database updates.
        If Not Request.Equals(DeviceRequest) Then
            If Not resConstraint Then
                'set constraints
                GetDecodeSession().SetConstraints(True)
            End If

            ' The entry for the old address must succeed before the new request is written,
            ' because its result gates everything below.
            resDuplicate = Logger.WriteEntry(DeviceRequest.Address,
                                             0,
                                             31,
                                             String.Empty,
                                             True)

            ' Polls every 100 ms until the old address reports a zero balance, giving up after
            ' about 10 seconds (roughly 100 polls); a timeout does not fail the method.
            Dim dt As DateTime = Now.AddSeconds(10)

            Do Until (GetDecodeEngine().GetBalance(DeviceRequest.Address) = 0) Or (Now > dt)
                Threading.Thread.Sleep(100)
            Loop

            ' Restores the constraint state found at entry only after the polling loop has
            ' finished.
            If Not resConstraint Then
                'remove constraints
                GetDecodeSession().SetConstraints(False)
            End If

            If resDuplicate Then
                resDuplicate = Logger.WriteEntry(Request.Address,
                                                 CByte(Request.Status),
                                                 CByte(Request.Value),
                                                 Request.Message,
                                                 True)

                If resDuplicate Then
                    bwSender.ReportProgress(35 * (100 - intStartProgress) \ 100 + intStartProgress, StringResources.LookupString(1433169304))

                    ' The option is set on the old address and then moved to the new one, in that
                    ' order, and only after both device writes succeed.
                    Call Startup.AppState.SetOption(DeviceRequest.Address, True)

                    Call Startup.AppState.MoveOption(DeviceRequest.Address, Request.Address)

                    Call Startup.AppState.Renew(Request)
                End If
            End If
        Else
            resDuplicate = True
        End If

        ' Reached either when the device writes succeeded or when no device write was needed.
        If resDuplicate Then
            bwSender.ReportProgress(50 * (100 - intStartProgress) \ 100 + intStartProgress, StringResources.LookupString(1433169304))

            Dim bsSensBuffer As BindingSource
            bsSensBuffer = GetFilterBindingSource()

            ' Reloads from the main connection so that the Find below searches current rows.
            Call GetDataLoader().DBSelect(GetConnectionSet().MainConnection())

            intPosition = bsSensBuffer.Find(_descriptorsByKey(StringResources.LookupString(1433146161)), Request.Address)

            ' Find returns a negative index when no row has this address, so a new row is appended
            ' and made current before the fields are filled.
            If intPosition >= 0 Then
                bsSensBuffer.Position = intPosition
            Else
                bsSensBuffer.AddNew()
                bsSensBuffer.MoveLast()
            End If

            bsSensBuffer.Current(StringResources.LookupString(1433146161)) = Request.Address
            bsSensBuffer.Current(StringResources.LookupString(1433167307)) = GetRangeBindingSource().Current(StringResources.LookupString(1433147032))
            bsSensBuffer.Current(StringResources.LookupString(1433143339)) = GetRangeBindingSource().Current(StringResources.LookupString(1433143339))
            ' Stores the numeric value underlying the ProgCap enum rather than the enum object
            ' itself.
            bsSensBuffer.Current(StringResources.LookupString(1433143350)) = Convert.ChangeType(SelectedCap, [Enum].GetUnderlyingType(GetType(ProgCap)))
            bsSensBuffer.Current(StringResources.LookupString(1433143303)) = ParamTag
            bsSensBuffer.Current(StringResources.LookupString(1433143316)) = ParamLevel

            ' Commits the pending edit so that DBUpdate sees it.
            bsSensBuffer.EndEdit()
            bsSensBuffer = Nothing

            Call GetDataLoader().DBUpdate(GetConnectionSet().MainConnection())

            Dim bsGasBuffer As BindingSource
            bsGasBuffer = GetSourceBindingSource()

            Call GetConfigModel().S_Select(GetConnectionSet().ModelConnection())

            ' Restricts the source to rows of this address, so each Find below can only match this
            ' device.
            bsGasBuffer.Filter = String.Format(StringResources.LookupString(1433167321), Request.Address)

            ' Reconciles three slot rows against KeyBytes: a nonzero key with a row updates it, a
            ' nonzero key without a row adds one, and a zero key with a row removes it. For
            ' example, KeyBytes {5,0,0} with rows for slots 0 and 1 updates slot 0 and deletes
            ' slot 1.
            For intIndex = 0 To 2

                'update current position
                intPosition = bsGasBuffer.Find(_decoderProperties(StringResources.LookupString(1433167274)), String.Format(StringResources.LookupString(1433167291), intIndex))

                If intPosition >= 0 And KeyBytes(intIndex) > 0 Then
                    'found -> make current
                    bsGasBuffer.Position = intPosition

                    bsGasBuffer.Current(StringResources.LookupString(1433146161)) = Request.Address
                    bsGasBuffer.Current(StringResources.LookupString(1433167274)) = String.Format(StringResources.LookupString(1433167291), intIndex)
                    bsGasBuffer.Current(StringResources.LookupString(1433156378)) = String.Format(StringResources.LookupString(1433169487), KeyBytes(intIndex), ValueBytes(intIndex))
                ElseIf KeyBytes(intIndex) > 0 Then
                    'not found -> add new position
                    bsGasBuffer.AddNew()
                    bsGasBuffer.MoveLast()

                    bsGasBuffer.Current(StringResources.LookupString(1433146161)) = Request.Address
                    bsGasBuffer.Current(StringResources.LookupString(1433167274)) = String.Format(StringResources.LookupString(1433167291), intIndex)
                    bsGasBuffer.Current(StringResources.LookupString(1433156378)) = String.Format(StringResources.LookupString(1433169487), KeyBytes(intIndex), ValueBytes(intIndex))
                ElseIf intPosition >= 0 Then
                    'position is not present anymore -> delete it
                    bsGasBuffer.RemoveAt(intPosition)
                End If

                bsGasBuffer.EndEdit()
            Next

            ' The same find-or-append pattern writes two fixed-key rows, whose values come from
            ' the current decoder row and the current range row.
            intPosition = bsGasBuffer.Find(_decoderProperties(StringResources.LookupString(1433167274)), StringResources.LookupString(1433169473))

            If intPosition >= 0 Then
                bsGasBuffer.Position = intPosition
            Else
                bsGasBuffer.AddNew()
                bsGasBuffer.MoveLast()
            End If

            bsGasBuffer.Current(StringResources.LookupString(1433146161)) = Request.Address
            bsGasBuffer.Current(StringResources.LookupString(1433167274)) = StringResources.LookupString(1433169473)
            bsGasBuffer.Current(StringResources.LookupString(1433156378)) = GetDecoderBindingSource().Current(StringResources.LookupString(1433155292))

            bsGasBuffer.EndEdit()

            intPosition = bsGasBuffer.Find(_decoderProperties(StringResources.LookupString(1433167274)), StringResources.LookupString(1433169489))

            If intPosition >= 0 Then
                bsGasBuffer.Position = intPosition
            Else
                bsGasBuffer.AddNew()
                bsGasBuffer.MoveLast()
            End If

            bsGasBuffer.Current(StringResources.LookupString(1433146161)) = Request.Address
            bsGasBuffer.Current(StringResources.LookupString(1433167274)) = StringResources.LookupString(1433169489)
            bsGasBuffer.Current(StringResources.LookupString(1433156378)) = GetRangeBindingSource().Current(StringResources.LookupString(1433155292))

            bsGasBuffer.EndEdit()

            bsGasBuffer = Nothing

            ' A single update writes back all slot and fixed-key rows at once.
            Call GetConfigModel().S_Update(GetConnectionSet().ModelConnection())

            ' The preset rows for this address are rebuilt only when the range row's identifier,
            ' compared as text, differs from _sessionGuid.
            If _sessionGuid.ToString <> GetRangeBindingSource().Current(StringResources.LookupString(1433147032)).ToString Then
                Dim bsGasGroupBuffer As BindingSource
                bsGasGroupBuffer = GetPresetBindingSource()

                ' Reloads the preset data, filters it to this address, removes the rows and writes
                ' the result back to the color connection.
                Call GetColorInfo().DBSelect(GetConnectionSet().ColorConnection())

                bsGasGroupBuffer.Filter = String.Format(StringResources.LookupString(1433167321), Request.Address)

                bsGasGroupBuffer.MoveFirst()

                For intIndex = 1 To bsGasGroupBuffer.Count
                    bsGasGroupBuffer.RemoveCurrent()
                    bsGasGroupBuffer.MoveNext()
                Next

                bsGasGroupBuffer.EndEdit()

                bsGasGroupBuffer = Nothing

                Call GetColorInfo().DBUpdate(GetConnectionSet().ColorConnection())
            End If

            bwSender.ReportProgress(75 * (100 - intStartProgress) \ 100 + intStartProgress, StringResources.LookupString(1433169471))

            ' Runs only after every data source update has been issued.
            Call GetDecodeEngine().Refresh()
        End If

        Return resDuplicate

    End Function

    Private Sub HandleNoOp(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub OnDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Starts the progress mapping at 0, so the milestones reported are the raw 25, 35, 50 and
        ' 75.
        Dim bwSender As BackgroundWorker = CType(sender, BackgroundWorker)

        e.Result = ApplyChanges(bwSender, 0)
    End Sub

    Private Sub OnWorkCompleted2(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' OrElse matters here, because reading Result when the worker raised an error throws;
        ' either failure leaves the busy state instead of marking completion.
        If e.Error IsNot Nothing OrElse e.Result = False Then
            Call ExitBusyState()
        Else
            ' IsCompleted is what later lets OnOkClick return DialogResult.OK.
            Me.IsCompleted = True
            GetProgressBar().Value = 100
            Me.Cursor = Cursors.Default
            GetTitleLabel().Text = StringResources.LookupString(1433167011)
            IsBusy = False
            GetStatusLabel().Text = StringResources.LookupString(1433169439)
            GetResetButton().Text = StringResources.LookupString(1433172078)
            GetResetButton().Enabled = True
        End If
    End Sub

    Private Sub OnStartClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An empty name blocks the run before any settings are collected.
        If GetNameBox().Text = String.Empty Then
            MsgBox(StringResources.LookupString(1433168918), MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
            Exit Sub
        End If

        ' Collects settings before the address check, which reads Request.
        Call CollectSettings()

        ' Moving to a different address is refused when the target address already reports a group
        ' above zero; keeping the same address skips that check.
        If (Not DeviceRequest.Address = Request.Address) And (GetDecodeEngine().GetGroup(Request.Address) > 0) Then
            MsgBox(StringResources.LookupString(1433169090), MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
        Else
            Call EnterBusyState()

            GetThirdWorker().RunWorkerAsync()
        End If
    End Sub

    Public Function IsBusy2() As Boolean
        Return IsBusy
    End Function

    ''' <summary>
    ''' Shows the step text, sets the bar and puts the percentage followed by a looked-up suffix in
    ''' the title; the next two handlers do the same.
    ''' </summary>
    Private Sub OnProgressUpdate(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressBar().Value = e.ProgressPercentage

        GetTitleLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetTitleLabel().Visible = True
    End Sub

    Private Sub OnProgressRefresh(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressBar().Value = e.ProgressPercentage

        GetTitleLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetTitleLabel().Visible = True
    End Sub

    Private Sub OnProgressStep(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        GetStatusLabel().Text = e.UserState.ToString
        GetProgressBar().Value = e.ProgressPercentage

        GetTitleLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        GetTitleLabel().Visible = True
    End Sub

    ''' <summary>
    ''' After rebuilding the combo, a busy panel reloads mode settings only if the current range row
    ''' has the flag matching ModeCode's group; codes outside the four groups load nothing.
    ''' </summary>
    Private Sub OnShownRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RebuildItemList()

        If _isBusy Then
            With GetRangeBindingSource()
                If .Count > 0 Then
                    Select Case ModeCode
                        Case 2, 5
                            If .Current(StringResources.LookupString(1433156043)) Then
                                Call LoadModeSettings()
                            End If
                        Case 3, 6
                            If .Current(StringResources.LookupString(1433156143)) Then
                                Call LoadModeSettings()
                            End If
                        Case 7, 17
                            If .Current(StringResources.LookupString(1433156033)) Then
                                Call LoadModeSettings()
                            End If
                        Case 9, 10, 12, 13, 15, 16
                            If .Current(StringResources.LookupString(1433156055)) Then
                                Call LoadModeSettings()
                            End If
                    End Select
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Refills the combo from four Boolean flags on the current range row; one flag adds two items.
    ''' The selection follows a fifth column matching a flag name, and if it matches none, nothing
    ''' is selected.
    ''' </summary>
    Private Sub RebuildItemList()
        GetPresetCombo().Items.Clear()

        ' With no current row, the late-bound lookups throw, and the catch keeps whatever items
        ' were already added.
        Try
            With GetRangeBindingSource()
                If .Current(StringResources.LookupString(1433156043)) = True Then
                    GetPresetCombo().Items.Add(StringResources.LookupString(1433173920))
                End If

                If .Current(StringResources.LookupString(1433156033)) = True Then
                    GetPresetCombo().Items.Add(StringResources.LookupString(1433173902))
                End If

                If .Current(StringResources.LookupString(1433156055)) = True Then
                    GetPresetCombo().Items.Add(StringResources.LookupString(1433165922))
                    GetPresetCombo().Items.Add(StringResources.LookupString(1433173916))
                End If

                If .Current(StringResources.LookupString(1433156143)) = True Then
                    GetPresetCombo().Items.Add(StringResources.LookupString(1433165896))
                End If

                Select Case .Current(StringResources.LookupString(1433156013))
                    Case StringResources.LookupString(1433156043)
                        GetPresetCombo().SelectedItem = StringResources.LookupString(1433173920)
                    Case StringResources.LookupString(1433156033)
                        GetPresetCombo().SelectedItem = StringResources.LookupString(1433173902)
                    Case StringResources.LookupString(1433156055)
                        GetPresetCombo().SelectedItem = StringResources.LookupString(1433165922)
                End Select
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OnSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RebuildItemList()
    End Sub

    Private Sub OnCurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RebuildItemList()
    End Sub

    Private Sub OnPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RebuildItemList()
    End Sub

    Private Sub OnListChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RebuildItemList()
    End Sub

    ''' <summary>
    ''' Records the slot's enabled state, shows or hides the slot editors and sets KeyBytes to the
    ''' module id, or to 0 when unchecked, which ApplyChanges treats as an empty slot.
    ''' </summary>
    Private Sub OnSlotToggled(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim valChecked As Boolean = GetEnableCheck().Checked

        Dim intCatID As Integer = CInt(GetModuleCombo().SelectedValue)
        Dim intIndex As Integer = GetChannelCombo().SelectedIndex

        _slotEnabled(intIndex) = valChecked

        GetModuleCombo().Visible = valChecked
        GetCategoryCombo().Visible = valChecked
        GetLabel7().Visible = valChecked
        GetLabel5().Visible = valChecked

        If valChecked Then
            'checked
            KeyBytes(intIndex) = CByte(intCatID)

            Dim dbIndex As Integer

            Try
                With GetListBindingSource()
                    dbIndex = .Find(_listProperties(StringResources.LookupString(1433156550)), intCatID)

                    If dbIndex >= 0 Then
                        ' The label is 1-based: slot index 0 shows as 1, followed by a separator
                        ' and the name of the matching list row.
                        GetChannelCombo().Items(intIndex) = (StringResources.LookupString(1433167474) & CStr(intIndex + 1) & StringResources.LookupString(1433161004) & CStr(.Item(dbIndex)(StringResources.LookupString(1433155292))))
                    End If
                End With
            Catch ex As Exception

            End Try
        Else
            'unchecked
            KeyBytes(intIndex) = 0

            ' Without a module, the label drops back to the prefix and number alone.
            GetChannelCombo().Items(intIndex) = (StringResources.LookupString(1433167474) & CStr(intIndex + 1))

        End If
    End Sub

    ''' <summary>
    ''' Keeps KeyBytes and the label in step when the module changes, but only for an enabled slot.
    ''' </summary>
    Private Sub OnSlotValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetEnableCheck().Checked Then
            Dim intCatID As Integer = CInt(GetModuleCombo().SelectedValue)
            Dim intIndex As Integer = GetChannelCombo().SelectedIndex

            KeyBytes(intIndex) = CByte(intCatID)

            Dim dbIndex As Integer

            Try
                With GetListBindingSource()
                    dbIndex = .Find(_listProperties(StringResources.LookupString(1433156550)), intCatID)

                    If dbIndex >= 0 Then
                        GetChannelCombo().Items(intIndex) = (StringResources.LookupString(1433167474) & CStr(intIndex + 1) & StringResources.LookupString(1433161004) & CStr(.Item(dbIndex)(StringResources.LookupString(1433155292))))
                    End If
                End With
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' The parent form closes either way, but reports OK only after a successful run.
    ''' </summary>
    Private Sub OnOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsCompleted Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
        Me.ParentForm.Close()
    End Sub

    Private Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Resets the view before closing the panel.
        Call ResetView()
        Call ClosePanel()
    End Sub

    ''' <summary>
    ''' Both buttons stay enabled only while the count fits the limit's maximum; with a maximum of
    ''' 50, a count of 30 enables them and 60 disables them. A disabled limit box copies the count.
    ''' </summary>
    Private Sub OnLimitChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetCountUpDown().Value <= GetLimitUpDown().Maximum Then
            If Not GetLimitUpDown().Enabled Then
                GetLimitUpDown().Value = GetCountUpDown().Value
            End If
            GetFourthButton().Enabled = True
            GetSecondButton().Enabled = True
        Else
            GetFourthButton().Enabled = False
            GetSecondButton().Enabled = False
        End If
    End Sub

End Class
