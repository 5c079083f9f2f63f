Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' The layout of the CV programmer (none of the pieces held it), the names the logic pieces
''' reach the declared controls by, and what the loco record calls it by.
''' </summary>
Partial Public NotInheritable Class CvProgrammerControl

#Region "names"
    Private ReadOnly Property GroupsCheckBox As KryptonRadioButton
        Get
            Return CategoryRadioButton
        End Get
    End Property
    Private ReadOnly Property ButtonPanel As KryptonPanel
        Get
            Return ParamButtonPanel
        End Get
    End Property
    Private ReadOnly Property Bit3CheckBox As KryptonCheckBox
        Get
            Return VerifyCheckBox
        End Get
    End Property
    Private ReadOnly Property SignCheckBox As KryptonCheckBox
        Get
            Return VerifyCheckBox
        End Get
    End Property
    Private ReadOnly Property StatusLabel As KryptonLabel
        Get
            Return BitNoLabel5
        End Get
    End Property
    Private ReadOnly Property ModeLabel As KryptonLabel
        Get
            Return BitNoLabel2
        End Get
    End Property
    Private ReadOnly Property RangeLabel As KryptonLabel
        Get
            Return BitLabel5
        End Get
    End Property
    Private ReadOnly Property LimitLabel As KryptonLabel
        Get
            Return BitLabel2
        End Get
    End Property
    Private ReadOnly Property CvNumberBox As KryptonLabel
        Get
            Return IndexLabel
        End Get
    End Property
    Private ReadOnly Property BulkWorker As System.ComponentModel.BackgroundWorker
        Get
            Return ReadAllBackgroundWorker
        End Get
    End Property
    Private ReadOnly Property ProgrammingWorker As System.ComponentModel.BackgroundWorker
        Get
            Return WriteAllBackgroundWorker
        End Get
    End Property

    Private Function GetLetterPanel() As KryptonPanel
        Return LetterPanel
    End Function
    Private Function GetReloadButton() As KryptonButton
        Return ReloadButton
    End Function
    Private Function GetProgTrackRadioButton() As KryptonRadioButton
        Return ProgTrackRadioButton
    End Function
    Private Function GetPomRadioButton() As KryptonRadioButton
        Return POMRadioButton
    End Function
    Private Function GetParamLetterTextBox() As KryptonTextBox
        Return ParamLetterTextBox
    End Function
    Private Function GetVersionLabel() As KryptonLabel
        Return VersionLabel
    End Function
    Private Function GetShowManualButton() As KryptonButton
        Return ShowManualButton
    End Function
    Private Function GetLocoValueBindingSource() As BindingSource
        Return LocoValueBindingSource
    End Function
    Private Function GetLocoValueTableAdapter() As LocoValueAdapter
        Return LocoValueTableAdapter
    End Function
    Private Function GetLocoDecoderTableAdapter() As LocoDecoderAdapter
        Return LocoDecoderTableAdapter
    End Function
    Private Function GetBelrebexDataSet() As SYNOLIA.BELREBEXDataDataSet
        Return BELREBEXDataDataSet
    End Function

    ''' <summary>Loads the loco with this record number (the loco record's DCC_CV / SX2_PARAM case).</summary>
    Public Sub HandIDint(ByVal locoId As Integer)
        SelectAddress(locoId)
    End Sub

    Public Sub DccFillByNvGl(ByVal locoId As Integer)
        SelectAddress(locoId)
    End Sub

    ''' <summary>True while a CV value was changed in the control and not yet programmed or read back.</summary>
    Public Function HasUnsavedChanges() As Boolean
        Return Array.IndexOf(_bitChanged, True) >= 0
    End Function

    ''' <summary>The device's level handler: the power state may have changed.</summary>
    Private Sub OnRefreshRequested(ByRef value As Integer)
        RefreshView()
    End Sub
#End Region

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.BELREBEXDataDataSet = New SYNOLIA.BELREBEXDataDataSet()
        Me.LocoDecoderTableAdapter = New LocoDecoderAdapter()
        Me.LocoValueTableAdapter = New LocoValueAdapter()
        Me.OPMODENamesTableAdapter = New DataAdapterHost()
        Me.DecoderBinding = New BindingSource(Me._components)
        Me.PageBinding = New BindingSource(Me._components)
        Me.FieldBinding = New BindingSource(Me._components)
        Me.RowBinding = New BindingSource(Me._components)
        Me.ValueBinding = New BindingSource(Me._components)
        Me.ResultBinding = New BindingSource(Me._components)
        Me.GridBinding = New BindingSource(Me._components)
        Me.ManufacturersBindingSource = New BindingSource(Me._components)
        Me.LocoValueBindingSource = New BindingSource(Me._components)
        Me.LocoDecoderBindingSource = New BindingSource(Me._components)
        Me.OPMODENamesBindingSource = New BindingSource(Me._components)
        Me.LocoDecoderBindingSource.DataSource = Me.BELREBEXDataDataSet
        Me.LocoDecoderBindingSource.DataMember = Me.BELREBEXDataDataSet.LocoDecoder.TableName
        Me.LocoValueBindingSource.DataSource = Me.BELREBEXDataDataSet
        Me.LocoValueBindingSource.DataMember = "LocoValue"
        Me.OPMODENamesBindingSource.DataSource = Me.BELREBEXDataDataSet
        Me.OPMODENamesBindingSource.DataMember = "OPMODENames"

        ' workers: read one CV (WriteSelectedCv reads), write one CV (ReadSelectedCv writes), read all / a range, program the changed CVs
        Me.SaveWorker = New System.ComponentModel.BackgroundWorker()
        Me.DecodeWorker = New System.ComponentModel.BackgroundWorker()
        Me.ReadAllBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.WriteAllBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        For Each worker As System.ComponentModel.BackgroundWorker In New System.ComponentModel.BackgroundWorker() {Me.SaveWorker, Me.DecodeWorker, Me.ReadAllBackgroundWorker, Me.WriteAllBackgroundWorker}
            worker.WorkerReportsProgress = True
            worker.WorkerSupportsCancellation = True
        Next
        AddHandler Me.SaveWorker.DoWork, AddressOf HandleDoWork
        AddHandler Me.SaveWorker.ProgressChanged, AddressOf HandleProgressChanged
        AddHandler Me.SaveWorker.RunWorkerCompleted, AddressOf HandleSingleWriteCompleted
        AddHandler Me.DecodeWorker.DoWork, AddressOf ReadSelectedDoWork
        AddHandler Me.DecodeWorker.ProgressChanged, AddressOf OnSimpleProgressChanged
        AddHandler Me.DecodeWorker.RunWorkerCompleted, AddressOf OnReadCompleted
        AddHandler Me.ReadAllBackgroundWorker.DoWork, AddressOf RunBulkDoWork
        AddHandler Me.ReadAllBackgroundWorker.ProgressChanged, AddressOf OnBulkProgressChanged
        AddHandler Me.ReadAllBackgroundWorker.RunWorkerCompleted, AddressOf OnBulkCompleted
        AddHandler Me.WriteAllBackgroundWorker.DoWork, AddressOf OnSearchDoWork
        AddHandler Me.WriteAllBackgroundWorker.ProgressChanged, AddressOf OnSearchProgressChanged
        AddHandler Me.WriteAllBackgroundWorker.RunWorkerCompleted, AddressOf OnSearchCompleted

        ' header: title, decoder, address, version, cab, power, manual
        Me.KryptonPanel1 = New KryptonPanel()
        Me.TitleLabel = New KryptonLabel()
        Me.ParamTypeLabel = New KryptonLabel()
        Me.TypeLabel = New KryptonLabel()
        Me.ManufacturerLabel = New KryptonLabel()
        Me.KryptonLabel2 = New KryptonLabel()
        Me.ADDRESSLabel = New KryptonLabel()
        Me.KryptonLabel3 = New KryptonLabel()
        Me.OPMODELabel = New KryptonLabel()
        Me.KryptonLabel1 = New KryptonLabel()
        Me.VersionLabel = New KryptonLabel()
        Me.UpdateButton = New KryptonButton()
        Me.PowerButton = New KryptonButton()
        Me.ShowManualButton = New KryptonButton()
        Me.KLoco1 = New DashboardPanel()
        Me.KryptonPanel1.Dock = DockStyle.Top
        Me.KryptonPanel1.Height = 96
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.TitleLabel.SetBounds(8, 4, 300, 20)
        Me.TitleLabel.Name = "TitleLabel"
        Me.ParamTypeLabel.SetBounds(8, 26, 80, 20)
        Me.ParamTypeLabel.Name = "ParamTypeLabel"
        Me.ManufacturerLabel.SetBounds(92, 26, 160, 20)
        Me.ManufacturerLabel.Name = "ManufacturerLabel"
        Me.TypeLabel.SetBounds(256, 26, 200, 20)
        Me.TypeLabel.Name = "TypeLabel"
        Me.KryptonLabel2.SetBounds(8, 48, 70, 20)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Text = "Address"
        Me.ADDRESSLabel.SetBounds(80, 48, 60, 20)
        Me.ADDRESSLabel.Name = "ADDRESSLabel"
        Me.KryptonLabel3.SetBounds(144, 48, 70, 20)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Text = "Mode"
        Me.OPMODELabel.SetBounds(216, 48, 120, 20)
        Me.OPMODELabel.Name = "OPMODELabel"
        Me.KryptonLabel1.SetBounds(8, 70, 70, 20)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Text = "Version"
        Me.VersionLabel.SetBounds(80, 70, 100, 20)
        Me.VersionLabel.Name = "VersionLabel"
        Me.UpdateButton.SetBounds(184, 68, 110, 24)
        Me.UpdateButton.Name = "UpdateButton"
        Me.UpdateButton.Text = "Update"
        Me.PowerButton.SetBounds(298, 68, 90, 24)
        Me.PowerButton.Name = "PowerButton"
        Me.ShowManualButton.SetBounds(392, 68, 90, 24)
        Me.ShowManualButton.Name = "ShowManualButton"
        Me.ShowManualButton.Text = "Manual"
        Me.ShowManualButton.Visible = False
        Me.KLoco1.SetBounds(500, 0, 300, 96)
        Me.KLoco1.Name = "KLoco1"
        Me.KryptonPanel1.Controls.AddRange(New Control() {Me.TitleLabel, Me.ParamTypeLabel, Me.ManufacturerLabel, Me.TypeLabel, Me.KryptonLabel2, Me.ADDRESSLabel, Me.KryptonLabel3, Me.OPMODELabel, Me.KryptonLabel1, Me.VersionLabel, Me.UpdateButton, Me.PowerButton, Me.ShowManualButton, Me.KLoco1})

        ' left: the CV tree with its sort / group choice and the track choice
        Me.NodeTree = New KryptonTreeView()
        Me.CategoryRadioButton = New KryptonRadioButton()
        Me.AscendentRadioButton = New KryptonRadioButton()
        Me.ProgTrackRadioButton = New KryptonRadioButton()
        Me.POMRadioButton = New KryptonRadioButton()
        Me.ReloadButton = New KryptonButton()
        Dim treePanel As New KryptonPanel()
        treePanel.Dock = DockStyle.Left
        treePanel.Width = 300
        Me.NodeTree.SetBounds(4, 4, 292, 300)
        Me.NodeTree.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.NodeTree.HideSelection = False
        Me.NodeTree.Name = "NodeTree"
        Dim sortPanel As New Panel()
        sortPanel.SetBounds(4, 308, 292, 26)
        sortPanel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.AscendentRadioButton.SetBounds(0, 2, 120, 22)
        Me.AscendentRadioButton.Name = "AscendentRadioButton"
        Me.AscendentRadioButton.Text = "By number"
        Me.AscendentRadioButton.Checked = True
        Me.CategoryRadioButton.SetBounds(124, 2, 120, 22)
        Me.CategoryRadioButton.Name = "CategoryRadioButton"
        Me.CategoryRadioButton.Text = "By group"
        sortPanel.Controls.AddRange(New Control() {Me.AscendentRadioButton, Me.CategoryRadioButton})
        Dim trackPanel As New Panel()
        trackPanel.SetBounds(4, 336, 292, 26)
        trackPanel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.ProgTrackRadioButton.SetBounds(0, 2, 120, 22)
        Me.ProgTrackRadioButton.Name = "ProgTrackRadioButton"
        Me.ProgTrackRadioButton.Text = "Prog track"
        Me.ProgTrackRadioButton.Checked = True
        Me.POMRadioButton.SetBounds(124, 2, 120, 22)
        Me.POMRadioButton.Name = "POMRadioButton"
        Me.POMRadioButton.Text = "POM"
        trackPanel.Controls.AddRange(New Control() {Me.ProgTrackRadioButton, Me.POMRadioButton})
        Me.ReloadButton.SetBounds(4, 366, 120, 26)
        Me.ReloadButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Text = "Undo changes"
        treePanel.Controls.AddRange(New Control() {Me.NodeTree, sortPanel, trackPanel, Me.ReloadButton})

        ' right: the selected CV, its bits or letter, its description, the buttons and progress
        Me.ResultPanel = New KryptonPanel()
        Me.ResultPanel.Dock = DockStyle.Fill
        Me.ResultPanel.Name = "ResultPanel"
        Me.NameLabel = New KryptonLabel()
        Me.IndexLabel = New KryptonLabel()
        Me.DescriptionLabel = New KryptonLabel()
        Me.ValueCaptionLabel = New KryptonLabel()
        Me.DepthUpDown = New KryptonNumericUpDown()
        Me.ValueLabel = New KryptonLabel()
        Me.NameLabel.SetBounds(8, 8, 40, 20)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Text = "CV"
        Me.IndexLabel.SetBounds(50, 8, 50, 20)
        Me.IndexLabel.Name = "IndexLabel"
        Me.DescriptionLabel.SetBounds(104, 8, 380, 20)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.ValueCaptionLabel.SetBounds(8, 34, 60, 20)
        Me.ValueCaptionLabel.Name = "ValueCaptionLabel"
        Me.ValueCaptionLabel.Text = "Value"
        Me.DepthUpDown.SetBounds(70, 32, 70, 22)
        Me.DepthUpDown.Maximum = 255
        Me.DepthUpDown.Minimum = 0
        Me.DepthUpDown.Name = "DepthUpDown"
        Me.ValueLabel.SetBounds(146, 34, 100, 20)
        Me.ValueLabel.Name = "ValueLabel"

        ' bits 0..7: checkbox, bit number label and the bit's name label ("BitLabel" & n)
        Me.OptionsPanel = New KryptonPanel()
        Me.OptionsPanel.SetBounds(8, 60, 480, 220)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Visible = False
        Me.HexCheckBox = New KryptonCheckBox()
        Me.ReverseCheckBox = New KryptonCheckBox()
        Me.ChecksumCheckBox = New KryptonCheckBox()
        Me.VerifyCheckBox = New KryptonCheckBox()
        Me.InvertCheckBox = New KryptonCheckBox()
        Me.EnableCheckBox = New KryptonCheckBox()
        Me.FlagCheckBox = New KryptonCheckBox()
        Me.ModeCheckBox = New KryptonCheckBox()
        Me.HeaderLabel = New KryptonLabel()
        Me.FooterLabel = New KryptonLabel()
        Me.BitNoLabel2 = New KryptonLabel()
        Me.PrefixLabel = New KryptonLabel()
        Me.SuffixLabel = New KryptonLabel()
        Me.BitNoLabel5 = New KryptonLabel()
        Me.ErrorLabel = New KryptonLabel()
        Me.WarningLabel = New KryptonLabel()
        Me.UnitLabel = New KryptonLabel()
        Me.OffsetLabel = New KryptonLabel()
        Me.BitLabel2 = New KryptonLabel()
        Me.BitLabel3 = New KryptonLabel()
        Me.BitLabel4 = New KryptonLabel()
        Me.BitLabel5 = New KryptonLabel()
        Me.TimeLabel = New KryptonLabel()
        Me.CountLabel = New KryptonLabel()
        Dim bitBoxes() As KryptonCheckBox = {Me.HexCheckBox, Me.ReverseCheckBox, Me.ChecksumCheckBox, Me.VerifyCheckBox, Me.InvertCheckBox, Me.EnableCheckBox, Me.FlagCheckBox, Me.ModeCheckBox}
        Dim bitBoxNames() As String = {"HexCheckBox", "ReverseCheckBox", "ChecksumCheckBox", "VerifyCheckBox", "InvertCheckBox", "EnableCheckBox", "FlagCheckBox", "ModeCheckBox"}
        Dim bitNumbers() As KryptonLabel = {Me.HeaderLabel, Me.FooterLabel, Me.BitNoLabel2, Me.PrefixLabel, Me.SuffixLabel, Me.BitNoLabel5, Me.ErrorLabel, Me.WarningLabel}
        Dim bitNames() As KryptonLabel = {Me.UnitLabel, Me.OffsetLabel, Me.BitLabel2, Me.BitLabel3, Me.BitLabel4, Me.BitLabel5, Me.TimeLabel, Me.CountLabel}
        For bit As Integer = 0 To 7
            Dim top As Integer = 4 + (7 - bit) * 26
            bitBoxes(bit).Name = bitBoxNames(bit)
            bitBoxes(bit).SetBounds(8, top, 22, 22)
            bitNumbers(bit).Name = "BitNoLabel" & CStr(bit)
            bitNumbers(bit).Text = "Bit " & CStr(bit)
            bitNumbers(bit).SetBounds(34, top, 50, 20)
            bitNames(bit).Name = "BitLabel" & CStr(bit)
            bitNames(bit).SetBounds(88, top, 380, 20)
            Me.OptionsPanel.Controls.Add(bitBoxes(bit))
            Me.OptionsPanel.Controls.Add(bitNumbers(bit))
            Me.OptionsPanel.Controls.Add(bitNames(bit))
        Next
        AddHandler Me.HexCheckBox.CheckedChanged, AddressOf OnBit0Changed
        AddHandler Me.ReverseCheckBox.CheckedChanged, AddressOf OnBit1Changed
        AddHandler Me.ChecksumCheckBox.CheckedChanged, AddressOf OnBit2Changed
        AddHandler Me.VerifyCheckBox.CheckedChanged, AddressOf OnBit3Changed
        AddHandler Me.InvertCheckBox.CheckedChanged, AddressOf OnBit4Changed
        AddHandler Me.EnableCheckBox.CheckedChanged, AddressOf OnBit5Changed
        AddHandler Me.FlagCheckBox.CheckedChanged, AddressOf OnBit6Changed
        AddHandler Me.ModeCheckBox.CheckedChanged, AddressOf OnBit7Changed

        ' a CV that holds one letter
        Me.LetterPanel = New KryptonPanel()
        Me.ParamLetterTextBox = New KryptonTextBox()
        Me.LetterPanel.SetBounds(8, 60, 200, 30)
        Me.LetterPanel.Name = "LetterPanel"
        Me.LetterPanel.Visible = False
        Me.ParamLetterTextBox.SetBounds(4, 4, 40, 22)
        Me.ParamLetterTextBox.MaxLength = 1
        Me.ParamLetterTextBox.Name = "ParamLetterTextBox"
        Me.LetterPanel.Controls.Add(Me.ParamLetterTextBox)

        Me.InputTextBox = New KryptonTextBox()
        Me.InputTextBox.SetBounds(8, 286, 480, 80)
        Me.InputTextBox.Multiline = True
        Me.InputTextBox.ReadOnly = True
        Me.InputTextBox.Name = "InputTextBox"

        ' buttons: write one, read one, read all / range, program changed, reset and write, abort
        Me.ParamButtonPanel = New KryptonPanel()
        Me.BrowseButton = New KryptonButton()
        Me.ResetButton = New KryptonButton()
        Me.CancelButton = New KryptonButton()
        Me.ApplyButton = New KryptonButton()
        Me.ImportButton = New KryptonButton()
        Me.ExportButton = New KryptonButton()
        Me.ParamButtonPanel.SetBounds(8, 372, 480, 64)
        Me.ParamButtonPanel.Name = "ParamButtonPanel"
        Dim cvButtons() As KryptonButton = {Me.BrowseButton, Me.ResetButton, Me.CancelButton, Me.ApplyButton, Me.ImportButton}
        Dim cvButtonNames() As String = {"BrowseButton", "ResetButton", "CancelButton", "ApplyButton", "ImportButton"}
        Dim cvButtonTexts() As String = {"Write CV", "Read CV", "Read all...", "Program", "Reset + write"}
        For i As Integer = 0 To cvButtons.Length - 1
            cvButtons(i).Name = cvButtonNames(i)
            cvButtons(i).Text = cvButtonTexts(i)
            cvButtons(i).SetBounds(4 + (i Mod 4) * 118, 4 + (i \ 4) * 30, 114, 26)
            Me.ParamButtonPanel.Controls.Add(cvButtons(i))
        Next
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Text = "Abort"
        Me.ExportButton.Enabled = False
        ' outside ResultPanel, which LockUi disables while a run may be aborted
        Me.ExportButton.SetBounds(128, 366, 100, 26)
        Me.ExportButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        treePanel.Controls.Add(Me.ExportButton)

        Me.ProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.InfoLabel = New KryptonLabel()
        Me.HintLabel = New KryptonLabel()
        Me.ProgressBar.SetBounds(8, 442, 380, 18)
        Me.ProgressBar.Name = "ProgressBar"
        Me.InfoLabel.SetBounds(392, 442, 96, 20)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Visible = False
        Me.HintLabel.SetBounds(8, 464, 480, 20)
        Me.HintLabel.Name = "HintLabel"
        Me.ResultPanel.Controls.AddRange(New Control() {Me.NameLabel, Me.IndexLabel, Me.DescriptionLabel, Me.ValueCaptionLabel, Me.DepthUpDown, Me.ValueLabel, Me.OptionsPanel, Me.LetterPanel, Me.InputTextBox, Me.ParamButtonPanel, Me.ProgressBar, Me.InfoLabel, Me.HintLabel})

        ' handlers
        AddHandler Me.NodeTree.AfterSelect, AddressOf OnTreeViewAfterSelect
        AddHandler Me.CategoryRadioButton.CheckedChanged, AddressOf OnRefreshClick
        AddHandler Me.ProgTrackRadioButton.CheckedChanged, AddressOf OnOperationsModeChanged
        AddHandler Me.POMRadioButton.CheckedChanged, AddressOf OnOperationsModeChanged
        AddHandler Me.ReloadButton.Click, AddressOf OnCancelEditClick
        AddHandler Me.BrowseButton.Click, AddressOf OnReadRangeClick
        AddHandler Me.ResetButton.Click, AddressOf OnReadAllClick
        AddHandler Me.CancelButton.Click, AddressOf OnSelectRangeClick
        AddHandler Me.ApplyButton.Click, AddressOf OnStartClick
        AddHandler Me.ImportButton.Click, AddressOf OnApplyAllClick
        AddHandler Me.ExportButton.Click, AddressOf OnCancelClick
        AddHandler Me.UpdateButton.Click, AddressOf OpenUpdateDialog
        AddHandler Me.PowerButton.Click, AddressOf OnPowerToggle
        AddHandler Me.ShowManualButton.Click, AddressOf OnOpenDocumentClick
        AddHandler Me.ParamLetterTextBox.TextChanged, AddressOf OnAddressTextChanged

        Me.Controls.Add(Me.ResultPanel)
        Me.Controls.Add(treePanel)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Name = "CvProgrammerControl"
        Me.Size = New Size(820, 590)
    End Sub

End Class
