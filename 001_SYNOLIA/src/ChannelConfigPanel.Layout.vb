Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' The layout of the SX1 loco configuration panel (bytes 1 to 8), the names the logic pieces
''' reach the declared controls by, the steps they call that no piece held, and what the loco
''' record calls the panel by.
''' </summary>
Partial Public NotInheritable Class ChannelConfigPanel

#Region "names"
    Private Function GetBaudRateBox() As KryptonNumericUpDown
        Return _paramValueNumericUpDown
    End Function
    Private Function GetNodeTree() As KryptonTreeView
        Return _paramTreeView
    End Function
    Private Function GetSimpleModeRadio() As KryptonRadioButton
        Return _categoryRadioButton
    End Function
    Private Function GetTopPanel() As KryptonPanel
        Return _bitPanel
    End Function
    Private Function GetDetailPanel() As KryptonPanel
        Return activationPanel
    End Function
    Private Function GetFirstOptionButton() As KryptonRadioButton
        Return kryptonRadioButton1
    End Function
    Private Function GetSecondOptionButton() As KryptonRadioButton
        Return kryptonRadioButton2
    End Function
    Private Function GetThirdOptionButton() As KryptonRadioButton
        Return kryptonRadioButton3
    End Function
    Private Function GetFourthOptionButton() As KryptonRadioButton
        Return kryptonRadioButton4
    End Function
    Private Function GetFifthOptionButton() As KryptonRadioButton
        Return kryptonRadioButton5
    End Function
    Private Function GetSixthOptionButton() As KryptonRadioButton
        Return kryptonRadioButton6
    End Function
    Private Function GetSeventhOptionButton() As KryptonRadioButton
        Return kryptonRadioButton7
    End Function
    Private Function GetEighthOptionButton() As KryptonRadioButton
        Return kryptonRadioButton8
    End Function
    Private Function GetEnableCheck() As KryptonCheckBox
        Return _bitCheckBox7
    End Function
    Private Function GetVerifyCheck() As KryptonCheckBox
        Return _bitCheckBox6
    End Function
    Private Function GetLoggingCheck() As KryptonCheckBox
        Return _bitCheckBox5
    End Function
    Private Function GetInvertCheck() As KryptonCheckBox
        Return _bitCheckBox4
    End Function
    Private Function GetAutoStartCheck() As KryptonCheckBox
        Return _bitCheckBox3
    End Function
    Private Function GetReconnectCheck() As KryptonCheckBox
        Return _bitCheckBox2
    End Function
    Private Function GetChecksumCheck() As KryptonCheckBox
        Return _bitCheckBox1
    End Function
    Private Function GetCrcCheck() As KryptonCheckBox
        Return _bitCheckBox0
    End Function
    Private Function GetErrorLabel() As KryptonLabel
        Return _bitNoLabel7
    End Function
    Private Function GetEnableDetailLabel() As KryptonLabel
        Return _bitLabel7
    End Function
    Private Function GetHintLabel() As KryptonLabel
        Return _bitNoLabel6
    End Function
    Private Function GetRetryLabel() As KryptonLabel
        Return _bitLabel6
    End Function
    Private Function GetFooterLabel() As KryptonLabel
        Return _bitNoLabel5
    End Function
    Private Function GetLoggingDetailLabel() As KryptonLabel
        Return _bitLabel5
    End Function
    Private Function GetInvertDetailLabel() As KryptonLabel
        Return _bitNoLabel4
    End Function
    Private Function GetFlowControlLabel() As KryptonLabel
        Return _bitLabel4
    End Function
    Private Function GetStatusLabel() As KryptonLabel
        Return _bitNoLabel3
    End Function
    Private Function GetAutoStartDetailLabel() As KryptonLabel
        Return _bitLabel3
    End Function
    Private Function GetNoteLabel() As KryptonLabel
        Return _bitNoLabel2
    End Function
    Private Function GetParityLabel() As KryptonLabel
        Return _bitLabel2
    End Function
    Private Function GetTargetLabel() As KryptonLabel
        Return _bitNoLabel1
    End Function
    Private Function GetDataBitsLabel() As KryptonLabel
        Return _bitLabel1
    End Function
    Private Function GetSourceLabel() As KryptonLabel
        Return _bitNoLabel0
    End Function
    Private Function GetBaudRateLabel() As KryptonLabel
        Return _bitLabel0
    End Function
    Private Function GetWarningLabel() As KryptonLabel
        Return _progStatusPercentLabel
    End Function
    Private Function GetInfoLabel() As KryptonLabel
        Return _progStatusTextLabel
    End Function
    Private Function GetProgressBar() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Return _progProgressBar
    End Function
    Private Function GetPortLabel() As KryptonLabel
        Return _paramNameLabel
    End Function
    Private Function GetCancelButton() As KryptonButton
        Return showManualButton
    End Function
    Private Function GetBrowseButton() As KryptonButton
        Return _writeAllButton
    End Function
    Private Function GetScanWorker() As System.ComponentModel.BackgroundWorker
        Return _writeWorker
    End Function
    Private Sub SetDecoderData(ByVal value As SYNOLIA.DecoderDataSet)
        _decoderDataSet = value
    End Sub
    Private Function GetDecoderData() As SYNOLIA.DecoderDataSet
        Return _decoderDataSet
    End Function
    Private Function GetDeviceProfile() As LocoDecoderAdapter
        Return _locoDecoderAdapter
    End Function
    Private Function __n99fda0a0495f2564efce2a3a() As SYNOLIA.BELREBEXDataDataSet
        Return _belrebexDataDataSet
    End Function
    Private Function GetLevelDataSet() As SYNOLIA.BELREBEXDataDataSet
        Return _belrebexDataDataSet
    End Function
    Private Function GetLevelAdapter() As LocoValueAdapter
        Return locoValueAdapter
    End Function
    Private Function GetLevelBindings() As BindingSource
        Return locoValueBindingSource
    End Function
    Private Function GetBelrebexBindings() As BindingSource
        Return _locoDecoderBindingSource
    End Function
    Private Function GetDeviceBindings() As BindingSource
        Return _manufacturersBindingSource
    End Function
    Private Function __ncc8fefa54a8edaeb73d8dd60() As BindingSource
        Return _decoderTableBindingSource
    End Function
    Private Function GetScheduleBindings() As BindingSource
        Return _paramGroupsBindingSource
    End Function
    Private Function GetLogBindings() As BindingSource
        Return _paramDisplayTypesBindingSource
    End Function
    Private Function GetUserBindings() As BindingSource
        Return _paramCommonNamesBindingSource
    End Function
    Private Function GetChannelBindings() As BindingSource
        Return _paramTableBindingSource
    End Function
    Private Function GetAlarmBindings() As BindingSource
        Return _paramBitTableBindingSource
    End Function
    Private Function GetSelectionBindings() As BindingSource
        Return _fkParamTableParamBitTableBindingSource
    End Function

    ''' <summary>Loads the loco with this record number (the loco record's SX1_STANDARD case).</summary>
    Public Sub ArchiveInz(ByVal locoId As Integer)
        _activeCount = 0
        LoadRecord(locoId)
    End Sub

    Public Sub VsuRefresh(ByVal locoId As Integer)
        _activeCount = 0
        LoadRecord(locoId)
    End Sub

    ''' <summary>True while bytes are being read from or written to the decoder.</summary>
    Public Function IsEditing() As Boolean
        Return _isBusy
    End Function
#End Region

#Region "steps no piece held"
    ''' <summary>The family name of this panel's rows (the name the channel filter uses).</summary>
    Private Function FamilyName() As String
        Return StringResources.LookupString(1433156043)
    End Function

    ''' <summary>The decoder's default bytes (byte 1, the address, stays as read from the device).</summary>
    Private Sub LoadValues()
        Dim address As Byte = _dataBytes(1)
        ReDim _dataBytes(1024)
        ReDim _bitWritten(1024)
        ReDim _bitRead(1024)
        _dataBytes(1) = address
        _activeCount = 0
        With GetChannelBindings()
            For row As Integer = 0 To .Count - 1
                Dim index As Integer = CInt(.Item(row)(StringResources.LookupString(1433156492)))
                If index <> 1 Then _dataBytes(index) = CByte(.Item(row)(StringResources.LookupString(1433147220)))
                If index > _activeCount Then _activeCount = index
            Next
        End With
        For i As Integer = 0 To 1024
            _bitColors(i) = Color.Black
        Next
    End Sub

    ''' <summary>One node per byte of the decoder, tagged family name + byte number; unchanged bytes show the stored level value.</summary>
    Private Sub RebuildTree()
        If _activeCount = 0 Then LoadValues()
        GetNodeTree().Nodes.Clear()
        With GetChannelBindings()
            For row As Integer = 0 To .Count - 1
                Dim index As Integer = CInt(.Item(row)(StringResources.LookupString(1433156492)))
                Dim stored As Byte
                If _bitColors(index) = Color.Black AndAlso TryGetLevelValue(index, stored) Then _dataBytes(index) = stored
                Dim key As String = FamilyName() & CStr(index)
                Dim text As String = String.Format(StringResources.LookupString(1433181431), FamilyName(), CStr(index), .Item(row)(StringResources.LookupString(1433157017)), CStr(_dataBytes(index)))
                Dim node As TreeNode = GetNodeTree().Nodes.Add(key, text)
                ' OnTreeNodeSelected reads the byte number from characters 3 to 6 of the tag.
                node.Tag = "SX" & index.ToString("0000")
                node.ForeColor = _bitColors(index)
            Next
        End With
    End Sub

    Private Sub UpdateNode(ByVal index As Integer, ByVal nodeColor As Color, ByVal value As Integer)
        Dim found() As TreeNode = GetNodeTree().Nodes.Find(FamilyName() & CStr(index), True)
        If found.Length = 0 Then Return
        Dim shown As String
        If value = -1 Then
            shown = StringResources.LookupString(1433172141)
        Else
            shown = CStr(value)
        End If
        Dim position As Integer = GetChannelBindings().Find(StringResources.LookupString(1433156492), index)
        If position >= 0 Then
            found(0).Text = String.Format(StringResources.LookupString(1433181431), FamilyName(), CStr(index), GetChannelBindings().Item(position)(StringResources.LookupString(1433157017)), shown)
        End If
        found(0).ForeColor = nodeColor
        _bitColors(index) = nodeColor
    End Sub

    Private Sub SelectNode(ByVal index As Integer)
        Dim found() As TreeNode = GetNodeTree().Nodes.Find(FamilyName() & CStr(index), True)
        If found.Length > 0 Then GetNodeTree().SelectedNode = found(0)
    End Sub

    ''' <summary>Shows one byte: its description, its value, and its bits or its presets.</summary>
    Private Sub ShowBlock(ByVal index As Integer)
        _currentAddress = index
        Dim position As Integer = GetChannelBindings().Find(StringResources.LookupString(1433156492), index)
        RemoveHandler GetBaudRateBox().ValueChanged, AddressOf OnValueChanged
        GetBaudRateBox().Value = _dataBytes(index)
        AddHandler GetBaudRateBox().ValueChanged, AddressOf OnValueChanged
        If position >= 0 Then
            Dim row As Object = GetChannelBindings().Item(position)
            GetPortLabel().Text = CStr(row(StringResources.LookupString(1433157017)))
            _descriptionTextBox.Text = CStr(row(StringResources.LookupString(1433157175)))
            Dim bits As Boolean = CStr(row(StringResources.LookupString(1433157166))) = StringResources.LookupString(1433181376)
            GetTopPanel().Visible = bits
            GetDetailPanel().Visible = Not bits
        Else
            GetPortLabel().Text = String.Empty
            _descriptionTextBox.Text = String.Empty
            GetTopPanel().Visible = False
            GetDetailPanel().Visible = False
        End If
        ShowBits(_dataBytes(index))
        SelectNode(index)
    End Sub

    Private Sub ShowBits(ByVal value As Byte)
        Dim boxes() As KryptonCheckBox = {_bitCheckBox0, _bitCheckBox1, _bitCheckBox2, _bitCheckBox3, _bitCheckBox4, _bitCheckBox5, _bitCheckBox6, _bitCheckBox7}
        For bit As Integer = 0 To 7
            boxes(bit).Checked = (value And (1 << bit)) <> 0
        Next
    End Sub

    ''' <summary>A byte typed or chosen in the value box: kept, marked blue and stored as the loco's level value.</summary>
    Private Sub OnValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim value As Byte = CByte(GetBaudRateBox().Value)
        If _isBusy Or value = _dataBytes(_currentAddress) Then Return
        _dataBytes(_currentAddress) = value
        _bitWritten(_currentAddress) = False
        UpdateNode(_currentAddress, Color.Blue, value)
        TrySetLevelValue(_currentAddress, value)
        ShowBits(value)
        UpdateStatusText()
    End Sub

    ''' <summary>Bytes 1 to 5 (and 6 to 8 where the decoder has them) as one line each.</summary>
    Private Sub UpdateStatusText()
        Dim first As String = String.Empty
        For i As Integer = 1 To 5
            first &= CStr(_dataBytes(i)) & " "
        Next
        legacySxLabel.Text = first.Trim()
        If _activeCount > 5 Then
            legacySxLabelExt.Text = CStr(_dataBytes(6)) & " " & CStr(_dataBytes(7)) & " " & CStr(_dataBytes(8))
            legacySxLabelExt.Visible = True
        Else
            legacySxLabelExt.Visible = False
        End If
    End Sub

    Private Sub LockControls()
        _isBusy = True
        GetNodeTree().Enabled = False
        GetBaudRateBox().Enabled = False
        _paramButtonPanel.Enabled = False
        GetTopPanel().Enabled = False
        GetDetailPanel().Enabled = False
        GetProgressBar().Value = 0
        GetWarningLabel().Visible = True
    End Sub

    Private Sub UnlockControls()
        GetNodeTree().Enabled = True
        GetBaudRateBox().Enabled = True
        _paramButtonPanel.Enabled = True
        GetTopPanel().Enabled = True
        GetDetailPanel().Enabled = True
        GetWarningLabel().Visible = False
        _isBusy = False
    End Sub

    ''' <summary>Reads bytes 1 to 8 from the decoder.</summary>
    Private Sub OnReadClicked(ByVal sender As Object, ByVal e As EventArgs)
        LockControls()
        _readWorker.RunWorkerAsync()
    End Sub

    ''' <summary>Writes the bytes that OnSaveClicked put into the configuration.</summary>
    Private Sub WorkerWriteDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        worker.ReportProgress(50, StringResources.LookupString(1433202835))
        e.Result = _configLoader.Exchange(_config, 1)
        worker.ReportProgress(100, StringResources.LookupString(1433203069))
    End Sub
#End Region

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._belrebexDataDataSet = New SYNOLIA.BELREBEXDataDataSet()
        Me._locoDecoderAdapter = New LocoDecoderAdapter()
        Me.locoValueAdapter = New LocoValueAdapter()
        Me.opmodeNamesAdapter = New DataAdapterHost()
        Me._manufacturersBindingSource = New BindingSource(Me._components)
        Me._decoderTableBindingSource = New BindingSource(Me._components)
        Me._paramGroupsBindingSource = New BindingSource(Me._components)
        Me._paramDisplayTypesBindingSource = New BindingSource(Me._components)
        Me._paramCommonNamesBindingSource = New BindingSource(Me._components)
        Me._paramTableBindingSource = New BindingSource(Me._components)
        Me._paramBitTableBindingSource = New BindingSource(Me._components)
        Me._fkParamTableParamBitTableBindingSource = New BindingSource(Me._components)
        Me._locoDecoderBindingSource = New BindingSource(Me._components)
        Me.locoValueBindingSource = New BindingSource(Me._components)
        Me.opmodeNamesBindingSource = New BindingSource(Me._components)
        Me._locoDecoderBindingSource.DataSource = Me._belrebexDataDataSet
        Me._locoDecoderBindingSource.DataMember = Me._belrebexDataDataSet.LocoDecoder.TableName
        Me.locoValueBindingSource.DataSource = Me._belrebexDataDataSet
        Me.locoValueBindingSource.DataMember = "LocoValue"
        Me.opmodeNamesBindingSource.DataSource = Me._belrebexDataDataSet
        Me.opmodeNamesBindingSource.DataMember = "OPMODENames"

        ' read and write workers
        Me._readWorker = New System.ComponentModel.BackgroundWorker()
        Me._writeWorker = New System.ComponentModel.BackgroundWorker()
        Me._readWorker.WorkerReportsProgress = True
        Me._writeWorker.WorkerReportsProgress = True
        AddHandler Me._readWorker.DoWork, AddressOf WorkerDoWork
        AddHandler Me._readWorker.ProgressChanged, AddressOf WorkerProgressChanged
        AddHandler Me._readWorker.RunWorkerCompleted, AddressOf WorkerCompleted
        AddHandler Me._writeWorker.DoWork, AddressOf WorkerWriteDoWork
        AddHandler Me._writeWorker.ProgressChanged, AddressOf WorkerProgressChanged
        AddHandler Me._writeWorker.RunWorkerCompleted, AddressOf WorkerCompleted

        ' header: title, decoder, address, mode, bytes summary, cab, toggle, manual
        Me._titleLabel = New KryptonLabel()
        Me.typeLabel = New KryptonLabel()
        Me.manufacturerLabel = New KryptonLabel()
        Me.kryptonLabel6 = New KryptonLabel()
        Me.addressLabel = New KryptonLabel()
        Me.kryptonLabel7 = New KryptonLabel()
        Me.opmodeLabel = New KryptonLabel()
        Me.legacySxLabel = New Label()
        Me.legacySxLabelExt = New Label()
        Me.legacySxLabelExtDesc = New KryptonLabel()
        Me.locoSelector = New DashboardPanel()
        Me.powerButton = New KryptonButton()
        Me.showManualButton = New KryptonButton()
        Dim header As New KryptonPanel()
        header.Dock = DockStyle.Top
        header.Height = 96
        Me._titleLabel.SetBounds(8, 4, 300, 20)
        Me._titleLabel.Name = "_titleLabel"
        Me.manufacturerLabel.SetBounds(8, 26, 160, 20)
        Me.manufacturerLabel.Name = "manufacturerLabel"
        Me.typeLabel.SetBounds(172, 26, 200, 20)
        Me.typeLabel.Name = "typeLabel"
        Me.kryptonLabel6.SetBounds(8, 48, 70, 20)
        Me.kryptonLabel6.Name = "kryptonLabel6"
        Me.kryptonLabel6.Text = "Address"
        Me.addressLabel.SetBounds(80, 48, 60, 20)
        Me.addressLabel.Name = "addressLabel"
        Me.kryptonLabel7.SetBounds(144, 48, 70, 20)
        Me.kryptonLabel7.Name = "kryptonLabel7"
        Me.kryptonLabel7.Text = "Mode"
        Me.opmodeLabel.SetBounds(216, 48, 120, 20)
        Me.opmodeLabel.Name = "opmodeLabel"
        Me.legacySxLabelExtDesc.SetBounds(8, 70, 70, 20)
        Me.legacySxLabelExtDesc.Name = "legacySxLabelExtDesc"
        Me.legacySxLabelExtDesc.Text = "Bytes"
        Me.legacySxLabel.SetBounds(80, 72, 150, 18)
        Me.legacySxLabel.Name = "legacySxLabel"
        Me.legacySxLabelExt.SetBounds(232, 72, 100, 18)
        Me.legacySxLabelExt.Name = "legacySxLabelExt"
        Me.powerButton.SetBounds(340, 68, 80, 24)
        Me.powerButton.Name = "powerButton"
        Me.showManualButton.SetBounds(424, 68, 80, 24)
        Me.showManualButton.Name = "showManualButton"
        Me.showManualButton.Text = "Manual"
        Me.showManualButton.Visible = False
        Me.locoSelector.SetBounds(510, 0, 300, 96)
        Me.locoSelector.Name = "locoSelector"
        header.Controls.AddRange(New Control() {Me._titleLabel, Me.manufacturerLabel, Me.typeLabel, Me.kryptonLabel6, Me.addressLabel, Me.kryptonLabel7, Me.opmodeLabel, Me.legacySxLabelExtDesc, Me.legacySxLabel, Me.legacySxLabelExt, Me.powerButton, Me.showManualButton, Me.locoSelector})

        ' left: the byte tree
        Me._paramTreeView = New KryptonTreeView()
        Me._ascendentRadioButton = New KryptonRadioButton()
        Me._categoryRadioButton = New KryptonRadioButton()
        Dim treePanel As New KryptonPanel()
        treePanel.Dock = DockStyle.Left
        treePanel.Width = 260
        Me._paramTreeView.SetBounds(4, 4, 252, 330)
        Me._paramTreeView.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me._paramTreeView.HideSelection = False
        Me._paramTreeView.Name = "_paramTreeView"
        Me._ascendentRadioButton.SetBounds(4, 340, 110, 22)
        Me._ascendentRadioButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me._ascendentRadioButton.Name = "_ascendentRadioButton"
        Me._ascendentRadioButton.Text = "By number"
        Me._ascendentRadioButton.Checked = True
        Me._categoryRadioButton.SetBounds(118, 340, 110, 22)
        Me._categoryRadioButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me._categoryRadioButton.Name = "_categoryRadioButton"
        Me._categoryRadioButton.Text = "By group"
        treePanel.Controls.AddRange(New Control() {Me._paramTreeView, Me._ascendentRadioButton, Me._categoryRadioButton})

        ' right: the byte, its bits or presets, buttons, progress
        Dim body As New KryptonPanel()
        body.Dock = DockStyle.Fill
        Me._paramNameLabel = New KryptonLabel()
        Me._paramValueNumericUpDown = New KryptonNumericUpDown()
        Me._descriptionTextBox = New KryptonTextBox()
        Me._paramNameLabel.SetBounds(8, 8, 380, 20)
        Me._paramNameLabel.Name = "_paramNameLabel"
        Me._paramValueNumericUpDown.SetBounds(8, 32, 70, 22)
        Me._paramValueNumericUpDown.Maximum = 255
        Me._paramValueNumericUpDown.Name = "_paramValueNumericUpDown"
        Me._bitPanel = New KryptonPanel()
        Me._bitPanel.SetBounds(8, 60, 460, 216)
        Me._bitPanel.Name = "_bitPanel"
        Me._bitPanel.Visible = False
        Me._bitCheckBox0 = New KryptonCheckBox()
        Me._bitCheckBox1 = New KryptonCheckBox()
        Me._bitCheckBox2 = New KryptonCheckBox()
        Me._bitCheckBox3 = New KryptonCheckBox()
        Me._bitCheckBox4 = New KryptonCheckBox()
        Me._bitCheckBox5 = New KryptonCheckBox()
        Me._bitCheckBox6 = New KryptonCheckBox()
        Me._bitCheckBox7 = New KryptonCheckBox()
        Me._bitNoLabel0 = New KryptonLabel()
        Me._bitNoLabel1 = New KryptonLabel()
        Me._bitNoLabel2 = New KryptonLabel()
        Me._bitNoLabel3 = New KryptonLabel()
        Me._bitNoLabel4 = New KryptonLabel()
        Me._bitNoLabel5 = New KryptonLabel()
        Me._bitNoLabel6 = New KryptonLabel()
        Me._bitNoLabel7 = New KryptonLabel()
        Me._bitLabel0 = New KryptonLabel()
        Me._bitLabel1 = New KryptonLabel()
        Me._bitLabel2 = New KryptonLabel()
        Me._bitLabel3 = New KryptonLabel()
        Me._bitLabel4 = New KryptonLabel()
        Me._bitLabel5 = New KryptonLabel()
        Me._bitLabel6 = New KryptonLabel()
        Me._bitLabel7 = New KryptonLabel()
        Dim bitBoxes() As KryptonCheckBox = {Me._bitCheckBox0, Me._bitCheckBox1, Me._bitCheckBox2, Me._bitCheckBox3, Me._bitCheckBox4, Me._bitCheckBox5, Me._bitCheckBox6, Me._bitCheckBox7}
        Dim bitNumbers() As KryptonLabel = {Me._bitNoLabel0, Me._bitNoLabel1, Me._bitNoLabel2, Me._bitNoLabel3, Me._bitNoLabel4, Me._bitNoLabel5, Me._bitNoLabel6, Me._bitNoLabel7}
        Dim bitNames() As KryptonLabel = {Me._bitLabel0, Me._bitLabel1, Me._bitLabel2, Me._bitLabel3, Me._bitLabel4, Me._bitLabel5, Me._bitLabel6, Me._bitLabel7}
        For bit As Integer = 0 To 7
            Dim top As Integer = 4 + (7 - bit) * 26
            bitBoxes(bit).Name = "_bitCheckBox" & CStr(bit)
            bitBoxes(bit).Enabled = False
            bitBoxes(bit).SetBounds(8, top, 22, 22)
            bitNumbers(bit).Name = "_bitNoLabel" & CStr(bit)
            bitNumbers(bit).Text = "Bit " & CStr(bit)
            bitNumbers(bit).SetBounds(34, top, 50, 20)
            bitNames(bit).Name = "_bitLabel" & CStr(bit)
            bitNames(bit).SetBounds(88, top, 360, 20)
            Me._bitPanel.Controls.AddRange(New Control() {bitBoxes(bit), bitNumbers(bit), bitNames(bit)})
        Next
        Me.activationPanel = New KryptonPanel()
        Me.activationPanel.SetBounds(8, 60, 460, 216)
        Me.activationPanel.Name = "activationPanel"
        Me.activationPanel.Visible = False
        Me.kryptonRadioButton1 = New KryptonRadioButton()
        Me.kryptonRadioButton2 = New KryptonRadioButton()
        Me.kryptonRadioButton3 = New KryptonRadioButton()
        Me.kryptonRadioButton4 = New KryptonRadioButton()
        Me.kryptonRadioButton5 = New KryptonRadioButton()
        Me.kryptonRadioButton6 = New KryptonRadioButton()
        Me.kryptonRadioButton7 = New KryptonRadioButton()
        Me.kryptonRadioButton8 = New KryptonRadioButton()
        ' preset values: first 6, second 5, third 4, fourth 7, fifth 3, sixth 2, seventh 1, eighth 0
        Dim presets() As KryptonRadioButton = {Me.kryptonRadioButton1, Me.kryptonRadioButton2, Me.kryptonRadioButton3, Me.kryptonRadioButton4, Me.kryptonRadioButton5, Me.kryptonRadioButton6, Me.kryptonRadioButton7, Me.kryptonRadioButton8}
        Dim presetValues() As String = {"6", "5", "4", "7", "3", "2", "1", "0"}
        For i As Integer = 0 To 7
            presets(i).Name = "kryptonRadioButton" & CStr(i + 1)
            presets(i).Text = presetValues(i)
            presets(i).SetBounds(8, 4 + i * 26, 120, 22)
            Me.activationPanel.Controls.Add(presets(i))
        Next
        AddHandler Me.kryptonRadioButton1.CheckedChanged, AddressOf OnPreset6Clicked
        AddHandler Me.kryptonRadioButton2.CheckedChanged, AddressOf OnPreset5Clicked
        AddHandler Me.kryptonRadioButton3.CheckedChanged, AddressOf OnPreset4Clicked
        AddHandler Me.kryptonRadioButton4.CheckedChanged, AddressOf OnPreset7Clicked
        AddHandler Me.kryptonRadioButton5.CheckedChanged, AddressOf OnPreset3Clicked
        AddHandler Me.kryptonRadioButton6.CheckedChanged, AddressOf OnPreset2Clicked
        AddHandler Me.kryptonRadioButton7.CheckedChanged, AddressOf OnPreset1Clicked
        AddHandler Me.kryptonRadioButton8.CheckedChanged, AddressOf OnPreset0Clicked
        Me._descriptionTextBox.SetBounds(8, 282, 460, 60)
        Me._descriptionTextBox.Multiline = True
        Me._descriptionTextBox.ReadOnly = True
        Me._descriptionTextBox.Name = "_descriptionTextBox"

        Me._paramButtonPanel = New KryptonPanel()
        Me._readAllButton = New KryptonButton()
        Me._writeAllButton = New KryptonButton()
        Me._decoderResetButton = New KryptonButton()
        Me._reloadButton = New KryptonButton()
        Me._paramButtonPanel.SetBounds(8, 348, 460, 34)
        Me._paramButtonPanel.Name = "_paramButtonPanel"
        Dim buttons() As KryptonButton = {Me._readAllButton, Me._writeAllButton, Me._decoderResetButton, Me._reloadButton}
        Dim buttonNames() As String = {"_readAllButton", "_writeAllButton", "_decoderResetButton", "_reloadButton"}
        Dim buttonTexts() As String = {"Read", "Save", "Defaults", "Refresh"}
        For i As Integer = 0 To 3
            buttons(i).Name = buttonNames(i)
            buttons(i).Text = buttonTexts(i)
            buttons(i).SetBounds(4 + i * 112, 4, 108, 26)
            Me._paramButtonPanel.Controls.Add(buttons(i))
        Next
        Me._progProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me._progStatusPercentLabel = New KryptonLabel()
        Me._progStatusTextLabel = New KryptonLabel()
        Me._progProgressBar.SetBounds(8, 388, 360, 18)
        Me._progProgressBar.Name = "_progProgressBar"
        Me._progStatusPercentLabel.SetBounds(372, 388, 96, 20)
        Me._progStatusPercentLabel.Name = "_progStatusPercentLabel"
        Me._progStatusPercentLabel.Visible = False
        Me._progStatusTextLabel.SetBounds(8, 410, 460, 20)
        Me._progStatusTextLabel.Name = "_progStatusTextLabel"
        body.Controls.AddRange(New Control() {Me._paramNameLabel, Me._paramValueNumericUpDown, Me._bitPanel, Me.activationPanel, Me._descriptionTextBox, Me._paramButtonPanel, Me._progProgressBar, Me._progStatusPercentLabel, Me._progStatusTextLabel})

        ' handlers
        AddHandler Me._paramTreeView.AfterSelect, AddressOf OnTreeNodeSelected
        AddHandler Me._categoryRadioButton.CheckedChanged, AddressOf OnRefreshClicked
        AddHandler Me._readAllButton.Click, AddressOf OnReadClicked
        AddHandler Me._writeAllButton.Click, AddressOf OnSaveClicked
        AddHandler Me._decoderResetButton.Click, AddressOf OnRestoreDefaultsClicked
        AddHandler Me._reloadButton.Click, AddressOf OnRefreshClicked
        AddHandler Me.powerButton.Click, AddressOf OnToggleClicked
        AddHandler Me.showManualButton.Click, AddressOf OnHelpClicked

        Me.Controls.Add(body)
        Me.Controls.Add(treePanel)
        Me.Controls.Add(header)
        Me.Name = "ChannelConfigPanel"
        Me.Size = New Size(800, 540)
    End Sub

End Class
