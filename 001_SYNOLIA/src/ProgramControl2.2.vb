' Loads signal definitions from XML into a typed dataset, builds lookup arrays of channel types
' and program types from it, and runs a one- or two-pass programming sequence on a background
' worker. On load, the dataset is filled first, then the arrays are built, then the panel is
' reset, which maps numbered LEDs and check buttons to their positions in the control list. Start
' disables the inputs and launches the worker. The worker waits for a Stop click to set the shared
' _isLoaded flag, writes a series of values through SX and polls for a 255-then-0 reply. It
' reports progress that the UI thread turns into status text, and completion re-enables the
' inputs.
Imports SYNOLIA
Imports LBSoft.IndustrialCtrls.Leds
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class ProgramControl2
    Inherits UserControl

#Region "Fields"
#End Region

#Region "Procedures - Signal data"
    ''' <summary>
    ''' Replaces the whole dataset contents with the XML from SignalData2.DataReader. Clearing first
    ''' avoids merging rows with an earlier load, and AcceptChanges marks the loaded rows as
    ''' unchanged.
    ''' </summary>
    Private Sub LoadSignalData()
        Me.SignalDataSet1.Clear()
        Dim xmlSR As IO.StringReader = SignalData2.DataReader.GetData
        Me.SignalDataSet1.ReadXml(xmlSR)
        Me.SignalDataSet1.AcceptChanges()
    End Sub

    Private Sub LoadSoftSignalTypes()
        Dim hardwareRow As SYNOLIA.SignalDataSet.HardwareSignalTypesRow
        Dim typeRow As SYNOLIA.SignalDataSet.SoftSignalTypesRow
        Dim pinRow As SYNOLIA.SignalDataSet.SoftSignalPinsRow
        Dim valueRow As SYNOLIA.SignalDataSet.SoftSignalValuesRow
        Dim progTypeRow As SYNOLIA.SignalDataSet.SimpleProgTypesRow

        ' The aggregate that Compute returns over the pins table becomes the highest array index.
        ' ReDim x(i) allocates i+1 slots, 0 to i, so a row whose ID equals i still fits. If the
        ' result is 0 or less, no channel items are built at all.
        Dim i As Integer = CInt(Me.SignalDataSet1.GetSoftSignalPinsTable().Compute(StringResources.LookupString(1433260564), String.Empty).ToString)
        If i > 0 Then
            ReDim _channelItems(i)
            ' Every slot gets defaults first: 16 black pin colours, 256 empty value names and
            ' DecoderVersion 255. IDs that have no row keep these defaults.
            For itemIndex As Integer = 0 To i
                _channelItems(itemIndex) = New ChannelItem
                With _channelItems(itemIndex)
                    .HardwareId = 0
                    .Name = String.Empty
                    .Bits = 0
                    .Pins = 0
                    ReDim .PinColors(15)
                    For colorIndex As Integer = 0 To 15
                        .PinColors(colorIndex) = Color.Black
                    Next
                    ReDim .ValueNames(255)
                    For valueIndex As Integer = 0 To 255
                        .ValueNames(valueIndex) = String.Empty
                    Next
                    .DecoderVersion = 255
                    .RailwayName = String.Empty
                    .SupportSwitchOffType = False
                    .SwitchOffType = False
                    .IsHP = False
                    .RequiresHP = False
                End With
            Next
            For Each typeRow In Me.SignalDataSet1.GetSoftSignalPinsTable()
                Dim typeId As Integer = typeRow.ID
                With _channelItems(typeId)
                    .Name = typeRow.Name
                    .RailwayName = typeRow.RailwayName
                    .HardwareId = typeRow.HardwareID
                    ' Hardware fields are copied only when a row with this HardwareId is found.
                    ' Otherwise Bits, Pins and the flags keep their defaults.
                    hardwareRow = CType(Me.SignalDataSet1.GetHardwareEffectPinsTable().Rows.Find(_channelItems(typeId).HardwareId), SYNOLIA.SignalDataSet.HardwareSignalTypesRow)
                    If Not hardwareRow Is Nothing Then
                        .Bits = hardwareRow.Bits
                        .Pins = hardwareRow.Pins
                        .DecoderVersion = hardwareRow.DecoderVersion
                        .SupportSwitchOffType = hardwareRow.SupportSwitchOffType
                        .SwitchOffType = hardwareRow.SwitchOffType
                        .IsHP = hardwareRow.IsHP
                        .RequiresHP = hardwareRow.RequiresHP
                    End If
                    For Each pinRow In Me.SignalDataSet1.GetPinsTable().Select(StringResources.LookupString(1433260774) & typeId)
                        ' Pin numbers are one-based, so pin 1 fills PinColors(0) and pin 16 fills
                        ' PinColors(15). A pin outside 1 to 16 would fall outside the 16-slot
                        ' array.
                        .PinColors(CType(pinRow.Pin, Integer) - 1) = Color.FromName(pinRow.Color)
                    Next
                    For Each valueRow In Me.SignalDataSet1.GetSoftSignalValuesTable().Select(StringResources.LookupString(1433260774) & typeId)
                        ' The value itself is the index, so value 0 to 255 selects one of the 256
                        ' name slots.
                        .ValueNames(valueRow.Value) = valueRow.Name
                    Next
                End With
            Next
        End If
        ' Sized the same way as the channel items, but without the greater-than-zero guard, so at
        ' least one slot always exists.
        i = CInt(Me.SignalDataSet1.GetSimpleProgTypesTable().Compute(StringResources.LookupString(1433260564), String.Empty).ToString)
        ReDim _progTypes(i)
        For progIndex As Integer = 0 To i
            _progTypes(progIndex) = New ProgTypeInfo
            With _progTypes(progIndex)
                .Name = String.Empty
                ' Default is eight zero command bytes and DecoderVersion 255. A row with matching
                ' ID then overwrites them with its S1 to S8 bytes.
                .CommandBytes = {0, 0, 0, 0, 0, 0, 0, 0}
                .DecoderVersion = 255
            End With
        Next
        For Each progTypeRow In Me.SignalDataSet1.GetSimpleProgTypesTable()
            With _progTypes(progTypeRow.ID)
                .Name = progTypeRow.Name
                .DecoderVersion = progTypeRow.Decoderversion
                .CommandBytes = New Byte() {progTypeRow.S1, progTypeRow.S2, progTypeRow.S3, progTypeRow.S4, progTypeRow.S5, progTypeRow.S6, progTypeRow.S7, progTypeRow.S8}
            End With
        Next
    End Sub

#End Region

#Region "Procedures - Programmer"
    ''' <summary>
    ''' The order matters: the dataset must be filled before LoadSoftSignalTypes reads its tables,
    ''' and the panel is reset before the selection handler is attached.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSignalData()
        LoadSoftSignalTypes()
        ResetPanel()
        AddHandler ComboBox1.SelectedValueChanged, AddressOf OnProgramSelectionChanged
        AddHandler KryptonManager.GlobalPaletteChanged, AddressOf OnGlobalPaletteChanged
    End Sub

    ''' <summary>
    ''' Only re-applies the palette text colour to every LBLed found by Ctrls. Any exception from
    ''' the palette lookup is swallowed, so one failing LED does not stop the rest.
    ''' </summary>
    Private Sub InitializeLedLabels()
        _controlList = Ctrls(Me)
        For i = 1 To _controlList.Count
            Dim f As Control = _controlList(i)
            If TypeOf f Is LBLed Then
                _activeLed = TryCast(f, LBLed)
                Try
                    _activeLed.ForeColor = KryptonManager.CurrentGlobalPalette.ColorTable.Palette.GetContentShortTextColor1(CType(45, PaletteContentStyle), PaletteState.Normal)
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the run flags and counters, then rebuilds the index maps that SetLedLabel,
    ''' SetCheckButtonText and SetLedState depend on. Those helpers must not be called before this
    ''' has run.
    ''' </summary>
    Private Sub ResetPanel()
        _cancelRequested = False
        _isIdle = True
        _isLoaded = False
        _statusCode = 0
        _retryCount = 0
        _elapsedTicks = 0
        _passCount = 0
        NumericUpDown1.Value = 1
        _decoderCommands.RaiseReceived(_controlByte1)
        _controlList = Ctrls(Me)
        For i = 1 To _controlList.Count
            Dim f As Control = _controlList(i)
            If TypeOf f Is LBLed Then
                _activeLed = TryCast(f, LBLed)
                Try
                    ' The number left after removing the lookup text from the control name becomes
                    ' both the label and the map key. For example, a name leaving "3" stores this
                    ' control's list position in _addressBuffer(2). Names that do not convert to
                    ' an integer throw and are skipped by the empty Catch.
                    Dim val As Integer = CType(Replace(_activeLed.Name, StringResources.LookupString(1433260788), String.Empty), Integer)
                    _addressBuffer(val - 1) = i
                    _activeLed.ForeColor = KryptonManager.CurrentGlobalPalette.ColorTable.Palette.GetContentShortTextColor1(CType(45, PaletteContentStyle), PaletteState.Normal)
                    _activeLed.Label = val
                Catch ex As Exception

                End Try
            End If
            If TypeOf f Is KryptonCheckButton Then
                _currentCheckButton = TryCast(f, KryptonCheckButton)
                Try
                    ' Same scheme for check buttons, keyed into _checkButtonIndexMap at number
                    ' minus one.
                    Dim val As Integer = CType(Replace(_currentCheckButton.Name, StringResources.LookupString(1433260744), String.Empty), Integer)
                    _checkButtonIndexMap(val - 1) = i
                    _currentCheckButton.Text = val
                Catch ex As Exception

                End Try
            End If
        Next
        UpdateDisplay()
        lblStatus.Text = StringResources.LookupString(1433145488)
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The Boolean result from the sequence is passed to
    ''' OnWorkerCompleted through e.Result.
    ''' </summary>
    Private Sub OnWorkerDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = sender
        e.Result = RunProgrammingSequence(worker)
    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the UI thread, so the controls can be touched here. The
    ''' fixed percentages 1, 2 and 51 show the abort button while the worker waits for the Stop
    ''' click. Every other percentage shows the text passed as UserState.
    ''' </summary>
    Private Sub OnWorkerProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Dim percent As Integer = e.ProgressPercentage
        ProgressBar1.Value = percent
        Select Case percent
            Case 1, 2
                lblStatus.Text = StringResources.LookupString(1433260719)
                btnAbort.Visible = True
            Case 51, 98
                lblStatus.Text = StringResources.LookupString(1433260688)
                btnAbort.Visible = True
            Case Else
                lblStatus.Text = e.UserState
        End Select
    End Sub

    Private Sub OnWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        BtnProgram.Enabled = True
        ComboBox1.Enabled = True
        NumericUpDown1.Enabled = True
        NumericUpDown2.Enabled = True
        Krypton_NumericUpDown1.Enabled = True
        ' On an error or a False result, the logger's error state is switched on for 200 ms and
        ' then off again. The Sleep blocks the UI thread for that time.
        If e.Error IsNot Nothing OrElse e.Result = False Then
            DeviceProtocol.Logger.SetErrorState(True)
            System.Threading.Thread.Sleep(200)
            DeviceProtocol.Logger.SetErrorState(False)
        End If
    End Sub

    Private Sub OnResetClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ResetPanel()
    End Sub

    Private Sub OnStartClick(ByVal sender As Object, ByVal e As System.EventArgs)
        DeviceProtocol.Logger.SetErrorState(False)
        Me.Validate()
        ' When a second pass is requested but both control bytes are equal, a message is shown and
        ' the run is refused before any input is disabled.
        If System.Threading.Volatile.Read(_cancelRequested) = True And _controlByte1 = _controlByte2 Then
            MsgBox(StringResources.LookupString(1433260842), MsgBoxStyle.Exclamation, StringResources.LookupString(1433260830))
            Return
        End If
        BtnProgram.Enabled = False
        ComboBox1.Enabled = False
        NumericUpDown1.Enabled = False
        NumericUpDown2.Enabled = False
        Krypton_NumericUpDown1.Enabled = False
        ' Copies the selection and pass mode into fields before starting, so the worker reads the
        ' values fixed at start time. A value of 64 in _controlByte4 selects the second pass.
        _controlByte3 = _selectedProgram
        If System.Threading.Volatile.Read(_cancelRequested) = True Then
            _controlByte4 = 64
        Else
            _controlByte4 = 0
        End If
        ' Cleared here so a Stop click left over from an earlier run cannot release the worker's
        ' first wait.
        System.Threading.Interlocked.Exchange(_isLoaded, False)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub OnStopClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Interlocked write paired with the worker's Volatile.Read, so the waiting loop in
        ' RunProgrammingSequence sees the flag and proceeds.
        System.Threading.Interlocked.Exchange(_isLoaded, True)
        btnAbort.Visible = False
    End Sub

    ''' <summary>
    ''' Progress values are divided by the pass count. One pass reports 2, 50 and 100; two passes
    ''' report 1, 25, 51, 75 and 100. Each wait has a deadline: five minutes for the Stop click and
    ''' three seconds for each reply phase. Every failure reports 100 with a message and returns
    ''' False. Reply timeouts also write 0 to the cell before returning.
    ''' </summary>
    Private Function RunProgrammingSequence(ByVal worker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim passes As Integer = 1
        If _controlByte4 > 0 Then passes = 2
        SX.WriteCellReversed(_controlByte1, 0, _commandTag)
        worker.ReportProgress(2 \ passes)

        Dim deadline As Date = Now.AddMinutes(5)
        ' Busy-waits with 1 ms sleeps until OnStopClick sets the flag. The flag is then reset so
        ' the next wait needs a new click.
        While System.Threading.Volatile.Read(_isLoaded) <> True
            If Now > deadline Then
                worker.ReportProgress(100, StringResources.LookupString(1433146029))
                System.Threading.Interlocked.Exchange(_isLoaded, False)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        System.Threading.Interlocked.Exchange(_isLoaded, False)
        worker.ReportProgress(50 \ passes, StringResources.LookupString(1433145998))
        ' Writes 0, 31, the program value and the program value plus 128, with 250 ms gaps. For
        ' program 5 this writes 0, 31, 5 and 133.
        SX.WriteCellReversed(_controlByte1, 0, _commandTag)
        System.Threading.Thread.Sleep(250)
        SX.WriteCellReversed(_controlByte1, 31, _commandTag)
        System.Threading.Thread.Sleep(250)
        SX.WriteCellReversed(_controlByte1, _controlByte3, _commandTag)
        System.Threading.Thread.Sleep(250)
        SX.WriteCellReversed(_controlByte1, _controlByte3 + 128, _commandTag)
        deadline = Now.AddMilliseconds(3000)
        ' The reply must first reach 255 and then return to 0, each within three seconds, or the
        ' pass fails.
        While SX.PeekCell(_controlByte1, _commandTag) <> 255
            If Now > deadline Then
                worker.ReportProgress(100, StringResources.LookupString(1433251001))
                SX.WriteCellReversed(_controlByte1, 0, _commandTag)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        deadline = Now.AddMilliseconds(3000)
        While SX.PeekCell(_controlByte1, _commandTag) <> 0
            If Now > deadline Then
                worker.ReportProgress(100, StringResources.LookupString(1433251001))
                SX.WriteCellReversed(_controlByte1, 0, _commandTag)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        If passes = 1 Then
            worker.ReportProgress(100, StringResources.LookupString(1433146006))
            Return True
        End If

        ' The second pass repeats the wait-and-reply handshake on _controlByte2, writing 0 and
        ' then _controlByte4 instead of the program sequence.
        SX.WriteCellReversed(_controlByte2, 0, _commandTag)
        System.Threading.Thread.Sleep(250)
        worker.ReportProgress(51)

        deadline = Now.AddMinutes(5)
        While System.Threading.Volatile.Read(_isLoaded) <> True
            If Now > deadline Then
                worker.ReportProgress(100, StringResources.LookupString(1433146029))
                System.Threading.Interlocked.Exchange(_isLoaded, False)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        System.Threading.Interlocked.Exchange(_isLoaded, False)
        worker.ReportProgress(75, StringResources.LookupString(1433145998))
        SX.WriteCellReversed(_controlByte2, 0, _commandTag)
        System.Threading.Thread.Sleep(250)
        SX.WriteCellReversed(_controlByte2, _controlByte4, _commandTag)
        deadline = Now.AddMilliseconds(3000)
        While SX.PeekCell(_controlByte2, _commandTag) <> 255
            If Now > deadline Then
                worker.ReportProgress(100, StringResources.LookupString(1433251001))
                SX.WriteCellReversed(_controlByte2, 0, _commandTag)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        deadline = Now.AddMilliseconds(3000)
        While SX.PeekCell(_controlByte2, _commandTag) <> 0
            If Now > deadline Then
                worker.ReportProgress(100, StringResources.LookupString(1433251001))
                SX.WriteCellReversed(_controlByte2, 0, _commandTag)
                Return False
            End If
            System.Threading.Thread.Sleep(1)
        End While
        worker.ReportProgress(100, StringResources.LookupString(1433146006))
        Return True
    End Function

    Private Sub OnProgramSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Stores the combo value for the next Start click, and the display is refreshed
        ' immediately.
        _selectedProgram = ComboBox1.SelectedValue
        UpdateDisplay()
    End Sub

    Private Sub SetLedLabel(ByVal index As Integer, ByVal text As String)
        ' Resolves the LED by its name number minus one, through the map built in ResetPanel. An
        ' index that was never mapped points to whatever control sits at position 0 of the list,
        ' or fails the cast.
        _activeLed = TryCast(_controlList(_addressBuffer(index)), LBLed)
        _activeLed.Label = text
    End Sub

    Private Sub SetCheckButtonText(ByVal index As Integer, ByVal text As String)
        ' Same lookup through _checkButtonIndexMap for the numbered check buttons.
        _currentCheckButton = TryCast(_controlList(_checkButtonIndexMap(index)), KryptonCheckButton)
        _currentCheckButton.Text = text
    End Sub

    Private Sub SetLedState(ByVal index As Integer, ByVal ledColor As Color, ByVal state As LBLed.LedState)
        ' Sets the colour before the state, using the same LED mapping as SetLedLabel.
        _activeLed = TryCast(_controlList(_addressBuffer(index)), LBLed)
        _activeLed.LedColor = ledColor
        _activeLed.State = state
    End Sub

#End Region
End Class
