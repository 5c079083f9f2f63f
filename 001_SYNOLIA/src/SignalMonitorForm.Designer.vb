Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds

' Layout of the signal module programmer (read, verify and program the step list of an SX signal
' module). The first commit holds the control declarations (SignalMonitorForm.vb, .2.vb) and the
' logic (.2.vb to .4.vb) but no InitializeComponent; this is written from them.
' The LEDs and bit buttons are named by their number alone: the logic finds each by the number
' left in its name once the name prefix is taken out.
Partial Friend NotInheritable Class SignalMonitorForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.KryptonPanel = New KryptonPanel()
        Me.CloseButton = New KryptonButton()
        Me.KryptonGroupBox1 = New KryptonGroupBox()
        Me.ExtendedReadBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ExtendedWriteBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.SignalDataSet = New SYNOLIA.SignalDataSet()
        Me.RailwaysBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.HardwareSignalTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.SoftSignalTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.SignalListBox = New KryptonListBox()
        Me.SwitchOffTypeCheckBox = New KryptonCheckBox()
        Me.RequiresHPCheckBox = New KryptonCheckBox()
        Me.RailwayNamesCombobox = New KryptonComboBox()
        Me.CancelExtendedWriteButton = New KryptonButton()
        Me.ContinueExtendedWriteButton = New KryptonButton()
        Me.RemoveSignalButton = New KryptonButton()
        Me.AddSignalButton = New KryptonButton()
        Me.ExtendedSignalTypeComboBox = New KryptonComboBox()
        Me.VersionLabel = New KryptonLabel()
        Me.CancelExtendedReadButton = New KryptonButton()
        Me.VersionTextBox = New KryptonTextBox()
        Me.ContinueExtendedReadButton = New KryptonButton()
        Me.TestButton = New KryptonButton()
        Me.SignalTypesEditButton = New KryptonButton()
        Me.ExtendedReadButton = New KryptonButton()
        Me.ExtendedProgButton = New KryptonButton()
        Me.BitButtonPanel = New KryptonPanel()
        Me.LowerBitButtonPanel = New KryptonPanel()
        Me.UpperBitButtonPanel = New KryptonPanel()
        Me.KryptonCheckButton1 = New KryptonCheckButton()
        Me.KryptonCheckButton2 = New KryptonCheckButton()
        Me.KryptonCheckButton3 = New KryptonCheckButton()
        Me.KryptonCheckButton4 = New KryptonCheckButton()
        Me.KryptonCheckButton5 = New KryptonCheckButton()
        Me.KryptonCheckButton6 = New KryptonCheckButton()
        Me.KryptonCheckButton7 = New KryptonCheckButton()
        Me.KryptonCheckButton8 = New KryptonCheckButton()
        Me.KryptonCheckButton9 = New KryptonCheckButton()
        Me.KryptonCheckButton10 = New KryptonCheckButton()
        Me.KryptonCheckButton11 = New KryptonCheckButton()
        Me.KryptonCheckButton12 = New KryptonCheckButton()
        Me.KryptonCheckButton13 = New KryptonCheckButton()
        Me.KryptonCheckButton14 = New KryptonCheckButton()
        Me.KryptonCheckButton15 = New KryptonCheckButton()
        Me.KryptonCheckButton16 = New KryptonCheckButton()
        Me.KryptonBorderEdge1 = New KryptonBorderEdge()
        Me.KryptonBorderEdge2 = New KryptonBorderEdge()
        Me.KryptonBorderEdge3 = New KryptonBorderEdge()
        Me.KryptonBorderEdge4 = New KryptonBorderEdge()
        Me.KryptonBorderEdge5 = New KryptonBorderEdge()
        Me.KryptonBorderEdge6 = New KryptonBorderEdge()
        Me.KryptonBorderEdge7 = New KryptonBorderEdge()
        Me.KryptonBorderEdge8 = New KryptonBorderEdge()
        Me.KryptonBorderEdge9 = New KryptonBorderEdge()
        Me.KryptonBorderEdge10 = New KryptonBorderEdge()
        Me.KryptonBorderEdge11 = New KryptonBorderEdge()
        Me.KryptonBorderEdge12 = New KryptonBorderEdge()
        Me.KryptonBorderEdge13 = New KryptonBorderEdge()
        Me.KryptonBorderEdge14 = New KryptonBorderEdge()
        Me.KryptonLabel2 = New KryptonLabel()
        Me.LbLed1 = New LBLed()
        Me.LbLed2 = New LBLed()
        Me.LbLed3 = New LBLed()
        Me.LbLed4 = New LBLed()
        Me.LbLed5 = New LBLed()
        Me.LbLed6 = New LBLed()
        Me.LbLed7 = New LBLed()
        Me.LbLed8 = New LBLed()
        Me.LbLed9 = New LBLed()
        Me.LbLed10 = New LBLed()
        Me.LbLed11 = New LBLed()
        Me.LbLed12 = New LBLed()
        Me.LbLed13 = New LBLed()
        Me.LbLed14 = New LBLed()
        Me.LbLed15 = New LBLed()
        Me.LbLed16 = New LBLed()
        Me._statusLabel = New KryptonLabel()
        Me._addr2Label = New KryptonLabel()
        Me._addr2UpDown = New KryptonNumericUpDown()
        Me._addr1Label = New KryptonLabel()
        Me._addr1UpDown = New KryptonNumericUpDown()
        Me._programProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.SignalDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailwaysBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SignalDataSet
        '
        Me.SignalDataSet.DataSetName = "SignalDataSet"
        Me.SignalDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RailwaysBindingSource
        '
        Me.RailwaysBindingSource.DataSource = Me.SignalDataSet
        Me.RailwaysBindingSource.DataMember = Me.SignalDataSet.GetRailways().TableName
        '
        'HardwareSignalTypesBindingSource
        '
        Me.HardwareSignalTypesBindingSource.DataSource = Me.SignalDataSet
        Me.HardwareSignalTypesBindingSource.DataMember = Me.SignalDataSet.GetHardwareEffectPinsTable().TableName
        '
        'SoftSignalTypesBindingSource
        '
        Me.SoftSignalTypesBindingSource.DataSource = Me.SignalDataSet
        Me.SoftSignalTypesBindingSource.DataMember = Me.SignalDataSet.GetSoftSignalPinsTable().TableName
        '
        'ExtendedReadBackgroundWorker
        '
        Me.ExtendedReadBackgroundWorker.WorkerReportsProgress = True
        Me.ExtendedReadBackgroundWorker.WorkerSupportsCancellation = True
        AddHandler Me.ExtendedReadBackgroundWorker.DoWork, AddressOf Me.DoReadWork
        AddHandler Me.ExtendedReadBackgroundWorker.ProgressChanged, AddressOf Me.ShowStepProgress
        AddHandler Me.ExtendedReadBackgroundWorker.RunWorkerCompleted, AddressOf Me.OnReadCompleted
        '
        'ExtendedWriteBackgroundWorker
        '
        Me.ExtendedWriteBackgroundWorker.WorkerReportsProgress = True
        Me.ExtendedWriteBackgroundWorker.WorkerSupportsCancellation = True
        AddHandler Me.ExtendedWriteBackgroundWorker.DoWork, AddressOf Me.RunReadWork
        AddHandler Me.ExtendedWriteBackgroundWorker.ProgressChanged, AddressOf Me.UpdateProgressLabel
        AddHandler Me.ExtendedWriteBackgroundWorker.RunWorkerCompleted, AddressOf Me.OnVerifyCompleted
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        '_addr1Label
        '
        Me._addr1Label.Location = New System.Drawing.Point(80, 12)
        Me._addr1Label.Name = "ADDR1Label"
        Me._addr1Label.Size = New System.Drawing.Size(90, 20)
        Me._addr1Label.Values.Text = "Address:"
        '
        '_addr1UpDown
        '
        Me._addr1UpDown.Location = New System.Drawing.Point(175, 10)
        Me._addr1UpDown.Maximum = New Decimal(111)
        Me._addr1UpDown.Minimum = New Decimal(0)
        Me._addr1UpDown.Name = "ADDR1UpDown"
        Me._addr1UpDown.Size = New System.Drawing.Size(60, 22)
        Me._addr1UpDown.TabIndex = 0
        '
        '_addr2Label
        '
        Me._addr2Label.Location = New System.Drawing.Point(250, 12)
        Me._addr2Label.Name = "ADDR2Label"
        Me._addr2Label.Size = New System.Drawing.Size(100, 20)
        Me._addr2Label.Values.Text = "2nd address:"
        Me._addr2Label.Visible = False
        '
        '_addr2UpDown
        '
        Me._addr2UpDown.Location = New System.Drawing.Point(355, 10)
        Me._addr2UpDown.Maximum = New Decimal(111)
        Me._addr2UpDown.Minimum = New Decimal(0)
        Me._addr2UpDown.Name = "ADDR2UpDown"
        Me._addr2UpDown.Size = New System.Drawing.Size(60, 22)
        Me._addr2UpDown.TabIndex = 1
        Me._addr2UpDown.Visible = False
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(440, 12)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(60, 20)
        Me.VersionLabel.Values.Text = "Version:"
        '
        'VersionTextBox
        '
        Me.VersionTextBox.Location = New System.Drawing.Point(505, 10)
        Me.VersionTextBox.Name = "VersionTextBox"
        Me.VersionTextBox.ReadOnly = True
        Me.VersionTextBox.Size = New System.Drawing.Size(60, 22)
        Me.VersionTextBox.TabStop = False
        '
        'RailwayNamesCombobox
        '
        Me.RailwayNamesCombobox.DataSource = Me.RailwaysBindingSource
        Me.RailwayNamesCombobox.DisplayMember = Me.SignalDataSet.GetRailways().GetNameColumn().ColumnName
        Me.RailwayNamesCombobox.ValueMember = Me.SignalDataSet.GetRailways().GetNameColumn().ColumnName
        Me.RailwayNamesCombobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RailwayNamesCombobox.Location = New System.Drawing.Point(6, 6)
        Me.RailwayNamesCombobox.Name = "RailwayNamesCombobox"
        Me.RailwayNamesCombobox.Size = New System.Drawing.Size(310, 21)
        Me.RailwayNamesCombobox.TabIndex = 2
        '
        'ExtendedSignalTypeComboBox
        '
        Me.ExtendedSignalTypeComboBox.DataSource = Me.SoftSignalTypesBindingSource
        Me.ExtendedSignalTypeComboBox.DisplayMember = Me.SignalDataSet.GetSoftSignalPinsTable().GetFirstDataColumn().ColumnName
        Me.ExtendedSignalTypeComboBox.ValueMember = Me.SignalDataSet.GetSoftSignalPinsTable().GetKeyColumn().ColumnName
        Me.ExtendedSignalTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExtendedSignalTypeComboBox.Location = New System.Drawing.Point(6, 34)
        Me.ExtendedSignalTypeComboBox.Name = "ExtendedSignalTypeComboBox"
        Me.ExtendedSignalTypeComboBox.Size = New System.Drawing.Size(310, 21)
        Me.ExtendedSignalTypeComboBox.TabIndex = 3
        '
        'AddSignalButton
        '
        Me.AddSignalButton.Location = New System.Drawing.Point(6, 62)
        Me.AddSignalButton.Name = "AddSignalButton"
        Me.AddSignalButton.Size = New System.Drawing.Size(100, 25)
        Me.AddSignalButton.TabIndex = 4
        Me.AddSignalButton.Values.Text = "Add"
        AddHandler Me.AddSignalButton.Click, AddressOf Me.AddStep
        '
        'RemoveSignalButton
        '
        Me.RemoveSignalButton.Location = New System.Drawing.Point(112, 62)
        Me.RemoveSignalButton.Name = "RemoveSignalButton"
        Me.RemoveSignalButton.Size = New System.Drawing.Size(100, 25)
        Me.RemoveSignalButton.TabIndex = 5
        Me.RemoveSignalButton.Values.Text = "Remove"
        AddHandler Me.RemoveSignalButton.Click, AddressOf Me.RemoveStep
        '
        'SignalListBox
        '
        Me.SignalListBox.Location = New System.Drawing.Point(6, 94)
        Me.SignalListBox.Name = "SignalListBox"
        Me.SignalListBox.Size = New System.Drawing.Size(310, 110)
        Me.SignalListBox.TabIndex = 6
        '
        'SwitchOffTypeCheckBox
        '
        Me.SwitchOffTypeCheckBox.Enabled = False
        Me.SwitchOffTypeCheckBox.Location = New System.Drawing.Point(6, 210)
        Me.SwitchOffTypeCheckBox.Name = "SwitchOffTypeCheckBox"
        Me.SwitchOffTypeCheckBox.Size = New System.Drawing.Size(150, 20)
        Me.SwitchOffTypeCheckBox.Values.Text = "Switch-off type"
        '
        'RequiresHPCheckBox
        '
        Me.RequiresHPCheckBox.Enabled = False
        Me.RequiresHPCheckBox.Location = New System.Drawing.Point(160, 210)
        Me.RequiresHPCheckBox.Name = "RequiresHPCheckBox"
        Me.RequiresHPCheckBox.Size = New System.Drawing.Size(150, 20)
        Me.RequiresHPCheckBox.Values.Text = "Requires HP"
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(10, 70)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(330, 260)
        Me.KryptonGroupBox1.Values.Heading = "Signals"
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.RailwayNamesCombobox)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.ExtendedSignalTypeComboBox)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.AddSignalButton)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.RemoveSignalButton)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.SignalListBox)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.SwitchOffTypeCheckBox)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.RequiresHPCheckBox)
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(350, 70)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel2.Values.Text = "Outputs"
        '
        'LbLed1
        '
        Me.LbLed1.Label = "1"
        Me.LbLed1.LedColor = System.Drawing.Color.Black
        Me.LbLed1.Location = New System.Drawing.Point(350, 95)
        Me.LbLed1.Name = "1"
        Me.LbLed1.Size = New System.Drawing.Size(40, 45)
        Me.LbLed1.State = LBLed.LedState.Off
        '
        'LbLed2
        '
        Me.LbLed2.Label = "2"
        Me.LbLed2.LedColor = System.Drawing.Color.Black
        Me.LbLed2.Location = New System.Drawing.Point(395, 95)
        Me.LbLed2.Name = "2"
        Me.LbLed2.Size = New System.Drawing.Size(40, 45)
        Me.LbLed2.State = LBLed.LedState.Off
        '
        'LbLed3
        '
        Me.LbLed3.Label = "3"
        Me.LbLed3.LedColor = System.Drawing.Color.Black
        Me.LbLed3.Location = New System.Drawing.Point(440, 95)
        Me.LbLed3.Name = "3"
        Me.LbLed3.Size = New System.Drawing.Size(40, 45)
        Me.LbLed3.State = LBLed.LedState.Off
        '
        'LbLed4
        '
        Me.LbLed4.Label = "4"
        Me.LbLed4.LedColor = System.Drawing.Color.Black
        Me.LbLed4.Location = New System.Drawing.Point(485, 95)
        Me.LbLed4.Name = "4"
        Me.LbLed4.Size = New System.Drawing.Size(40, 45)
        Me.LbLed4.State = LBLed.LedState.Off
        '
        'LbLed5
        '
        Me.LbLed5.Label = "5"
        Me.LbLed5.LedColor = System.Drawing.Color.Black
        Me.LbLed5.Location = New System.Drawing.Point(530, 95)
        Me.LbLed5.Name = "5"
        Me.LbLed5.Size = New System.Drawing.Size(40, 45)
        Me.LbLed5.State = LBLed.LedState.Off
        '
        'LbLed6
        '
        Me.LbLed6.Label = "6"
        Me.LbLed6.LedColor = System.Drawing.Color.Black
        Me.LbLed6.Location = New System.Drawing.Point(575, 95)
        Me.LbLed6.Name = "6"
        Me.LbLed6.Size = New System.Drawing.Size(40, 45)
        Me.LbLed6.State = LBLed.LedState.Off
        '
        'LbLed7
        '
        Me.LbLed7.Label = "7"
        Me.LbLed7.LedColor = System.Drawing.Color.Black
        Me.LbLed7.Location = New System.Drawing.Point(620, 95)
        Me.LbLed7.Name = "7"
        Me.LbLed7.Size = New System.Drawing.Size(40, 45)
        Me.LbLed7.State = LBLed.LedState.Off
        '
        'LbLed8
        '
        Me.LbLed8.Label = "8"
        Me.LbLed8.LedColor = System.Drawing.Color.Black
        Me.LbLed8.Location = New System.Drawing.Point(665, 95)
        Me.LbLed8.Name = "8"
        Me.LbLed8.Size = New System.Drawing.Size(40, 45)
        Me.LbLed8.State = LBLed.LedState.Off
        '
        'LbLed9
        '
        Me.LbLed9.Label = "9"
        Me.LbLed9.LedColor = System.Drawing.Color.Black
        Me.LbLed9.Location = New System.Drawing.Point(350, 145)
        Me.LbLed9.Name = "9"
        Me.LbLed9.Size = New System.Drawing.Size(40, 45)
        Me.LbLed9.State = LBLed.LedState.Off
        '
        'LbLed10
        '
        Me.LbLed10.Label = "10"
        Me.LbLed10.LedColor = System.Drawing.Color.Black
        Me.LbLed10.Location = New System.Drawing.Point(395, 145)
        Me.LbLed10.Name = "10"
        Me.LbLed10.Size = New System.Drawing.Size(40, 45)
        Me.LbLed10.State = LBLed.LedState.Off
        '
        'LbLed11
        '
        Me.LbLed11.Label = "11"
        Me.LbLed11.LedColor = System.Drawing.Color.Black
        Me.LbLed11.Location = New System.Drawing.Point(440, 145)
        Me.LbLed11.Name = "11"
        Me.LbLed11.Size = New System.Drawing.Size(40, 45)
        Me.LbLed11.State = LBLed.LedState.Off
        '
        'LbLed12
        '
        Me.LbLed12.Label = "12"
        Me.LbLed12.LedColor = System.Drawing.Color.Black
        Me.LbLed12.Location = New System.Drawing.Point(485, 145)
        Me.LbLed12.Name = "12"
        Me.LbLed12.Size = New System.Drawing.Size(40, 45)
        Me.LbLed12.State = LBLed.LedState.Off
        '
        'LbLed13
        '
        Me.LbLed13.Label = "13"
        Me.LbLed13.LedColor = System.Drawing.Color.Black
        Me.LbLed13.Location = New System.Drawing.Point(530, 145)
        Me.LbLed13.Name = "13"
        Me.LbLed13.Size = New System.Drawing.Size(40, 45)
        Me.LbLed13.State = LBLed.LedState.Off
        '
        'LbLed14
        '
        Me.LbLed14.Label = "14"
        Me.LbLed14.LedColor = System.Drawing.Color.Black
        Me.LbLed14.Location = New System.Drawing.Point(575, 145)
        Me.LbLed14.Name = "14"
        Me.LbLed14.Size = New System.Drawing.Size(40, 45)
        Me.LbLed14.State = LBLed.LedState.Off
        '
        'LbLed15
        '
        Me.LbLed15.Label = "15"
        Me.LbLed15.LedColor = System.Drawing.Color.Black
        Me.LbLed15.Location = New System.Drawing.Point(620, 145)
        Me.LbLed15.Name = "15"
        Me.LbLed15.Size = New System.Drawing.Size(40, 45)
        Me.LbLed15.State = LBLed.LedState.Off
        '
        'LbLed16
        '
        Me.LbLed16.Label = "16"
        Me.LbLed16.LedColor = System.Drawing.Color.Black
        Me.LbLed16.Location = New System.Drawing.Point(665, 145)
        Me.LbLed16.Name = "16"
        Me.LbLed16.Size = New System.Drawing.Size(40, 45)
        Me.LbLed16.State = LBLed.LedState.Off
        '
        'KryptonCheckButton1
        '
        Me.KryptonCheckButton1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonCheckButton1.Name = "1"
        Me.KryptonCheckButton1.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton1.TabStop = False
        Me.KryptonCheckButton1.Values.Text = "1"
        '
        'KryptonCheckButton2
        '
        Me.KryptonCheckButton2.Location = New System.Drawing.Point(45, 0)
        Me.KryptonCheckButton2.Name = "2"
        Me.KryptonCheckButton2.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton2.TabStop = False
        Me.KryptonCheckButton2.Values.Text = "2"
        '
        'KryptonCheckButton3
        '
        Me.KryptonCheckButton3.Location = New System.Drawing.Point(90, 0)
        Me.KryptonCheckButton3.Name = "3"
        Me.KryptonCheckButton3.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton3.TabStop = False
        Me.KryptonCheckButton3.Values.Text = "3"
        '
        'KryptonCheckButton4
        '
        Me.KryptonCheckButton4.Location = New System.Drawing.Point(135, 0)
        Me.KryptonCheckButton4.Name = "4"
        Me.KryptonCheckButton4.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton4.TabStop = False
        Me.KryptonCheckButton4.Values.Text = "4"
        '
        'KryptonCheckButton5
        '
        Me.KryptonCheckButton5.Location = New System.Drawing.Point(180, 0)
        Me.KryptonCheckButton5.Name = "5"
        Me.KryptonCheckButton5.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton5.TabStop = False
        Me.KryptonCheckButton5.Values.Text = "5"
        '
        'KryptonCheckButton6
        '
        Me.KryptonCheckButton6.Location = New System.Drawing.Point(225, 0)
        Me.KryptonCheckButton6.Name = "6"
        Me.KryptonCheckButton6.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton6.TabStop = False
        Me.KryptonCheckButton6.Values.Text = "6"
        '
        'KryptonCheckButton7
        '
        Me.KryptonCheckButton7.Location = New System.Drawing.Point(270, 0)
        Me.KryptonCheckButton7.Name = "7"
        Me.KryptonCheckButton7.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton7.TabStop = False
        Me.KryptonCheckButton7.Values.Text = "7"
        '
        'KryptonCheckButton8
        '
        Me.KryptonCheckButton8.Location = New System.Drawing.Point(315, 0)
        Me.KryptonCheckButton8.Name = "8"
        Me.KryptonCheckButton8.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton8.TabStop = False
        Me.KryptonCheckButton8.Values.Text = "8"
        '
        'KryptonCheckButton9
        '
        Me.KryptonCheckButton9.Location = New System.Drawing.Point(0, 0)
        Me.KryptonCheckButton9.Name = "9"
        Me.KryptonCheckButton9.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton9.TabStop = False
        Me.KryptonCheckButton9.Values.Text = "9"
        '
        'KryptonCheckButton10
        '
        Me.KryptonCheckButton10.Location = New System.Drawing.Point(45, 0)
        Me.KryptonCheckButton10.Name = "10"
        Me.KryptonCheckButton10.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton10.TabStop = False
        Me.KryptonCheckButton10.Values.Text = "10"
        '
        'KryptonCheckButton11
        '
        Me.KryptonCheckButton11.Location = New System.Drawing.Point(90, 0)
        Me.KryptonCheckButton11.Name = "11"
        Me.KryptonCheckButton11.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton11.TabStop = False
        Me.KryptonCheckButton11.Values.Text = "11"
        '
        'KryptonCheckButton12
        '
        Me.KryptonCheckButton12.Location = New System.Drawing.Point(135, 0)
        Me.KryptonCheckButton12.Name = "12"
        Me.KryptonCheckButton12.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton12.TabStop = False
        Me.KryptonCheckButton12.Values.Text = "12"
        '
        'KryptonCheckButton13
        '
        Me.KryptonCheckButton13.Location = New System.Drawing.Point(180, 0)
        Me.KryptonCheckButton13.Name = "13"
        Me.KryptonCheckButton13.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton13.TabStop = False
        Me.KryptonCheckButton13.Values.Text = "13"
        '
        'KryptonCheckButton14
        '
        Me.KryptonCheckButton14.Location = New System.Drawing.Point(225, 0)
        Me.KryptonCheckButton14.Name = "14"
        Me.KryptonCheckButton14.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton14.TabStop = False
        Me.KryptonCheckButton14.Values.Text = "14"
        '
        'KryptonCheckButton15
        '
        Me.KryptonCheckButton15.Location = New System.Drawing.Point(270, 0)
        Me.KryptonCheckButton15.Name = "15"
        Me.KryptonCheckButton15.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton15.TabStop = False
        Me.KryptonCheckButton15.Values.Text = "15"
        '
        'KryptonCheckButton16
        '
        Me.KryptonCheckButton16.Location = New System.Drawing.Point(315, 0)
        Me.KryptonCheckButton16.Name = "16"
        Me.KryptonCheckButton16.Size = New System.Drawing.Size(44, 30)
        Me.KryptonCheckButton16.TabStop = False
        Me.KryptonCheckButton16.Values.Text = "16"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(44, 0)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(89, 0)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge3
        '
        Me.KryptonBorderEdge3.Location = New System.Drawing.Point(134, 0)
        Me.KryptonBorderEdge3.Name = "KryptonBorderEdge3"
        Me.KryptonBorderEdge3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge3.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge4
        '
        Me.KryptonBorderEdge4.Location = New System.Drawing.Point(179, 0)
        Me.KryptonBorderEdge4.Name = "KryptonBorderEdge4"
        Me.KryptonBorderEdge4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge4.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge5
        '
        Me.KryptonBorderEdge5.Location = New System.Drawing.Point(224, 0)
        Me.KryptonBorderEdge5.Name = "KryptonBorderEdge5"
        Me.KryptonBorderEdge5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge5.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge6
        '
        Me.KryptonBorderEdge6.Location = New System.Drawing.Point(269, 0)
        Me.KryptonBorderEdge6.Name = "KryptonBorderEdge6"
        Me.KryptonBorderEdge6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge6.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge7
        '
        Me.KryptonBorderEdge7.Location = New System.Drawing.Point(314, 0)
        Me.KryptonBorderEdge7.Name = "KryptonBorderEdge7"
        Me.KryptonBorderEdge7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge7.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge8
        '
        Me.KryptonBorderEdge8.Location = New System.Drawing.Point(44, 0)
        Me.KryptonBorderEdge8.Name = "KryptonBorderEdge8"
        Me.KryptonBorderEdge8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge8.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge9
        '
        Me.KryptonBorderEdge9.Location = New System.Drawing.Point(89, 0)
        Me.KryptonBorderEdge9.Name = "KryptonBorderEdge9"
        Me.KryptonBorderEdge9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge9.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge10
        '
        Me.KryptonBorderEdge10.Location = New System.Drawing.Point(134, 0)
        Me.KryptonBorderEdge10.Name = "KryptonBorderEdge10"
        Me.KryptonBorderEdge10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge10.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge11
        '
        Me.KryptonBorderEdge11.Location = New System.Drawing.Point(179, 0)
        Me.KryptonBorderEdge11.Name = "KryptonBorderEdge11"
        Me.KryptonBorderEdge11.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge11.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge12
        '
        Me.KryptonBorderEdge12.Location = New System.Drawing.Point(224, 0)
        Me.KryptonBorderEdge12.Name = "KryptonBorderEdge12"
        Me.KryptonBorderEdge12.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge12.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge13
        '
        Me.KryptonBorderEdge13.Location = New System.Drawing.Point(269, 0)
        Me.KryptonBorderEdge13.Name = "KryptonBorderEdge13"
        Me.KryptonBorderEdge13.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge13.Size = New System.Drawing.Size(1, 30)
        '
        'KryptonBorderEdge14
        '
        Me.KryptonBorderEdge14.Location = New System.Drawing.Point(314, 0)
        Me.KryptonBorderEdge14.Name = "KryptonBorderEdge14"
        Me.KryptonBorderEdge14.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge14.Size = New System.Drawing.Size(1, 30)
        '
        'LowerBitButtonPanel
        '
        Me.LowerBitButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.LowerBitButtonPanel.Name = "LowerBitButtonPanel"
        Me.LowerBitButtonPanel.Size = New System.Drawing.Size(360, 30)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton1)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton2)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton3)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton4)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton5)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton6)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton7)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonCheckButton8)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge1)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge2)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge3)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge4)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge5)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge6)
        Me.LowerBitButtonPanel.Controls.Add(Me.KryptonBorderEdge7)
        '
        'UpperBitButtonPanel
        '
        Me.UpperBitButtonPanel.Location = New System.Drawing.Point(0, 34)
        Me.UpperBitButtonPanel.Name = "UpperBitButtonPanel"
        Me.UpperBitButtonPanel.Size = New System.Drawing.Size(360, 30)
        Me.UpperBitButtonPanel.Visible = False
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton9)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton10)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton11)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton12)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton13)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton14)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton15)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonCheckButton16)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge8)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge9)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge10)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge11)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge12)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge13)
        Me.UpperBitButtonPanel.Controls.Add(Me.KryptonBorderEdge14)
        '
        'BitButtonPanel
        '
        Me.BitButtonPanel.Controls.Add(Me.LowerBitButtonPanel)
        Me.BitButtonPanel.Controls.Add(Me.UpperBitButtonPanel)
        Me.BitButtonPanel.Location = New System.Drawing.Point(350, 200)
        Me.BitButtonPanel.Name = "BitButtonPanel"
        Me.BitButtonPanel.Size = New System.Drawing.Size(360, 66)
        '
        'ExtendedReadButton
        '
        Me.ExtendedReadButton.Location = New System.Drawing.Point(10, 340)
        Me.ExtendedReadButton.Name = "ExtendedReadButton"
        Me.ExtendedReadButton.Size = New System.Drawing.Size(110, 25)
        Me.ExtendedReadButton.TabIndex = 7
        Me.ExtendedReadButton.Values.Text = "Read"
        AddHandler Me.ExtendedReadButton.Click, AddressOf Me.StartReading
        '
        'ContinueExtendedReadButton
        '
        Me.ContinueExtendedReadButton.Location = New System.Drawing.Point(126, 340)
        Me.ContinueExtendedReadButton.Name = "ContinueExtendedReadButton"
        Me.ContinueExtendedReadButton.Size = New System.Drawing.Size(110, 25)
        Me.ContinueExtendedReadButton.TabIndex = 8
        Me.ContinueExtendedReadButton.Values.Text = "Continue"
        Me.ContinueExtendedReadButton.Visible = False
        AddHandler Me.ContinueExtendedReadButton.Click, AddressOf Me.OnStartButtonClick
        '
        'CancelExtendedReadButton
        '
        Me.CancelExtendedReadButton.Location = New System.Drawing.Point(242, 340)
        Me.CancelExtendedReadButton.Name = "CancelExtendedReadButton"
        Me.CancelExtendedReadButton.Size = New System.Drawing.Size(110, 25)
        Me.CancelExtendedReadButton.TabIndex = 9
        Me.CancelExtendedReadButton.Values.Text = "Cancel"
        Me.CancelExtendedReadButton.Visible = False
        AddHandler Me.CancelExtendedReadButton.Click, AddressOf Me.OnStopButtonClick
        '
        'ExtendedProgButton
        '
        Me.ExtendedProgButton.Enabled = False
        Me.ExtendedProgButton.Location = New System.Drawing.Point(10, 372)
        Me.ExtendedProgButton.Name = "ExtendedProgButton"
        Me.ExtendedProgButton.Size = New System.Drawing.Size(110, 25)
        Me.ExtendedProgButton.TabIndex = 10
        Me.ExtendedProgButton.Values.Text = "Program"
        AddHandler Me.ExtendedProgButton.Click, AddressOf Me.StartVerify
        '
        'ContinueExtendedWriteButton
        '
        Me.ContinueExtendedWriteButton.Location = New System.Drawing.Point(126, 372)
        Me.ContinueExtendedWriteButton.Name = "ContinueExtendedWriteButton"
        Me.ContinueExtendedWriteButton.Size = New System.Drawing.Size(110, 25)
        Me.ContinueExtendedWriteButton.TabIndex = 11
        Me.ContinueExtendedWriteButton.Values.Text = "Continue"
        Me.ContinueExtendedWriteButton.Visible = False
        AddHandler Me.ContinueExtendedWriteButton.Click, AddressOf Me.OnRetryClick
        '
        'CancelExtendedWriteButton
        '
        Me.CancelExtendedWriteButton.Location = New System.Drawing.Point(242, 372)
        Me.CancelExtendedWriteButton.Name = "CancelExtendedWriteButton"
        Me.CancelExtendedWriteButton.Size = New System.Drawing.Size(110, 25)
        Me.CancelExtendedWriteButton.TabIndex = 12
        Me.CancelExtendedWriteButton.Values.Text = "Cancel"
        Me.CancelExtendedWriteButton.Visible = False
        AddHandler Me.CancelExtendedWriteButton.Click, AddressOf Me.OnCancelClick
        '
        'SignalTypesEditButton
        '
        Me.SignalTypesEditButton.Location = New System.Drawing.Point(10, 404)
        Me.SignalTypesEditButton.Name = "SignalTypesEditButton"
        Me.SignalTypesEditButton.Size = New System.Drawing.Size(110, 25)
        Me.SignalTypesEditButton.TabIndex = 13
        Me.SignalTypesEditButton.Values.Text = "Signal types..."
        AddHandler Me.SignalTypesEditButton.Click, AddressOf Me.OnShowOptionsClick
        '
        'TestButton
        '
        Me.TestButton.Location = New System.Drawing.Point(126, 404)
        Me.TestButton.Name = "TestButton"
        Me.TestButton.Size = New System.Drawing.Size(110, 25)
        Me.TestButton.TabIndex = 14
        Me.TestButton.Values.Text = "Test"
        AddHandler Me.TestButton.Click, AddressOf Me.OnIdleClick
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(600, 404)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(110, 25)
        Me.CloseButton.TabIndex = 15
        Me.CloseButton.Values.Text = "Close"
        AddHandler Me.CloseButton.Click, AddressOf Me.OnCloseClick
        '
        '_statusLabel
        '
        Me._statusLabel.Location = New System.Drawing.Point(10, 440)
        Me._statusLabel.Name = "StatusLabel"
        Me._statusLabel.Size = New System.Drawing.Size(700, 20)
        Me._statusLabel.Values.Text = ""
        '
        '_programProgressBar
        '
        Me._programProgressBar.Location = New System.Drawing.Point(10, 464)
        Me._programProgressBar.Name = "ProgramProgressBar"
        Me._programProgressBar.Size = New System.Drawing.Size(700, 19)
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(10, 488)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(700, 20)
        Me.KryptonLabel3.Values.Text = ""
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me._addr1Label)
        Me.KryptonPanel.Controls.Add(Me._addr1UpDown)
        Me.KryptonPanel.Controls.Add(Me._addr2Label)
        Me.KryptonPanel.Controls.Add(Me._addr2UpDown)
        Me.KryptonPanel.Controls.Add(Me.VersionLabel)
        Me.KryptonPanel.Controls.Add(Me.VersionTextBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.LbLed1)
        Me.KryptonPanel.Controls.Add(Me.LbLed2)
        Me.KryptonPanel.Controls.Add(Me.LbLed3)
        Me.KryptonPanel.Controls.Add(Me.LbLed4)
        Me.KryptonPanel.Controls.Add(Me.LbLed5)
        Me.KryptonPanel.Controls.Add(Me.LbLed6)
        Me.KryptonPanel.Controls.Add(Me.LbLed7)
        Me.KryptonPanel.Controls.Add(Me.LbLed8)
        Me.KryptonPanel.Controls.Add(Me.LbLed9)
        Me.KryptonPanel.Controls.Add(Me.LbLed10)
        Me.KryptonPanel.Controls.Add(Me.LbLed11)
        Me.KryptonPanel.Controls.Add(Me.LbLed12)
        Me.KryptonPanel.Controls.Add(Me.LbLed13)
        Me.KryptonPanel.Controls.Add(Me.LbLed14)
        Me.KryptonPanel.Controls.Add(Me.LbLed15)
        Me.KryptonPanel.Controls.Add(Me.LbLed16)
        Me.KryptonPanel.Controls.Add(Me.BitButtonPanel)
        Me.KryptonPanel.Controls.Add(Me.ExtendedReadButton)
        Me.KryptonPanel.Controls.Add(Me.ContinueExtendedReadButton)
        Me.KryptonPanel.Controls.Add(Me.CancelExtendedReadButton)
        Me.KryptonPanel.Controls.Add(Me.ExtendedProgButton)
        Me.KryptonPanel.Controls.Add(Me.ContinueExtendedWriteButton)
        Me.KryptonPanel.Controls.Add(Me.CancelExtendedWriteButton)
        Me.KryptonPanel.Controls.Add(Me.SignalTypesEditButton)
        Me.KryptonPanel.Controls.Add(Me.TestButton)
        Me.KryptonPanel.Controls.Add(Me.CloseButton)
        Me.KryptonPanel.Controls.Add(Me._statusLabel)
        Me.KryptonPanel.Controls.Add(Me._programProgressBar)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(720, 515)
        '
        'SignalMonitorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(720, 515)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SignalMonitorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Signal module programmer"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.SignalDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailwaysBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
