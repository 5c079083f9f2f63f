Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds

' What the logic in ProgramControl2.2.vb uses and the first commit holds nowhere: the names under
' which it reaches the declared controls, the two record types, the control walk, the display
' of the selected program type and the address inputs.
Partial Public NotInheritable Class ProgramControl2

#Region "Names of the declared controls"

    Private ReadOnly Property SignalDataSet1() As SYNOLIA.SignalDataSet
        Get
            Return SignalDataSet
        End Get
    End Property

    Private ReadOnly Property ComboBox1() As KryptonComboBox
        Get
            Return SimpleTypeComboBox
        End Get
    End Property

    Private ReadOnly Property NumericUpDown1() As KryptonNumericUpDown
        Get
            Return ADDR1UpDown
        End Get
    End Property

    Private ReadOnly Property NumericUpDown2() As KryptonNumericUpDown
        Get
            Return ADDR2UpDown
        End Get
    End Property

    ''' <summary>
    ''' The remaining input locked while the worker runs.
    ''' </summary>
    Private ReadOnly Property Krypton_NumericUpDown1() As KryptonButton
        Get
            Return ResetButton
        End Get
    End Property

    Private ReadOnly Property lblStatus() As KryptonLabel
        Get
            Return StatusLabel
        End Get
    End Property

    Private ReadOnly Property ProgressBar1() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Get
            Return ProgramProgressBar
        End Get
    End Property

    Private ReadOnly Property btnAbort() As KryptonButton
        Get
            Return ContinueButton
        End Get
    End Property

    Private ReadOnly Property BtnProgram() As KryptonButton
        Get
            Return ProgramButton
        End Get
    End Property

    Private ReadOnly Property BackgroundWorker1() As System.ComponentModel.BackgroundWorker
        Get
            Return ProgramBackgroundWorker
        End Get
    End Property

#End Region

#Region "Records"

    ''' <summary>
    ''' One soft signal type with what its hardware type gives it.
    ''' </summary>
    Private NotInheritable Class ChannelItem
        Public HardwareId As Integer
        Public Name As String
        Public Bits As Integer
        Public Pins As Integer
        Public PinColors() As Color
        Public ValueNames() As String
        Public DecoderVersion As Integer
        Public RailwayName As String
        Public SupportSwitchOffType As Boolean
        Public SwitchOffType As Boolean
        Public IsHP As Boolean
        Public RequiresHP As Boolean
    End Class

    ''' <summary>
    ''' One simple program type: its eight slots S1..S8 hold soft signal type IDs (0 = empty).
    ''' </summary>
    Private NotInheritable Class ProgTypeInfo
        Public Name As String
        Public CommandBytes() As Byte
        Public DecoderVersion As Integer
    End Class

#End Region

    ''' <summary>
    ''' Every named control below c, parents before children, in a 1-based Collection. An unnamed
    ''' control is skipped together with its children.
    ''' </summary>
    Private Function Ctrls(ByVal c As Control) As Collection
        Dim allControls As New Collection
        For Each ctrl As Control In c.Controls
            If ctrl.Name <> String.Empty Then
                allControls.Add(ctrl)
                If ctrl.Controls.Count > 0 Then
                    For Each child As Control In Ctrls(ctrl)
                        allControls.Add(child)
                    Next
                End If
            End If
        Next
        Return allControls
    End Function

    Private Sub OnGlobalPaletteChanged(ByVal sender As Object, ByVal e As EventArgs)
        InitializeLedLabels()
    End Sub

    ''' <summary>
    ''' Shows the selected program type: the pins of its signals light the LEDs in their colours,
    ''' their bits label the bit buttons with the slot number. More than eight bits need the
    ''' second address, which is then shown and checked on Program.
    ''' </summary>
    Private Sub UpdateDisplay()
        Dim ledIndex As Integer = 0
        Dim bitIndex As Integer = 0
        Dim bits As Integer = 0
        Dim slot As Integer = 0

        For index As Integer = 0 To 15
            SetLedState(index, Color.Black, LBLed.LedState.Off)
            SetLedLabel(index, CStr(index + 1))
            SetCheckButtonText(index, String.Empty)
        Next

        DescriptionLabel.Text = String.Empty
        If _progTypes IsNot Nothing AndAlso _selectedProgram <= UBound(_progTypes) Then
            DescriptionLabel.Text = _progTypes(_selectedProgram).Name
            For Each typeId As Byte In _progTypes(_selectedProgram).CommandBytes
                slot = slot + 1
                If typeId > 0 AndAlso _channelItems IsNot Nothing AndAlso typeId <= UBound(_channelItems) Then
                    With _channelItems(typeId)
                        For pin As Integer = 1 To .Pins
                            If ledIndex < 16 Then
                                SetLedState(ledIndex, .PinColors(pin - 1), LBLed.LedState.On)
                                ledIndex = ledIndex + 1
                            End If
                        Next
                        For bit As Integer = 1 To .Bits
                            If bitIndex < 16 Then
                                SetCheckButtonText(bitIndex, CStr(slot))
                                bitIndex = bitIndex + 1
                            End If
                        Next
                        bits = bits + .Bits
                    End With
                End If
            Next
        End If

        _cancelRequested = (bits > 8)
        ADDR2Label.Visible = _cancelRequested
        ADDR2UpDown.Visible = _cancelRequested
        UpperBitButtonPanel.Visible = _cancelRequested
        If _cancelRequested And _controlByte2 = _controlByte1 Then
            ADDR2UpDown.Value = Math.Min(_controlByte1 + 1, ADDR2UpDown.Maximum)
        End If
    End Sub

    Private Sub ADDR1UpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADDR1UpDown.ValueChanged
        _controlByte1 = Convert.ToByte(ADDR1UpDown.Value)
        _decoderCommands.RaiseReceived(_controlByte1)
        ' With two addresses the second follows the first.
        If _cancelRequested Then
            ADDR2UpDown.Value = Math.Min(_controlByte1 + 1, ADDR2UpDown.Maximum)
        End If
    End Sub

    Private Sub ADDR2UpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADDR2UpDown.ValueChanged
        _controlByte2 = Convert.ToByte(ADDR2UpDown.Value)
        _decoderCommands.RaiseSent(_controlByte2)
    End Sub

    ''' <summary>
    ''' Opens the extended signal programmer (read, edit and program the step list).
    ''' </summary>
    Private Sub ExtendedModeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtendedModeButton.Click
        Using extended As New SignalMonitorForm
            extended.ShowDialog(Me)
        End Using
    End Sub

End Class
