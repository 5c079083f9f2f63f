' Edits one byte per numbered entry and shows it three ways: as a numeric up-down value, as eight
' bit check boxes on the main panel, or as eight preset radio buttons on the footer panel.
' LoadRecord looks up the selected index in the entry binding source, sets the numeric's range and
' editability, picks which panel to show, fills the column labels from a second binding source and
' selects the matching tree node. Check boxes and radio buttons both write the numeric's Value.
' OnValueChanged then stores the byte in _bitValues and mirrors it back into the other controls,
' and _isBusy2 suppresses that handler during programmatic updates. Device reads and writes run on
' background workers: the click handlers call BeginBusy and fill _configData, the DoWork handlers
' call _configStore, and the completed handlers copy bytes back, colour tree nodes and call
' EndBusy. Bytes 6 to 8 take part only when _channelCount exceeds 5.
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class BitFlagEditor
    Inherits UserControl

#Region "Variables"

    '-- Storage --

    '-- Settings from the device that have been read --

    '-- Select --

    '-- Status --

    Private _numericEditable As Boolean = True

    '-- Misc --

#End Region

#Region "Method"

    ''' <summary>
    ''' Makes e_NewChannel the current entry and loads it into every control. If no row is found, it
    ''' falls back to an editable 0..255 range with both panels hidden.
    ''' </summary>
    Private Sub LoadRecord(ByVal e_NewChannel As Integer)
        Dim m_ret As Integer
        Dim m_Min As Integer
        Dim m_Max As Integer
        Dim str_NR As String
        Dim m_Rec_Type As Integer
        Dim m_IsInput As Boolean
        Dim dtable_name As String
        Dim cg_ctrl() As Control
        Dim label_cfg As KryptonLabel


        '-- Save new channel --
        _currentBitIndex = e_NewChannel

        ' Both panels are hidden first, so they stay hidden if the row is missing or its panel
        ' field matches neither case below.
        GetMainPanel().Visible = False
        GetFooterPanel().Visible = False

        '-- Load in BindingSource the datas --

        Try
            ' BindingSource.Find throws NotSupportedException when the underlying list cannot
            ' search. That case is mapped to -1 and handled like a missing row.
            m_ret = GetEntryBindingSource().Find(_groupPropertyDescriptors(StringResources.LookupString(1433156492)), _currentBitIndex)
        Catch eex As NotSupportedException
            m_ret = -1

        End Try

        If (m_ret >= 0) Then

            ' Setting Position makes Current the found row, which every Current read below depends
            ' on.
            Me.GetEntryBindingSource().Position = m_ret

            Me.GetCountLabel().Text = GetEntryBindingSource().Current(StringResources.LookupString(1433157017))

            dtable_name = GetEntryBindingSource().Current(StringResources.LookupString(1433157175))

            _isBusy2 = True

            m_Min = GetEntryBindingSource().Current(StringResources.LookupString(1433147260))
            m_Max = GetEntryBindingSource().Current(StringResources.LookupString(1433147208))

            m_Rec_Type = GetEntryBindingSource().Current(StringResources.LookupString(1433147220))

            _isBusy2 = False

            m_IsInput = GetEntryBindingSource().Current(StringResources.LookupString(1433157240))

            ' Input entries make the numeric read-only. EndBusy later restores Enabled from this
            ' field rather than forcing True, so the lock survives a read or write.
            _numericEditable = Not m_IsInput
            GetPageNumeric().Enabled = _numericEditable

            '-- Show the good panel --

            Select Case GetEntryBindingSource().Current(StringResources.LookupString(1433157166))


                ' The panel choice compares the row's field against two looked-up strings. Any
                ' other value leaves both panels hidden from the start of the method.
                Case StringResources.LookupString(1433181376)

                    GetMainPanel().Visible = True
                    GetFooterPanel().Visible = False

                Case StringResources.LookupString(1433202903)

                    GetMainPanel().Visible = False
                    GetFooterPanel().Visible = True

            End Select


        Else
            ' No matching row: the range becomes a full byte, 0 to 255, with type 0 and an empty
            ' table name.
            Me.GetCountLabel().Text = String.Empty

            dtable_name = String.Empty
            m_Min = 0
            m_Max = 255
            m_Rec_Type = 0

            _numericEditable = True
            GetPageNumeric().Enabled = True

            GetMainPanel().Visible = False
            GetFooterPanel().Visible = False

        End If


        ' NumericUpDown clamps Value when Minimum or Maximum moves past it and raises
        ' ValueChanged. The _isBusy2 guard makes OnValueChanged ignore that clamp instead of
        ' storing it as an edit.
        _isBusy2 = True
        Me.GetPageNumeric().Minimum = m_Min
        Me.GetPageNumeric().Maximum = m_Max
        _isBusy2 = False

        '-- Load the global configuration --
        str_NR = StringResources.LookupString(1433181394) & m_Min & StringResources.LookupString(1433181346) & m_Max & StringResources.LookupString(1433181360) & m_Rec_Type

        ' str_NR joins the minimum, maximum, type and table name with looked-up separators. It is
        ' shown in the input text box at the end of the method.
        str_NR = str_NR & StringResources.LookupString(1433181337) & dtable_name

        ' The stored byte must lie within the range just set, or NumericUpDown throws
        ' ArgumentOutOfRangeException. This assignment runs OnValueChanged, which refreshes the
        ' check boxes and radios. Because the value equals the stored byte, the node is not marked
        ' blue.
        Me.GetPageNumeric().Value = _bitValues(_currentBitIndex)

        '-- And now, the columns --

        For num_chn As Integer = 0 To 7

            ' Looks up a control named by a prefix plus the column index among direct children
            ' only (searchAllChildren is False). Each index 0 to 7 needs such a KryptonLabel,
            ' because the first match is used without a length check.
            cg_ctrl = Me.GetMainPanel().Controls.Find(StringResources.LookupString(1433179521) & num_chn, False)

            label_cfg = cg_ctrl(0)

            Try
                ' Same Find-or-minus-one pattern as above, against the count binding source, keyed
                ' by column index. A missing row blanks the label.
                m_ret = GetCountBindingSource().Find(_chapterProperties(StringResources.LookupString(1433156718)), num_chn)
            Catch eex As NotSupportedException
                m_ret = -1

            End Try

            If (m_ret >= 0) Then

                Me.GetCountBindingSource().Position = m_ret

                label_cfg.Text = GetCountBindingSource().Current(StringResources.LookupString(1433156733))

            Else
                label_cfg.Text = String.Empty

            End If

        Next


        Me.GetInputTextBox().Text = str_NR

        ' Keeps the tree selection on the entry that was just loaded.
        SelectNode(_currentBitIndex)

    End Sub

    ''' <summary>
    ''' Selects the tree node whose Name key is the prefix plus _dev, searching all levels. If no
    ''' node matches, the current selection is left unchanged.
    ''' </summary>
    Private Sub SelectNode(ByVal _dev As Integer)

        Dim found_nd() As TreeNode = Me.GetPageTree().Nodes.Find(StringResources.LookupString(1433202923) & _dev, True)
        Dim dev_nd As TreeNode

        If (found_nd.Length > 0) Then
            dev_nd = found_nd(0)
        Else
            dev_nd = Nothing
        End If

        If (dev_nd IsNot Nothing) Then
            Me.GetPageTree().SelectedNode = dev_nd
        End If

    End Sub

    ''' <summary>
    ''' Locks all editing controls and resets progress before a background read or write.
    ''' OnReadCompleted and OnWriteCompleted undo this through EndBusy.
    ''' </summary>
    Private Sub BeginBusy()

        _isBusy = True

        Me.GetPageNumeric().Enabled = False

        Me.GetPageTree().Enabled = False
        Me.GetSidePanel().Enabled = False

        Me.GetInputTextBox().Enabled = False
        Me.GetMainPanel().Enabled = False
        Me.GetFooterPanel().Enabled = False

        Me.GetProgressBar().Value = 0

        Me.GetProgressLabel().Text = StringResources.LookupString(1433166596)

        Me.GetProgressLabel().Visible = True


    End Sub

    ''' <summary>
    ''' Re-enables the controls that BeginBusy disabled. The numeric follows _numericEditable, so an
    ''' input entry stays locked. The progress bar value is not reset here.
    ''' </summary>
    Private Sub EndBusy()

        Me.GetPageTree().Enabled = True
        Me.GetSidePanel().Enabled = True

        Me.GetInputTextBox().Enabled = True
        Me.GetMainPanel().Enabled = True
        Me.GetFooterPanel().Enabled = True

        Me.GetProgressLabel().Visible = False

        Me.GetPageNumeric().Enabled = _numericEditable

        _isBusy = False

    End Sub

    ''' <summary>
    ''' True between BeginBusy and EndBusy, that is, while a device read or write is running.
    ''' </summary>
    Public Function IsBusy() As Boolean
        Return _isBusy
    End Function

    ''' <summary>
    ''' Depth-first, pre-order search. Each node's Tag is tested before its children, so the first
    ''' match in display order wins, and Nothing is returned if none matches.
    ''' </summary>
    Private Function FindNodeInCollection(ByVal nodes As TreeNodeCollection, ByVal tag As String) As TreeNode

        For Each tmpNode As TreeNode In nodes

            If tmpNode.Tag = tag Then
                Return tmpNode
            End If

            Dim foundNode As TreeNode = FindNodeInCollection(tmpNode.Nodes, tag)
            If foundNode IsNot Nothing Then
                Return foundNode
            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Same search as FindNodeInCollection, but it starts at the children of root, so root's own
    ''' Tag is never compared.
    ''' </summary>
    Private Function FindNodeInTree(ByVal root As TreeNode, ByVal tag As String) As TreeNode

        For Each tmpNode As TreeNode In root.Nodes

            If tmpNode.Tag = tag Then
                Return tmpNode
            End If

            Dim foundNode As TreeNode = FindNodeInTree(tmpNode, tag)
            If foundNode IsNot Nothing Then
                Return foundNode
            End If

        Next

        Return Nothing

    End Function

#End Region

#Region "Events Code"

    ''' <summary>
    ''' Central handler that every edit path reaches through the numeric's Value. It stores the byte
    ''' and then mirrors it into the check boxes and the radio buttons.
    ''' </summary>
    Private Sub OnValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim nVal As Integer

        ' Programmatic range changes and LoadRecord's reads set _isBusy2 so they are not treated
        ' as edits.
        If (_isBusy2) Then

            Return

        End If

        ' Convert.ToByte rounds the Decimal Value and needs it within 0..255.
        nVal = Convert.ToByte(Me.GetPageNumeric().Value)
        '-- New object source --

        If (Not _isBusy And Not nVal = CType(_bitValues(_currentBitIndex), Integer)) Then

            ' A user edit that differs from the stored byte colours the entry's node blue. Changes
            ' made while a read or write is busy, such as OnReadCompleted loading device values,
            ' are not marked.
            _bitColors(_currentBitIndex) = Color.Blue

            UpdateNodeColor(_currentBitIndex, _bitColors(_currentBitIndex), nVal)
        End If

        ' The byte is stored before the check boxes are synced. Each bit handler recomputes from
        ' _bitValues, so for nVal 5 the bit 0 handler gets 5 Or 1 = 5, the numeric does not
        ' change, and no loop starts.
        _bitValues(_currentBitIndex) = CType(nVal, Byte)

        UpdateStatusText()
        '-- For the bitFlag --

        _isBusy2 = True

        GetReadOnlyCheck().Checked = ((nVal And &H1) <> 0)

        GetBit1Check().Checked = ((nVal And &H2) <> 0)

        GetCaseCheck().Checked = ((nVal And &H4) <> 0)

        GetSearchCheck().Checked = ((nVal And &H8) <> 0)

        GetWrapCheck().Checked = ((nVal And &H10) <> 0)

        GetBit5Check().Checked = ((nVal And &H20) <> 0)

        GetVisibleCheck().Checked = ((nVal And &H40) <> 0)

        GetEnableCheck().Checked = ((nVal And &H80) <> 0)

        _isBusy2 = False

        '-- For the choices --
        If (Me.GetFooterPanel().Visible) Then
            ' Values 0..7 select one preset; note that 4 maps to RadioButton7 and 6 to
            ' RadioButton5. Values above 7 leave the radio buttons as they were.
            Select Case nVal

                Case 0
                    GetRadioButton1().Checked = True

                Case 1
                    GetRadioButton2().Checked = True

                Case 2
                    GetRadioButton3().Checked = True

                Case 3
                    GetRadioButton4().Checked = True

                Case 4
                    GetRadioButton7().Checked = True

                Case 5
                    GetRadioButton6().Checked = True

                Case 6
                    GetRadioButton5().Checked = True

                Case 7
                    GetRadioButton8().Checked = True

                Case Else

            End Select

        End If

        _bitValues(_currentBitIndex) = CType(nVal, Byte)

        Me.GetPageNumeric().Value = CType(nVal, Integer)

    End Sub

    ''' <summary>
    ''' Sets or clears bit 0 of the stored byte and pushes the result through the numeric, which
    ''' stores it and resyncs everything. For example, stored 6 when checked becomes 7, and 7 And
    ''' &amp;HFE becomes 6 again when unchecked. It does nothing while the main panel is hidden.
    ''' </summary>
    Private Sub OnBit0CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetReadOnlyCheck().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H1
            Else
                nVal = _bitValues(_currentBitIndex) And &HFE
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as bit 0 for bit 1: set with &amp;H2, clear with &amp;HFD.
    ''' </summary>
    Private Sub OnBit1CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetBit1Check().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H2
            Else
                nVal = _bitValues(_currentBitIndex) And &HFD
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for bit 2: set with &amp;H4, clear with &amp;HFB.
    ''' </summary>
    Private Sub OnBit2CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetCaseCheck().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H4
            Else
                nVal = _bitValues(_currentBitIndex) And &HFB
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for bit 3: set with &amp;H8, clear with &amp;HF7.
    ''' </summary>
    Private Sub OnBit3CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetSearchCheck().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H8
            Else
                nVal = _bitValues(_currentBitIndex) And &HF7
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for bit 4: set with &amp;H10, clear with &amp;HEF.
    ''' </summary>
    Private Sub OnBit4CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetWrapCheck().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H10
            Else
                nVal = _bitValues(_currentBitIndex) And &HEF
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for bit 5: set with &amp;H20, clear with &amp;HDF.
    ''' </summary>
    Private Sub OnBit5CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetBit5Check().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H20
            Else
                nVal = _bitValues(_currentBitIndex) And &HDF
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Same pattern for bit 6: set with &amp;H40, clear with &amp;HBF.
    ''' </summary>
    Private Sub OnBit6CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetVisibleCheck().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H40
            Else
                nVal = _bitValues(_currentBitIndex) And &HBF
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Same pattern for bit 7: set with &amp;H80, clear with &amp;H7F. For example, stored 200
    ''' unchecked gives 200 And 127 = 72.
    ''' </summary>
    Private Sub OnBit7CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        '--- Build the int ---
        Dim nVal As Byte

        If (Me.GetMainPanel().Visible) Then

            If (Me.GetEnableCheck().Checked) Then
                nVal = _bitValues(_currentBitIndex) Or &H80
            Else
                nVal = _bitValues(_currentBitIndex) And &H7F
            End If

            '-- Update the device --
            Me.GetPageNumeric().Value = CType(nVal, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. ReadData's Boolean becomes e.Result for OnReadCompleted.
    ''' </summary>
    Private Sub OnReadDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        e.Result = ReadData(worker)

    End Sub


    ''' <summary>
    ''' Raised on the UI thread from ReadData's ReportProgress calls. It shows the percentage and
    ''' the message passed as UserState.
    ''' </summary>
    Private Sub OnReadProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        Me.GetProgressBar().Value = e.ProgressPercentage
        Me.GetProgressLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        Me.GetTargetLabel().Text = e.UserState.ToString()

    End Sub

    ''' <summary>
    ''' On success, copies bytes 1 to 5 (and 6 to 8 if present) from _configData into _bitValues,
    ''' colours their nodes green and sets their _bitChanged flags. On failure, colours every entry
    ''' red.
    ''' </summary>
    Private Sub OnReadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Dim i_FieldType As Integer
        Dim color_field As System.Drawing.Color

        If (e.Result = True) Then

            color_field = System.Drawing.Color.Green

            _bitValues(1) = Me._configData.ConfigByte1
            _bitValues(2) = Me._configData.ConfigByte2
            _bitValues(3) = Me._configData.ConfigByte3
            _bitValues(4) = Me._configData.ConfigByte4
            _bitValues(5) = Me._configData.ConfigByte5

            For i_FieldType = 1 To 5

                UpdateNodeColor(i_FieldType, color_field, _bitValues(i_FieldType))

                Me._bitChanged(i_FieldType) = True

            Next

            '-- Special :-) --

            If (_channelCount > 5) Then

                ' OnReadButtonClick set HasExtendedBytes to True before the read. If it is False
                ' now, entries 6 to 8 are shown red with value -1 instead of being loaded.
                If Not (Me._configData.HasExtendedBytes) Then
                    color_field = System.Drawing.Color.Red

                    For i_FieldType = 6 To 8

                        UpdateNodeColor(i_FieldType, color_field, -1)

                        Me._bitChanged(i_FieldType) = False

                    Next

                Else

                    _bitValues(6) = Me._configData.ConfigByte6
                    _bitValues(7) = Me._configData.ConfigByte7
                    _bitValues(8) = Me._configData.ConfigByte8

                    For i_FieldType = 6 To 8

                        UpdateNodeColor(i_FieldType, color_field, _bitValues(i_FieldType))

                        Me._bitChanged(i_FieldType) = True

                    Next

                End If

            End If


            ' Runs before EndBusy, while _isBusy is still True, so OnValueChanged refreshes the
            ' controls without marking the node blue.
            Me.GetPageNumeric().Value = CType(_bitValues(_currentBitIndex), Integer)


        Else
            'Read FAILED
            color_field = System.Drawing.Color.Red

            ' A failed read marks every entry from 1 to _channelCount red with value -1 and clears
            ' its _bitChanged flag.
            For i_FieldType = 1 To _channelCount
                UpdateNodeColor(i_FieldType, color_field, -1)

                Me._bitChanged(i_FieldType) = False

            Next

        End If

        Call EndBusy()

        '-- Update --

        Call UpdateStatusText()

        Call Me.Refresh()

    End Sub

    ''' <summary>
    ''' Reports 50% with a title, calls the store's read into _configData, then reports 100% with a
    ''' success or failure message. The store's Boolean is returned as the worker result.
    ''' </summary>
    Private Function ReadData(ByVal worker As BackgroundWorker) As Boolean

        Dim f_retval As Boolean = False

        Dim string_title, string_desc_good, string_desc_bad As String

        string_title = StringResources.LookupString(1433202852)
        string_desc_good = StringResources.LookupString(1433202828)
        string_desc_bad = StringResources.LookupString(1433181525)

        worker.ReportProgress(50, string_title)

        f_retval = Me._configStore.fi_DeviceGenReadXCfg(Me._configData, 0)

        If (f_retval) Then
            worker.ReportProgress(100, string_desc_good)
        Else
            worker.ReportProgress(100, string_desc_bad)
        End If

        Return f_retval

    End Function

    ''' <summary>
    ''' The current index is captured before LoadPageData and RebuildTree run and is then reloaded
    ''' with LoadRecord. Afterwards the progress display is cleared.
    ''' </summary>
    Private Sub OnRefreshClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim i_NewSelected As Integer = _currentBitIndex

        Call LoadPageData()
        Call RebuildTree()

        '-- Reload --

        Call LoadRecord(i_NewSelected)

        Me.GetProgressBar().Value = 0
        Me.GetProgressLabel().Visible = False
        Me.GetTargetLabel().Text = StringResources.LookupString(1433145488)

    End Sub

    ''' <summary>
    ''' Sets HasExtendedBytes from _channelCount before starting the read. OnReadCompleted checks
    ''' this flag to decide whether bytes 6 to 8 were read.
    ''' </summary>
    Private Sub OnReadButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Call BeginBusy()

        If (_channelCount > 5) Then
            Me._configData.HasExtendedBytes = True
        Else
            Me._configData.HasExtendedBytes = False
        End If

        Me.GetLoadWorker().RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Worker-thread counterpart of OnReadDoWork for writing; the result goes to OnWriteCompleted.
    ''' </summary>
    Private Sub OnWriteDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        e.Result = WriteData(worker)

    End Sub

    ''' <summary>
    ''' Same display update as OnReadProgress, driven by WriteData's reports.
    ''' </summary>
    Private Sub OnWriteProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        Me.GetProgressBar().Value = e.ProgressPercentage
        Me.GetProgressLabel().Text = e.ProgressPercentage & StringResources.LookupString(1433170933)
        Me.GetTargetLabel().Text = e.UserState.ToString()

    End Sub

    ''' <summary>
    ''' Mirrors OnReadCompleted after a write. The numeric is set both before and after copying the
    ''' bytes back, and both times happen while _isBusy is still True, before EndBusy at the end.
    ''' </summary>
    Private Sub OnWriteCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Dim i_field As Integer
        Dim color_field As System.Drawing.Color


        '-- Fix the values for the numeric --
        Me.GetPageNumeric().Value = CType(_bitValues(_currentBitIndex), Integer)

        If (e.Result = True) Then

            color_field = System.Drawing.Color.Green

            _bitValues(1) = Me._configData.ConfigByte1
            _bitValues(2) = Me._configData.ConfigByte2
            _bitValues(3) = Me._configData.ConfigByte3
            _bitValues(4) = Me._configData.ConfigByte4
            _bitValues(5) = Me._configData.ConfigByte5

            For i_field = 1 To 5

                UpdateNodeColor(i_field, color_field, _bitValues(i_field))

                Me._bitChanged(i_field) = True

            Next

            '-- Special --
            If (_channelCount > 5) Then

                If Not (Me._configData.HasExtendedBytes) Then
                    color_field = System.Drawing.Color.Red

                    For i_field = 6 To 8

                        UpdateNodeColor(i_field, color_field, -1)

                        Me._bitChanged(i_field) = False

                    Next

                Else

                    _bitValues(6) = Me._configData.ConfigByte6
                    _bitValues(7) = Me._configData.ConfigByte7
                    _bitValues(8) = Me._configData.ConfigByte8
                    For i_field = 6 To 8

                        UpdateNodeColor(i_field, color_field, _bitValues(i_field))

                        Me._bitChanged(i_field) = True

                    Next

                End If

            End If

            '-- Fix the values for the numeric --
            Me.GetPageNumeric().Value = CType(_bitValues(_currentBitIndex), Integer)

        Else

            color_field = System.Drawing.Color.Red

            For i_field = 1 To _channelCount
                UpdateNodeColor(i_field, color_field, -1)

                Me._bitChanged(i_field) = False

            Next

        End If

        '-- Update --
        Call UpdateStatusText()

        Call EndBusy()

        Call Me.Refresh()

    End Sub

    ''' <summary>
    ''' Same progress pattern as ReadData, but it calls the store's write with the bytes that
    ''' OnWriteButtonClick placed in _configData.
    ''' </summary>
    Private Function WriteData(ByVal worker As BackgroundWorker) As Boolean
        Dim f_retval As Boolean = False

        Dim string_title, string_desc_good, string_desc_bad As String

        string_title = StringResources.LookupString(1433202835)
        string_desc_good = StringResources.LookupString(1433203069)
        string_desc_bad = StringResources.LookupString(1433203014)

        worker.ReportProgress(50, string_title)

        f_retval = Me._configStore.fi_DeviceGenWriteXCfg(Me._configData, 0)

        If (f_retval) Then
            worker.ReportProgress(100, string_desc_good)
        Else
            worker.ReportProgress(100, string_desc_bad)
        End If


        Return f_retval
    End Function

    ''' <summary>
    ''' Copies the edited bytes into _configData and starts the write worker; this is the write
    ''' path's counterpart to OnReadButtonClick. When _channelCount is 5 or less, bytes 6 to 8 are
    ''' not copied and HasExtendedBytes keeps its previous value.
    ''' </summary>
    Private Sub OnWriteButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Call BeginBusy()

        Me._configData.ConfigByte1 = _bitValues(1)
        Me._configData.ConfigByte2 = _bitValues(2)
        Me._configData.ConfigByte3 = _bitValues(3)
        Me._configData.ConfigByte4 = _bitValues(4)
        Me._configData.ConfigByte5 = _bitValues(5)

        If (_channelCount > 5) Then
            Me._configData.HasExtendedBytes = True
            Me._configData.ConfigByte6 = _bitValues(6)
            Me._configData.ConfigByte7 = _bitValues(7)
            Me._configData.ConfigByte8 = _bitValues(8)

        End If


        Me.GetScanWorker().RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Rebuilds the tree and reselects the current entry; _bitValues is left as it is.
    ''' </summary>
    Private Sub OnResetClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Call RebuildTree()

        Call SelectNode(_currentBitIndex)

    End Sub


    ''' <summary>
    ''' After a Yes answer, reloads the page data, recolours every node from _bitColors and
    ''' _bitValues, restores the index captured before the reload and starts a write of those bytes.
    ''' A No answer does nothing.
    ''' </summary>
    Private Sub OnDiscardClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim d_channel As Integer

        Dim f_retChoice As MsgBoxResult = MsgBox(StringResources.LookupString(1433182023), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, StringResources.LookupString(1433172829))

        Select Case f_retChoice


            Case MsgBoxResult.Yes

                d_channel = _currentBitIndex

                Call LoadPageData()

                For num_chn As Integer = 1 To _channelCount
                    UpdateNodeColor(num_chn, _bitColors(num_chn), _bitValues(num_chn))
                Next

                _currentBitIndex = d_channel

                Me.GetPageNumeric().Value = CType(_bitValues(_currentBitIndex), Integer)

                Call UpdateStatusText()


                ' Calls the write handler directly, so BeginBusy and the background write run
                ' exactly as they do for a button click.
                Call OnWriteButtonClick(Me.GetRunButton(), New System.EventArgs)

            Case MsgBoxResult.No

        End Select
    End Sub

    ''' <summary>
    ''' Shows only the bit check boxes and labels that the current entry's maximum can reach,
    ''' working from bit 7 down. Each OR keeps lower bits visible once a higher one is. For example,
    ''' a maximum of 100 fails the test against 127 but passes the test against 63, so bits 0 to 6
    ''' show and bit 7 hides. A maximum of 0 hides all eight bits. Nothing changes if the row is
    ''' missing or the main panel is hidden.
    ''' </summary>
    Private Sub UpdateBitVisibility(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim m_retobj As Integer
        Dim bShowCheckBox As Boolean = False
        Dim bcancel_obj_chn As Integer


        Try
            m_retobj = GetEntryBindingSource().Find(_groupPropertyDescriptors(StringResources.LookupString(1433156492)), _currentBitIndex)
        Catch eex As NotSupportedException
            m_retobj = -1

        End Try

        If (m_retobj >= 0 And Me.GetMainPanel().Visible) Then

            bcancel_obj_chn = CType(Me.GetEntryBindingSource().Item(m_retobj)(StringResources.LookupString(1433147208)), Integer)

            bShowCheckBox = (bcancel_obj_chn > 127)

            Me.GetEnableCheck().Visible = bShowCheckBox
            Me.GetPathLabel().Visible = bShowCheckBox
            Me.GetHeaderLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 63)

            Me.GetVisibleCheck().Visible = bShowCheckBox
            Me.GetNotesLabel().Visible = bShowCheckBox
            Me.GetValueLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 31)

            Me.GetBit5Check().Visible = bShowCheckBox
            Me.GetSummaryLabel().Visible = bShowCheckBox
            Me.GetKeyLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 15)

            Me.GetWrapCheck().Visible = bShowCheckBox
            Me.GetTotalLabel().Visible = bShowCheckBox
            Me.GetNameLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 7)

            Me.GetSearchCheck().Visible = bShowCheckBox
            Me.GetOffsetLabel().Visible = bShowCheckBox
            Me.GetTypeLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 3)

            Me.GetCaseCheck().Visible = bShowCheckBox
            Me.GetLimitLabel().Visible = bShowCheckBox
            Me.GetStatusLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 1)

            Me.GetBit1Check().Visible = bShowCheckBox
            Me.GetDetailLabel().Visible = bShowCheckBox
            Me.GetRangeLabel().Visible = bShowCheckBox

            bShowCheckBox = bShowCheckBox Or (bcancel_obj_chn > 0)

            Me.GetReadOnlyCheck().Visible = bShowCheckBox
            Me.GetHintLabel().Visible = bShowCheckBox
            Me.GetSizeLabel().Visible = bShowCheckBox


        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set, so only
    ''' the newly checked button writes its preset. The write goes through the numeric and
    ''' OnValueChanged. It is ignored while the footer panel is hidden.
    ''' </summary>
    Private Sub OnPreset0Checked(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton1().Checked) Then
            b_value = 0

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Preset 1 comes from RadioButton2, matching the mapping in OnValueChanged.
    ''' </summary>
    Private Sub OnPreset1Checked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton2().Checked) Then
            b_value = 1

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    Private Sub OnPreset2Checked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton3().Checked) Then
            b_value = 2

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    Private Sub OnPreset3Checked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton4().Checked) Then
            b_value = 3

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Preset 7 comes from RadioButton8.
    ''' </summary>
    Private Sub OnPreset7Checked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton8().Checked) Then
            b_value = 7

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Preset 4 comes from RadioButton7, not RadioButton5, matching case 4 in OnValueChanged.
    ''' </summary>
    Private Sub OnPreset4Checked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton7().Checked) Then
            b_value = 4

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    Private Sub OnPreset5Checked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton6().Checked) Then
            b_value = 5

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Preset 6 comes from RadioButton5, matching case 6 in OnValueChanged.
    ''' </summary>
    Private Sub OnPreset6Checked(ByVal sender As Object, ByVal e As EventArgs)

        Dim b_value As Byte

        If (Me.GetFooterPanel().Visible And Me.GetRadioButton5().Checked) Then
            b_value = 6

            Me.GetPageNumeric().Value = CType(b_value, Integer)

        End If

    End Sub


#End Region


End Class
