' Manages a form that builds a sequence of signal steps from an XML signal catalogue and mirrors
' it on 16 LEDs and a set of numbered check buttons. On load, the dataset is read and flattened
' into the Steps array, one entry per signal ID. The LED and button index maps are then built from
' the control tree. AddStep and RemoveStep keep StepCount, StepHistory, SumPrimary and
' SumSecondary in step and then call RefreshDisplay, which redraws everything from those values.
' IsBusy is stored as a Long, -1 for True, and decides whether the second address input is shown.
Imports System.Threading
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds
Imports SignalData2
Imports SYNOLIA

Partial Friend NotInheritable Class SignalMonitorForm
    Inherits KryptonForm

    Friend WithEvents _led13 As LBLed
    Friend WithEvents _led14 As LBLed
    Friend WithEvents _led15 As LBLed
    Friend WithEvents _led9 As LBLed
    Friend WithEvents _led8 As LBLed
    Friend WithEvents _led7 As LBLed
    Friend WithEvents _led6 As LBLed
    Friend WithEvents _led5 As LBLed
    Friend WithEvents _led4 As LBLed
    Friend WithEvents _led2 As LBLed
    Friend WithEvents _led1 As LBLed
    Friend WithEvents _statusLabel As KryptonLabel
    Friend WithEvents _addr2Label As KryptonLabel
    ''' <summary>
    ''' Its ValueChanged event is bound through Handles to OnAddr2Changed, and _addr1UpDown's to
    ''' OnAddr1Changed.
    ''' </summary>
    Friend WithEvents _addr2UpDown As KryptonNumericUpDown
    Friend WithEvents _addr1Label As KryptonLabel
    Friend WithEvents _addr1UpDown As KryptonNumericUpDown
    Friend WithEvents _programProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents _logoPictureBox As PictureBox
    Friend WithEvents _footerLabel As KryptonLabel

    Private WithEvents _sxDevice As DeviceProtocol.SxDevice

    Private Sub LoadSignalData()
        ' Clearing first means a reload replaces the rows instead of merging them, and
        ' AcceptChanges leaves every row unchanged.
        GetSignalData().Clear()
        Dim reader As System.IO.StringReader = DataReader.GetData
        GetSignalData().ReadXml(reader)
        GetSignalData().AcceptChanges()
    End Sub

    Private Sub LoadChannelStates()
        ' The computed aggregate sets the upper bound of Steps, so signal IDs from 0 to count
        ' index the array directly.
        Dim count As Integer = CInt(GetSignalData().GetSoftSignalPinsTable().Compute(StringResources.LookupString(1433260564), String.Empty).ToString)

        If count > 0 Then
            ' ReDim takes an upper bound, so this makes count + 1 entries.
            ReDim Steps(count)

            For i As Integer = 0 To count
                ' Each entry is cleared and given defaults first, so a signal with no hardware
                ' row, pins or values still has 16 black colours, 256 empty names and _level 255.
                Steps(i) = Nothing

                Steps(i)._attempts = 0
                Steps(i)._label = String.Empty
                Steps(i)._flags = 0
                Steps(i)._address = 0
                ReDim Steps(i)._colors(15)
                For j As Integer = 0 To 15
                    Steps(i)._colors(j) = Color.Black
                Next
                ReDim Steps(i)._names(255)
                For j As Integer = 0 To 255
                    Steps(i)._names(j) = String.Empty
                Next
                Steps(i)._level = 255
                Steps(i)._title = String.Empty
                Steps(i)._isEnabled = False
                Steps(i)._isVisible = False
                Steps(i)._isLocked = False
                Steps(i)._isDefault = False
            Next

            For Each sig_row As SignalDataSet.SoftSignalTypesRow In GetSignalData().GetSoftSignalPinsTable()
                Dim svp As Integer = sig_row.ID
                Steps(svp)._label = sig_row.Name
                Steps(svp)._title = sig_row.RailwayName
                Steps(svp)._attempts = sig_row.HardwareID
                ' Looked up by primary key from the HardwareID; if no row matches, the
                ' hardware-derived fields keep their defaults, including 0 for _flags and
                ' _address.
                Dim hd_r As SignalDataSet.HardwareSignalTypesRow = GetSignalData().GetHardwareEffectPinsTable().Rows.Find(Steps(svp)._attempts)
                If Not hd_r Is Nothing Then
                    Steps(svp)._flags = hd_r.Bits
                    Steps(svp)._address = hd_r.Pins
                    Steps(svp)._level = hd_r.DecoderVersion
                    Steps(svp)._isEnabled = hd_r.SupportSwitchOffType
                    Steps(svp)._isVisible = hd_r.SwitchOffType
                    Steps(svp)._isLocked = hd_r.IsHP
                    Steps(svp)._isDefault = hd_r.RequiresHP
                End If

                For Each sigp_r As SignalDataSet.SoftSignalPinsRow In GetSignalData().GetSignalPinsTable().Select(StringResources.LookupString(1433260774) & CStr(svp))
                    ' Pin numbers are 1-based, so pin 1 fills _colors(0), and only pins 1 to 16
                    ' fit.
                    Steps(svp)._colors(CInt(sigp_r.Pin) - 1) = Color.FromName(sigp_r.Color)
                Next

                For Each sigp_r As SignalDataSet.SoftSignalValuesRow In GetSignalData().GetSignalValuesTable().Select(StringResources.LookupString(1433260774) & CStr(svp))
                    ' The value itself is the index, so it must lie between 0 and 255.
                    Steps(svp)._names(sigp_r.Value) = sigp_r.Name
                Next
            Next
        End If
    End Sub

    'form load event
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The order matters: Steps needs the loaded dataset, and ResetForm needs the range combo's
        ' selected value. The selection handler is attached only after the reset.
        LoadSignalData()
        LoadChannelStates()
        ResetForm()
        AddHandler GetRangeCombo().SelectedValueChanged, AddressOf OnSelectionChanged
        AddHandler KryptonManager.GlobalPaletteChanged, AddressOf OnFormLoad
    End Sub

    'themed color adaption
    Private Sub ApplyLedForeColor()
        _pendingItems = GetAllControls(Me)

        ' VB Collection indexes start at 1.
        For i As Integer = 1 To _pendingItems.Count
            Dim lec As Control = _pendingItems(i)
            If TypeOf lec Is LBLed Then
                _activeLed = TryCast(lec, LBLed)
                Try
                    ' Any exception while reading the palette is swallowed, so that LED keeps its
                    ' previous colour.
                    _activeLed.ForeColor = KryptonManager.CurrentGlobalPalette.ColorTable.Palette.GetContentShortTextColor1(CType(45, PaletteContentStyle), CType(2, PaletteState))
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    Private Sub ResetForm()
        IsBusy = False
        _isRunning = False
        ThirdReading = 0
        SumPrimary = 0
        SumSecondary = 0
        StepCount = 0
        ' Setting the value raises OnAddr1Changed, which updates FirstReading before it is passed
        ' to ResultSink below.
        _addr1UpDown.Value = 1
        ResultSink.SetFirstReading(FirstReading)

        _pendingItems = GetAllControls(Me)

        For i As Integer = 1 To _pendingItems.Count
            Dim lec As Control = _pendingItems(i)
            If TypeOf lec Is LBLed Then
                _activeLed = TryCast(lec, LBLed)
                Try
                    ' The number left after removing the name prefix is 1-based. An LED with
                    ' number 5 found at collection position 12 gives _addressValues(4) = 12. A
                    ' name that does not parse makes CInt throw, and that control is skipped.
                    Dim led_ind As Integer = CInt(Replace(_activeLed.Name, StringResources.LookupString(1433260788), String.Empty))
                    _addressValues(led_ind - 1) = i
                    _activeLed.ForeColor = KryptonManager.CurrentGlobalPalette.ColorTable.Palette.GetContentShortTextColor1(CType(45, PaletteContentStyle), CType(2, PaletteState))
                    _activeLed.Label = CStr(led_ind)
                Catch ex As Exception
                End Try
            ElseIf TypeOf lec Is KryptonCheckButton Then
                _selectedCheckButton = TryCast(lec, KryptonCheckButton)
                Try
                    Dim btnIndex As Integer = CInt(Replace(_selectedCheckButton.Name, StringResources.LookupString(1433260744), String.Empty))
                    ' Same mapping for check buttons: _writeBuffer turns a 0-based button index
                    ' into a position in _pendingItems.
                    _writeBuffer(btnIndex - 1) = i
                    _selectedCheckButton.Text = CStr(btnIndex)
                Catch ex As Exception
                End Try
            End If
        Next

        ItemFilter = GetRangeCombo().SelectedValue.ToString

        _statusLabel.Text = StringResources.LookupString(1433145488)

        _programProgressBar.Value = 0
    End Sub

    Private Sub SetLedLabel(ByVal led_ind As Integer, ByVal led_ctr As String)
        ' Works only while _pendingItems and _addressValues still come from the same ResetForm
        ' pass. TryCast returns Nothing if that position holds something other than an LBLed.
        _activeLed = TryCast(_pendingItems(_addressValues(led_ind)), LBLed)
        _activeLed.Label = led_ctr
    End Sub

    Private Sub SetButtonText(ByVal butt_ind As Integer, ByVal butt_label As String)
        _selectedCheckButton = TryCast(_pendingItems(_writeBuffer(butt_ind)), KryptonCheckButton)
        _selectedCheckButton.Text = butt_label
    End Sub

    Private Sub SetLed(ByVal led_ind As Integer, ByVal led_color As Color, ByVal led_state As LBLed.LedState)
        _activeLed = TryCast(_pendingItems(_addressValues(led_ind)), LBLed)
        _activeLed.LedColor = led_color
        _activeLed.State = led_state
    End Sub

    Private Sub RefreshDisplay()
        ' The Long converts to Boolean, so any nonzero value, such as the -1 stored for True,
        ' shows these controls.
        _addr2Label.Visible = Interlocked.Read(IsBusy)
        _addr2UpDown.Visible = Interlocked.Read(IsBusy)
        GetContentPanel().Visible = Interlocked.Read(IsBusy)

        If _addr2UpDown.Visible Then
            ResultSink.SetSecondReading(Convert.ToByte(_addr2UpDown.Value))
        End If
        GetStatusLabel().Visible = True
        GetPathTextBox().Visible = True
        GetPathTextBox().Text = CStr(ThirdReading)

        Dim ledIndex As Integer
        For ledIndex = 0 To 15
            ' Every LED and button is cleared first, so leftovers from a removed step disappear.
            SetLed(ledIndex, Color.Black, LBLed.LedState.Off)
            SetLedLabel(ledIndex, CStr(ledIndex + 1))
            SetButtonText(ledIndex, String.Empty)
        Next

        ledIndex = 0
        ' Each step lights as many LEDs as its _address, in history order, using its own colours.
        ' Steps with _address 3 and 2 light LEDs 1–3 with labels ending 1,1 to 1,3, then LEDs 4–5
        ' with 2,1 and 2,2. Nothing past 16 is drawn.
        For j As Integer = 1 To StepCount
            For i As Integer = 1 To Steps(StepHistory(j - 1))._address
                If ledIndex < 16 Then
                    SetLed(ledIndex, Steps(StepHistory(j - 1))._colors(i - 1), LBLed.LedState.On)
                    SetLedLabel(ledIndex, CStr(ledIndex + 1) & StringResources.LookupString(1433153564) & CStr(j) & StringResources.LookupString(1433185224) & CStr(i))
                    ledIndex = ledIndex + 1
                End If
            Next
        Next

        ledIndex = 0
        For j As Integer = 1 To StepCount
            ' Buttons are labelled per unit of _flags. The first eight are numbered 1–8, and later
            ' ones restart at 1, so button index 9 reads 2.
            For i As Integer = 1 To Steps(StepHistory(j - 1))._flags
                If ledIndex < 8 Then
                    SetButtonText(ledIndex, CStr(ledIndex + 1) & StringResources.LookupString(1433185224) & CStr(j))
                Else
                    SetButtonText(ledIndex, CStr(ledIndex - 7) & StringResources.LookupString(1433185224) & CStr(j))
                End If
                ledIndex = ledIndex + 1
            Next
        Next

        ' The add panel is enabled only when no error bits are set, at least one step exists, and
        ' _isConnected is zero.
        If (Interlocked.Read(ErrorFlags) = 0) And (Interlocked.Read(StepCount) > 0) And (Interlocked.Read(_isConnected) = 0) Then
            GetAddPanel().Enabled = True
        Else
            GetAddPanel().Enabled = False
        End If
    End Sub

    Private Function GetAllControls(ByVal c As Control) As Collection
        Dim allControls As New Collection
        ' Pre-order depth-first walk. A control with an empty Name is skipped together with all
        ' its children.
        For Each ctrl As Control In c.Controls
            If ctrl.Name <> String.Empty Then
                allControls.Add(ctrl)
                If ctrl.Controls.Count > 0 Then AddChildControls(ctrl, allControls)
            End If
        Next
        Return allControls
    End Function

    Private Sub AddChildControls(ByVal c As Control, ByRef allControls As Collection)
        For Each ctrl As Control In c.Controls
            If ctrl.Name <> String.Empty Then
                allControls.Add(ctrl)
                If ctrl.Controls.Count > 0 Then
                    AddChildControls(ctrl, allControls)
                End If
            End If
        Next
    End Sub

    Private Sub OnAddr1Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _addr1UpDown.ValueChanged
        FirstReading = Convert.ToByte(_addr1UpDown.Value)
        ResultSink.SetFirstReading(FirstReading)
        ' -1 is how VB stores True in a Long. While busy, the second address follows the first: 42
        ' gives 43, 111 wraps to 0, and values above 111 leave it unchanged.
        If Interlocked.Read(IsBusy) = -1 Then
            Select Case FirstReading
                Case 0 To 110

                    _addr2UpDown.Value = FirstReading + 1

                Case 111

                    _addr2UpDown.Value = 0
            End Select
        End If
    End Sub

    Private Sub OnAddr2Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _addr2UpDown.ValueChanged
        SecondReading = Convert.ToByte(_addr2UpDown.Value)
        ResultSink.SetSecondReading(SecondReading)
    End Sub

    Private Sub AddStep(ByVal sender As Object, ByVal e As EventArgs)
        Dim sig_ind As Integer = CInt(GetUnitCombo().SelectedValue)
        Dim double_entry As Boolean = False

        ' Checks run in a fixed order, and the first one that fails shows a message and adds
        ' nothing.
        If Not Interlocked.Read(ErrorFlags) = 0 Then
            MsgBox(StringResources.LookupString(1433261959), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
            Exit Sub
        End If

        ' A sequence holds at most eight steps.
        If StepCount >= 8 Then
            MsgBox(StringResources.LookupString(1433262017), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
            Exit Sub
        End If

        If SumSecondary >= 16 Then
            MsgBox(StringResources.LookupString(1433261843), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
            Exit Sub
        End If

        If SumPrimary >= 16 Then
            MsgBox(StringResources.LookupString(1433261886), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
            Exit Sub
        End If

        ' Both totals must stay within 16 after adding. SumSecondary 14 plus an _address of 3
        ' gives 17 and is rejected.
        If SumSecondary + Steps(sig_ind)._address > 16 Or SumPrimary + Steps(sig_ind)._flags > 16 Then
            MsgBox(StringResources.LookupString(1433261720), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
            Exit Sub
        End If

        ' ThirdReading 0 means no limit. Otherwise a signal whose _level is above it is refused.
        If (ThirdReading > 0) Then
            If Steps(sig_ind)._level > ThirdReading Then
                MsgBox(StringResources.LookupString(1433261671), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
                Exit Sub
            End If
        End If

        ' A signal with _isVisible set cannot be first and must follow a step whose _isEnabled is
        ' set.
        If (Steps(sig_ind)._isVisible = True) Then
            If StepCount = 0 Then
                double_entry = True
            Else
                If (Steps(StepHistory(StepCount - 1))._isEnabled = False) Then double_entry = True
            End If
            If double_entry Then
                MsgBox(StringResources.LookupString(1433261577), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
                Exit Sub
            End If
        End If

        ' After a step with _isDefault set, only an _isLocked signal may follow. Adding an
        ' _isLocked signal clears _isConnected, and an _isDefault signal sets it again.
        If (Steps(sig_ind)._isLocked = False) Then
            If StepCount > 0 Then
                If Steps(StepHistory(StepCount - 1))._isDefault = True Then
                    MsgBox(StringResources.LookupString(1433261784), MsgBoxStyle.Information, StringResources.LookupString(1433261603))
                    Exit Sub
                End If
            End If
        Else
            Interlocked.Exchange(_isConnected, False)
        End If

        If (Steps(sig_ind)._isDefault = True) Then
            Interlocked.Exchange(_isConnected, True)
        End If

        SumSecondary = SumSecondary + Steps(sig_ind)._address
        SumPrimary = SumPrimary + Steps(sig_ind)._flags
        ' The signal ID is stored as a Byte, so only IDs up to 255 fit.
        StepHistory(StepCount) = CByte(sig_ind)
        StepCount = StepCount + 1

        GetChannelList().Items.Add(CStr(StepCount) & StringResources.LookupString(1433185224) & Steps(sig_ind)._title & StringResources.LookupString(1433185224) & Steps(sig_ind)._label)

        ' More than eight primary units turns on busy mode, which shows the second address input.
        If SumPrimary > 8 Then
            IsBusy = True
        Else
            IsBusy = False
        End If

        RefreshDisplay()
    End Sub

    Private Sub RemoveStep(ByVal sender As Object, ByVal e As EventArgs)
        If Not StepCount > 0 Then Exit Sub
        StepCount = StepCount - 1
        Dim i As Integer
        ' The mask 255 − 2^StepCount clears the removed step's error bit. Removing the third step
        ' gives a mask of 251, which clears bit 2. Bits above 7 are cleared as well.
        Interlocked.Exchange(ErrorFlags, ErrorFlags And CLng(255 - 2 ^ StepCount))
        ' The slot is reset to 0, and its old signal ID comes back so its totals can be
        ' subtracted.
        i = Interlocked.Exchange(StepHistory(StepCount), 0)
        SumSecondary = SumSecondary - Steps(i)._address
        SumPrimary = SumPrimary - Steps(i)._flags
        ' The list is 0-based, so index StepCount is the entry for the step just removed.
        GetChannelList().Items.RemoveAt(StepCount)

        If SumPrimary > 8 Then
            IsBusy = True
        Else
            IsBusy = False
        End If

        RefreshDisplay()
    End Sub

    Private Sub DoReadWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        ' The DoWork handler runs on the worker thread, and the value it returns goes out through
        ' e.Result to the RunWorkerCompleted handler.
        e.Result = RunReadLoop(worker)
    End Sub

End Class
