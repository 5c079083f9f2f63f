' Drives a panel that reads a device's configuration in the background, shows it as selections in
' preset, unit and type combo boxes, and writes a new configuration back through a second
' background worker. ReadDeviceData passes shared fields (ModeCode, NumericValue, AutoMode,
' KeyBytes, ValueBytes and others) to DeviceProtocol.Logger.OnConfigQuery, and LoadModeSettings
' and OnListSelectionChanged display those same fields. RefreshOptionLists rebuilds the unit and
' type lists whenever the preset changes. LoadModeSettings and CollectSettings are inverse
' mappings between mode codes and combo selections. On start, OnWorkDoWork runs
' RunProgramSequence, which writes the message and capability, waits, then calls ApplyChanges;
' OnWorkCompleted ends the busy state with a success display or through ExitBusyState.
Imports System.ComponentModel

Partial Public NotInheritable Class CapabilityPickerPanel
    Inherits UserControl

#Region "ConfigBeruhigung"

    ''' <summary>
    ''' Auto flag that LoadModeSettings shows in the auto check box and ReadDeviceData hands to
    ''' OnConfigQuery; CollectSettings reads the check box, not this field, and chooses code 5 over
    ''' 2 or 6 over 3 when it is set.
    ''' </summary>
    Private AutoMode As Boolean

#End Region

#Region "Methoden"

#Region "ConfigBeruhigung2"

    ''' <summary>Setzt die Benutzeroberfläche nach dem Auslesen zurück nach erfolgtem Ausleseversuch</summary>
    ''' <remarks></remarks>
    Private Sub LoadModeSettings()

        ' Maps the mode code onto the combos as the inverse of CollectSettings: 2/5 and 3/6 differ
        ' only by the auto flag, 7 and 17 share a preset but not a unit, and 9/12/15 and 10/13/16
        ' each pick one of three units. A code not listed leaves the combos and the count maximum
        ' as they were.
        Select Case ModeCode
            Case 2
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173920)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                ' The SX2_PARAM type entry is chosen only when the current capability is exactly
                ' SX2_PARAM; every other capability selects the other entry.
                If CurrentCap = DeviceProtocol.ProgCap.SX2_PARAM Then
                    GetTypeCombo().SelectedItem = StringResources.LookupString(1433168786)
                Else
                    GetTypeCombo().SelectedItem = StringResources.LookupString(1433156043)
                End If
                ' Each branch sets the count maximum before the Value assignment further down, so
                ' that assignment is checked against this mode's range; with code 2 a NumericValue
                ' above 111 falls outside it.
                GetCountUpDown().Maximum = 111
            Case 3
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433165896)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                GetCountUpDown().Maximum = 9999
            Case 5
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173920)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                If CurrentCap = DeviceProtocol.ProgCap.SX2_PARAM Then
                    GetTypeCombo().SelectedItem = StringResources.LookupString(1433168786)
                Else
                    GetTypeCombo().SelectedItem = StringResources.LookupString(1433156043)
                End If
                GetCountUpDown().Maximum = 111
            Case 6
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433165896)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                GetCountUpDown().Maximum = 9999
            Case 7
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173902)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168997)
                ' For code 7 only SX2_PARAM and DCC_CV change the type selection; any other
                ' capability keeps whatever the type combo already shows.
                If CurrentCap = DeviceProtocol.ProgCap.SX2_PARAM Then
                    GetTypeCombo().SelectedItem = StringResources.LookupString(1433169019)
                ElseIf CurrentCap = DeviceProtocol.ProgCap.DCC_CV Then
                    GetTypeCombo().SelectedItem = StringResources.LookupString(1433168974)
                End If
                GetCountUpDown().Maximum = 9999
            ' Codes 9, 12 and 15 share one preset and the limit 127, while 10, 13 and 16 share
            ' another preset and 10239; within each group only the unit differs.
            Case 9
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433165922)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168961)
                GetCountUpDown().Maximum = 127
            Case 10
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173916)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168961)
                GetCountUpDown().Maximum = 10239
            Case 12
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433165922)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168984)
                GetCountUpDown().Maximum = 127
            Case 13
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173916)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168984)
                GetCountUpDown().Maximum = 10239
            Case 15
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433165922)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168943)
                GetCountUpDown().Maximum = 127
            Case 16
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173916)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168943)
                GetCountUpDown().Maximum = 10239
            Case 17
                GetPresetCombo().SelectedItem = StringResources.LookupString(1433173902)
                GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                GetCountUpDown().Maximum = 9999
        End Select

        ' Wert, Urspungswert, Dekodermodus und Ergebniszustandsfalg übernehmen
        GetAddressUpDown().Value = DeviceRequest.Address
        ' Fills the controls from the shared fields once the range is set; the address comes from
        ' DeviceRequest, which OnStartClicked later compares with Request.Address.
        GetCountUpDown().Value = NumericValue
        GetAutoCheck().Checked = AutoMode

    End Sub

    ''' <summary>Sofortiger Beginn des Auslesevorgangs via Hintergrundtask</summary>
    ''' <param name="worker">Die Queue für den Datenaustausch zwischen Task und UI</param>
    ''' <returns>True &lt;=&gt; Die Dekoderdaten konnten gelesen werden</returns>
    ''' <remarks></remarks>
    Private Function ReadDeviceData(ByVal worker As BackgroundWorker) As Boolean

        ' Runs on the worker thread, so progress goes out through ReportProgress (33, then 66)
        ' instead of touching controls.
        worker.ReportProgress(33, StringResources.LookupString(1433168933))
        With DeviceProtocol.Logger
            ' The config query receives the shared fields that LoadModeSettings and
            ' OnListSelectionChanged later display; its Boolean result becomes the function
            ' result.
            ReadDeviceData = .OnConfigQuery(NumericValue, ModeCode, CurrentCap, AutoMode, ParamRegister, ParamTag, ParamLevel, ParamStatus, _
                                    KeyBytes, ValueBytes, DeviceCap, HardwareState, True, False)
        End With
        ' The read counts as successful only when the query succeeded and both NumericValue and
        ' ModeCode are positive; a zero or negative value in either turns a successful query into
        ' False and skips the name query.
        If ReadDeviceData And NumericValue > 0 And ModeCode > 0 Then
            worker.ReportProgress(66, StringResources.LookupString(1433168908))
            ' Reads text into ResultText using the same capability and bounds 120 and 139 that
            ' ProgramDevice uses to write Request.Message; this call's result is not used, so a
            ' failed name read still leaves the function True.
            DeviceProtocol.Logger.OnNameQuery(DeviceProtocol.ProgCap.SX2_PARAM, 120, 139, ResultText)
        Else
            ReadDeviceData = False
        End If

    End Function

    ''' <summary>Setzt die Informationsdarstellung für die Basisinformationen des ausgelesenen CV-Information</summary>
    ''' <remarks></remarks>
    Private Sub OnListSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' The channel index selects the same position in _slotEnabled, KeyBytes and ValueBytes, so
        ' these arrays must be at least as long as the channel list; -1, meaning no selection,
        ' changes nothing.
        Dim index As Integer = GetChannelCombo().SelectedIndex

        If index >= 0 Then
            If _slotEnabled(index) Then 'CV ist als vorhanden markiert
                ' Find returns -1 when no row holds this key in that column; the list then keeps
                ' its current row, while the check box and value box still update.
                Dim position As Integer = GetListBindingSource().Find(StringResources.LookupString(1433156550), KeyBytes(index))
                If position >= 0 Then
                    GetListBindingSource().Position = position
                End If
                GetEnableCheck().Checked = True 'Zeige an, dass der Wert grundsätzlich gelesen wurde
                GetValueBox().Text = ValueBytes(index)
            Else 'CV ist als nicht vorhanden markiert
                ' For an absent entry only the check is cleared; the value box keeps the text of
                ' the previously selected entry.
                GetEnableCheck().Checked = False
            End If
        End If

    End Sub

    ''' <summary>Konfiguriert die Registerkarte nach einer Comboanpassung</summary>
    ''' <remarks></remarks>
    Private Sub OnModeChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' Every preset change rebuilds the dependent lists, which drops any unit or type selection
        ' made before.
        RefreshOptionLists()

    End Sub

    ''' <summary>Konfiguriert die Registerkarte nach einer Verhaltensanpassung</summary>
    ''' <remarks></remarks>
    Private Sub RefreshOptionLists()

        ' Both lists are emptied first, so each preset branch must add its own entries again; the
        ' branches for codes 3/6, 9/12/15 and 10/13/16 add no type entries, which leaves the type
        ' combo empty and hidden below.
        GetUnitCombo().Items.Clear()
        GetTypeCombo().Items.Clear()

        With GetRangeBindingSource()
            ' Requires a selected preset, since the branch is chosen from the selected item's
            ' text.
            Select Case GetPresetCombo().SelectedItem.ToString
                Case StringResources.LookupString(1433173920)
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168795))
                    GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                    GetAutoCheck().Visible = True
                    GetCountUpDown().Maximum = 111
                    ' Type entries depend on flags in the current row of the range binding source:
                    ' either of two columns adds the first entry, and two further columns add the
                    ' entries that CollectSettings maps to SX2_PARAM and DCC_CV, so the list holds
                    ' zero to three items.
                    If CBool(.Current(StringResources.LookupString(1433156019))) Or CBool(.Current(StringResources.LookupString(1433155970))) Then _
                        GetTypeCombo().Items.Add(StringResources.LookupString(1433156043))
                    If .Current(StringResources.LookupString(1433155985)) Then GetTypeCombo().Items.Add(StringResources.LookupString(1433168786))
                    If .Current(StringResources.LookupString(1433156193)) Then GetTypeCombo().Items.Add(StringResources.LookupString(1433168974))
                    ' Index 0 is taken first as a fallback, then the SX2_PARAM entry wins over the
                    ' DCC_CV entry when its flag is set; with all three flags set, the selection
                    ' ends on the SX2_PARAM entry.
                    GetTypeCombo().SelectedIndex = 0
                    If .Current(StringResources.LookupString(1433155985)) Then
                        GetTypeCombo().SelectedItem = StringResources.LookupString(1433168786)
                    ElseIf .Current(StringResources.LookupString(1433156193)) Then
                        GetTypeCombo().SelectedItem = StringResources.LookupString(1433168974)
                    End If
                Case StringResources.LookupString(1433165896)
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168795))
                    GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                    GetAutoCheck().Visible = True
                    GetCountUpDown().Maximum = 9999
                Case StringResources.LookupString(1433173902)
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168997))
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168795))
                    ' Both units are offered; mode code 7 preselects the first and any other code,
                    ' such as 17, the second, matching how CollectSettings maps them back to 7 or
                    ' 17.
                    If ModeCode = 7 Then
                        GetUnitCombo().SelectedItem = StringResources.LookupString(1433168997)
                    Else
                        GetUnitCombo().SelectedItem = StringResources.LookupString(1433168795)
                    End If
                    GetAutoCheck().Visible = False
                    GetCountUpDown().Maximum = 9999
                    ' Here the type entries depend on two other columns than in the first preset
                    ' branch.
                    If .Current(StringResources.LookupString(1433156191)) Then GetTypeCombo().Items.Add(StringResources.LookupString(1433169019))
                    If .Current(StringResources.LookupString(1433156208)) Then GetTypeCombo().Items.Add(StringResources.LookupString(1433168974))
                    GetTypeCombo().SelectedIndex = 0
                Case StringResources.LookupString(1433165922)
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168961))
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168984))
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168943))
                    ' Preselects the unit for the current code's group; codes from other presets
                    ' fall back to the middle unit, which CollectSettings maps to 12 here.
                    Select Case ModeCode
                        Case 9, 10
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168961)
                        Case 12, 13
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168984)
                        Case 15, 16
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168943)
                        Case Else
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168984)
                    End Select
                    GetAutoCheck().Visible = False
                    GetCountUpDown().Maximum = 127
                Case StringResources.LookupString(1433173916)
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168961))
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168984))
                    GetUnitCombo().Items.Add(StringResources.LookupString(1433168943))
                    ' Same unit mapping as the branch above, paired here with codes 10, 13 and 16.
                    Select Case ModeCode
                        Case 9, 10
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168961)
                        Case 12, 13
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168984)
                        Case 15, 16
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168943)
                        Case Else
                            GetUnitCombo().SelectedItem = StringResources.LookupString(1433168984)
                    End Select
                    GetAutoCheck().Visible = False
                    GetCountUpDown().Maximum = 10239
            End Select

        End With

        ' The address field can be edited only under the presets with maximum 111 or 127; with
        ' 9999 or 10239 it is locked. A preset text matching no branch leaves the old maximum in
        ' force.
        If GetCountUpDown().Maximum < 9999 Then
            GetAddressUpDown().Enabled = True
        Else
            GetAddressUpDown().Enabled = False
        End If

        ' Steuert die Verfügbarkeit der Programmiermodusauswahl abhängig davon, wie viele Elemente ihr vorher hinzugefügt wurden
        If GetTypeCombo().Items.Count > 1 Then
            GetLabel8().Visible = True
            GetTypeCombo().Visible = True
        Else
            GetLabel8().Visible = False
            GetTypeCombo().Visible = False
        End If

    End Sub

    ''' <summary>Konfiguriert die Registerkarte für einen Schreibzugriff auf den Decoder</summary>
    ''' <remarks></remarks>
    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As EventArgs)

        ResetView()

    End Sub

    ''' <summary>Definiert die Zustände der Applikation für einen Schreibzugriff auf den Decoder</summary>
    ''' <remarks></remarks>
    Private Sub OnStartClicked(ByVal sender As Object, ByVal e As EventArgs)

        ' An empty text stops the start before CollectSettings runs, so Request stays untouched in
        ' that case.
        If GetNameBox().Text = String.Empty Then 'Gewünschter Wert muss angegeben werden
            MsgBox(StringResources.LookupString(1433168918), MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
            Exit Sub
        End If

        ' Must run before the address check, because that check reads Request.Address, which
        ' CollectSettings copies from the address field.
        CollectSettings()

        ' A changed address is refused when the decode engine reports a group above 0 for it;
        ' keeping the same address as DeviceRequest passes whatever the group. Request already
        ' holds the new settings when this branch exits.
        If Not DeviceRequest.Address = Request.Address And GetDecodeEngine().GetGroup(Request.Address) > 0 Then
            MsgBox(StringResources.LookupString(1433169090), MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
            Exit Sub
        End If

        ' From here the panel stays busy until OnWorkCompleted; the display is cleared before the
        ' second worker starts, so progress reports begin from 0.
        EnterBusyState()

        ' Progressbar leeren
        GetProgressBar().Value = 0
        ' Label leeren
        GetStatusLabel().Text = String.Empty
        ' noch keine Ziffer aufzeigen
        GetTitleLabel().Text = StringResources.LookupString(1433166596)
        ' Schreibvorgang in einem separaten Task ausführen
        GetSecondWorker().RunWorkerAsync()

    End Sub

    ''' <summary>Füllt die Anforderung bei einem Programmierversuch</summary>
    ''' <remarks></remarks>
    Private Sub CollectSettings()

        ' Maps preset and unit text back to a mode code in Request.Value, the inverse of
        ' LoadModeSettings; for example, the preset of codes 2/5 gives 5 with the auto check set
        ' and 2 without it.
        Select Case GetPresetCombo().Text
            Case StringResources.LookupString(1433173920)
                If GetAutoCheck().Checked Then
                    Request.Value = 5
                Else
                    Request.Value = 2
                End If
                ' The three type tests are independent; if the type text matches none of them,
                ' SelectedCap keeps its earlier value.
                If GetTypeCombo().Text = StringResources.LookupString(1433168786) Then
                    SelectedCap = DeviceProtocol.ProgCap.SX2_PARAM
                End If
                If GetTypeCombo().Text = StringResources.LookupString(1433156043) Then
                    SelectedCap = DeviceProtocol.ProgCap.SX1_STANDARD
                End If
                If GetTypeCombo().Text = StringResources.LookupString(1433168974) Then
                    SelectedCap = DeviceProtocol.ProgCap.DCC_CV
                End If
            Case StringResources.LookupString(1433173902)
                ' If the unit text matches neither entry, Request.Value keeps its previous code.
                If GetUnitCombo().Text = StringResources.LookupString(1433168997) Then
                    Request.Value = 7
                End If
                If GetUnitCombo().Text = StringResources.LookupString(1433168795) Then
                    Request.Value = 17
                End If
                If GetTypeCombo().Text = StringResources.LookupString(1433169019) Then
                    SelectedCap = DeviceProtocol.ProgCap.SX2_PARAM
                End If
                If GetTypeCombo().Text = StringResources.LookupString(1433168974) Then
                    SelectedCap = DeviceProtocol.ProgCap.DCC_CV
                End If
            Case StringResources.LookupString(1433165896)
                If GetAutoCheck().Checked Then
                    Request.Value = 6
                Else
                    Request.Value = 3
                End If
                ' This preset always sets SX2_PARAM regardless of the type combo, which
                ' RefreshOptionLists leaves empty for it.
                SelectedCap = DeviceProtocol.ProgCap.SX2_PARAM
            Case StringResources.LookupString(1433165922)
                If GetUnitCombo().Text = StringResources.LookupString(1433168943) Then
                    Request.Value = 15
                End If
                If GetUnitCombo().Text = StringResources.LookupString(1433168984) Then
                    Request.Value = 12
                End If
                If GetUnitCombo().Text = StringResources.LookupString(1433168961) Then
                    Request.Value = 9
                End If
                SelectedCap = DeviceProtocol.ProgCap.DCC_CV
            Case StringResources.LookupString(1433173916)
                If GetUnitCombo().Text = StringResources.LookupString(1433168943) Then
                    Request.Value = 16
                End If
                If GetUnitCombo().Text = StringResources.LookupString(1433168984) Then
                    Request.Value = 13
                End If
                If GetUnitCombo().Text = StringResources.LookupString(1433168961) Then
                    Request.Value = 10
                End If
                SelectedCap = DeviceProtocol.ProgCap.DCC_CV
        End Select

        With Request
            .Message = GetNameBox().Text
            .Address = GetAddressUpDown().Value
            ' Codes 2, 5, 9, 12 and 15 carry the count value in Status and all others send 0;
            ' ProgramDevice uses the same split to pass Status or Address.
            Select Case .Value
                Case 2, 5, 9, 12, 15
                    .Status = GetCountUpDown().Value
                Case Else
                    .Status = 0
            End Select
        End With

    End Sub

    ''' <summary>Führt den Schreibvorgang auf den Dekoder im Hintergrundtask aus</summary>
    ''' <remarks></remarks>
    Private Sub OnWorkDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        ' Runs on the worker thread; the returned Boolean becomes e.Result for OnWorkCompleted.
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        e.Result = RunProgramSequence(worker) 'Starte die Operation und gib das Ergebnis zurück

    End Sub

    ''' <summary>Setzt die Benutzeroberfläche nach dem Schreibvorgang zurück</summary>
    ''' <remarks></remarks>
    Private Sub OnWorkCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)

        ' OrElse keeps e.Result from being read when the worker threw; a thrown error and a False
        ' result both take the ExitBusyState path.
        If e.Error IsNot Nothing OrElse e.Result = False Then
            ExitBusyState()
        Else ' Erfolgsfall - Erfolgsanzeige
            ' On success the busy state is ended here instead of through ExitBusyState, leaving
            ' the bar at 100 and the reset button enabled with new text.
            IsCompleted = True ' Fertigstellen der Operation erlauben

            IsBusy = False ' Operation ist nicht mehr aktiv
            Cursor = Cursors.Default
            GetProgressBar().Value = 100
            GetTitleLabel().Text = StringResources.LookupString(1433167011)
            GetStatusLabel().Text = StringResources.LookupString(1433169033)
            GetResetButton().Text = StringResources.LookupString(1433172078)
            GetResetButton().Enabled = True
        End If

    End Sub

    ''' <summary>Sofortiger Beginn des Programmierens als Hintergrundtask</summary>
    ''' <param name="worker">Die Queue für den Datenaustausch zwischen Task und UI</param>
    ''' <returns>True &lt;=&gt; Das Programmieren war erfolgreich im ersten Anlauf</returns>
    ''' <remarks></remarks>
    Private Function RunProgramSequence(ByVal worker As BackgroundWorker) As Boolean

        ' Richte die Kommunikationsparameter für den Decoder-Schreibvorgang ein und schreibe sie
        RunProgramSequence = ProgramDevice(worker, 2)
        ' The 3000 ms pause runs on the worker thread, so the UI stays responsive; ApplyChanges
        ' runs only after ProgramDevice succeeds.
        If RunProgramSequence Then
            Threading.Thread.Sleep(3000)
            RunProgramSequence = ApplyChanges(worker, 50)
            ' A failure in the second step reports 99; a failure in the first reports 50, the last
            ' value ProgramDevice already sent (100 \ 2).
            If Not RunProgramSequence Then worker.ReportProgress(99, StringResources.LookupString(1433169274))
        Else
            worker.ReportProgress(50, StringResources.LookupString(1433169240))
        End If

    End Function

    ''' <summary>Programmierversuch für Decoder einschließlich Kommunikationsparameterbestimmung</summary>
    ''' <param name="worker">Die Queue für den Datenaustausch zwischen Task und UI</param>
    ''' <param name="divisor">Teiler für die Fortschrittsanzeige</param>
    ''' <returns>True &lt;=&gt; Der Schreibversuch für die Decoderparameter war erfolgreich</returns>
    ''' <remarks></remarks>
    Private Function ProgramDevice(ByRef worker As BackgroundWorker, ByVal divisor As Integer) As Boolean

        ' Richte die Kommunikationsparameter für den Decoder-Schreibvorgang ein und schreibe sie
        worker.ReportProgress(33 \ divisor, StringResources.LookupString(1433169203))
        ' Writes Request.Message using the same capability and bounds 120 and 139 that
        ' ReadDeviceData reads into ResultText; the result of this write is not checked.
        DeviceProtocol.Logger.OnNameReport(DeviceProtocol.ProgCap.SX2_PARAM, 120, 139, Request.Message)

        ' Schreibe nun den Dekoder ...
        worker.ReportProgress(66 \ divisor, StringResources.LookupString(1433169169))
        With Request
            Select Case .Value
                Case 2, 5, 9, 12, 15
                    ' Codes that carry the count in Status pass Status as the first argument and
                    ' all others pass Address; for example, code 9 sends the count and code 10 the
                    ' address.
                    ProgramDevice = DeviceProtocol.Logger.OnCapabilityChanged(.Status, .Value, SelectedCap, DeviceCap)
                Case Else
                    ProgramDevice = DeviceProtocol.Logger.OnCapabilityChanged(.Address, .Value, SelectedCap, DeviceCap)
            End Select
        End With
        ' Integer division scales the three steps, so with divisor 2 the bar moves to 16, 33 and
        ' 50; this last report is sent whether or not the write succeeded.
        worker.ReportProgress(100 \ divisor, StringResources.LookupString(1433169345))

    End Function

#End Region

#End Region

End Class
