Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Leds

' Layout of the simple signal programmer, written from the control declarations in
' ProgramControl2.vb and what the logic in ProgramControl2.2.vb expects of each control.
' (ProgramControl2.Designer.vb holds a layout under other names that nothing here uses, bound to
' tables the signal data set does not have; it stays out of the build.)
' The LEDs and bit buttons are named by their number alone: the logic finds each by the number
' left in its name once the name prefix is taken out.
Partial Public NotInheritable Class ProgramControl2

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.KryptonGroup1 = New KryptonGroup()
        Me.ProgramButton = New KryptonButton()
        Me.DescriptionLabel = New KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProductLabel = New KryptonLabel()
        Me.ContinueButton = New KryptonButton()
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.StatusLabel = New KryptonLabel()
        Me.ProgramBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ResetButton = New KryptonButton()
        Me.ADDR1UpDown = New KryptonNumericUpDown()
        Me.ADDR1Label = New KryptonLabel()
        Me.SimpleTypeComboBox = New KryptonComboBox()
        Me.ADDR2Label = New KryptonLabel()
        Me.ADDR2UpDown = New KryptonNumericUpDown()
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
        Me.ExtendedReadBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ExtendedWriteBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.SignalDataSet = New SYNOLIA.SignalDataSet()
        Me.RailwaysBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.SoftSignalTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.SimpleProgTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.HardwareSignalTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.KryptonPanel3 = New KryptonPanel()
        Me.PinRadioButton = New KryptonRadioButton()
        Me.BitRadioButton = New KryptonRadioButton()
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
        Me.KryptonLabel1 = New KryptonLabel()
        Me.KryptonLabel2 = New KryptonLabel()
        Me.ExtendedModeButton = New KryptonButton()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.SignalDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailwaysBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleProgTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SignalDataSet
        '
        Me.SignalDataSet.DataSetName = "SignalDataSet"
        Me.SignalDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SimpleProgTypesBindingSource
        '
        Me.SimpleProgTypesBindingSource.DataSource = Me.SignalDataSet
        Me.SimpleProgTypesBindingSource.DataMember = Me.SignalDataSet.GetSimpleProgTypesTable().TableName
        '
        'SoftSignalTypesBindingSource
        '
        Me.SoftSignalTypesBindingSource.DataSource = Me.SignalDataSet
        Me.SoftSignalTypesBindingSource.DataMember = Me.SignalDataSet.GetSoftSignalPinsTable().TableName
        '
        'HardwareSignalTypesBindingSource
        '
        Me.HardwareSignalTypesBindingSource.DataSource = Me.SignalDataSet
        Me.HardwareSignalTypesBindingSource.DataMember = Me.SignalDataSet.GetHardwareEffectPinsTable().TableName
        '
        'RailwaysBindingSource
        '
        Me.RailwaysBindingSource.DataSource = Me.SignalDataSet
        Me.RailwaysBindingSource.DataMember = Me.SignalDataSet.GetRailways().TableName
        '
        'ProgramBackgroundWorker
        '
        Me.ProgramBackgroundWorker.WorkerReportsProgress = True
        Me.ProgramBackgroundWorker.WorkerSupportsCancellation = True
        AddHandler Me.ProgramBackgroundWorker.DoWork, AddressOf Me.OnWorkerDoWork
        AddHandler Me.ProgramBackgroundWorker.ProgressChanged, AddressOf Me.OnWorkerProgressChanged
        AddHandler Me.ProgramBackgroundWorker.RunWorkerCompleted, AddressOf Me.OnWorkerCompleted
        '
        'ExtendedReadBackgroundWorker
        '
        Me.ExtendedReadBackgroundWorker.WorkerReportsProgress = True
        Me.ExtendedReadBackgroundWorker.WorkerSupportsCancellation = True
        '
        'ExtendedWriteBackgroundWorker
        '
        Me.ExtendedWriteBackgroundWorker.WorkerReportsProgress = True
        Me.ExtendedWriteBackgroundWorker.WorkerSupportsCancellation = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'ProductLabel
        '
        Me.ProductLabel.Location = New System.Drawing.Point(72, 6)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(360, 20)
        Me.ProductLabel.Values.Text = "Signal programmer"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(72, 30)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(360, 20)
        Me.DescriptionLabel.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(6, 64)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel1.Values.Text = "Type:"
        '
        'SimpleTypeComboBox
        '
        Me.SimpleTypeComboBox.DataSource = Me.SimpleProgTypesBindingSource
        Me.SimpleTypeComboBox.DisplayMember = Me.SignalDataSet.GetSimpleProgTypesTable().GetNameColumn().ColumnName
        Me.SimpleTypeComboBox.ValueMember = Me.SignalDataSet.GetSimpleProgTypesTable().GetIdColumn().ColumnName
        Me.SimpleTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SimpleTypeComboBox.Location = New System.Drawing.Point(90, 62)
        Me.SimpleTypeComboBox.Name = "SimpleTypeComboBox"
        Me.SimpleTypeComboBox.Size = New System.Drawing.Size(340, 21)
        Me.SimpleTypeComboBox.TabIndex = 0
        '
        'ADDR1Label
        '
        Me.ADDR1Label.Location = New System.Drawing.Point(6, 94)
        Me.ADDR1Label.Name = "ADDR1Label"
        Me.ADDR1Label.Size = New System.Drawing.Size(80, 20)
        Me.ADDR1Label.Values.Text = "Address:"
        '
        'ADDR1UpDown
        '
        Me.ADDR1UpDown.Location = New System.Drawing.Point(90, 92)
        Me.ADDR1UpDown.Maximum = New Decimal(111)
        Me.ADDR1UpDown.Minimum = New Decimal(0)
        Me.ADDR1UpDown.Name = "ADDR1UpDown"
        Me.ADDR1UpDown.Size = New System.Drawing.Size(60, 22)
        Me.ADDR1UpDown.TabIndex = 1
        '
        'ADDR2Label
        '
        Me.ADDR2Label.Location = New System.Drawing.Point(170, 94)
        Me.ADDR2Label.Name = "ADDR2Label"
        Me.ADDR2Label.Size = New System.Drawing.Size(100, 20)
        Me.ADDR2Label.Values.Text = "2nd address:"
        Me.ADDR2Label.Visible = False
        '
        'ADDR2UpDown
        '
        Me.ADDR2UpDown.Location = New System.Drawing.Point(275, 92)
        Me.ADDR2UpDown.Maximum = New Decimal(111)
        Me.ADDR2UpDown.Minimum = New Decimal(0)
        Me.ADDR2UpDown.Name = "ADDR2UpDown"
        Me.ADDR2UpDown.Size = New System.Drawing.Size(60, 22)
        Me.ADDR2UpDown.TabIndex = 2
        Me.ADDR2UpDown.Visible = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(6, 122)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel2.Values.Text = "Outputs"
        '
        'PinRadioButton
        '
        Me.PinRadioButton.Checked = True
        Me.PinRadioButton.Location = New System.Drawing.Point(90, 122)
        Me.PinRadioButton.Name = "PinRadioButton"
        Me.PinRadioButton.Size = New System.Drawing.Size(60, 20)
        Me.PinRadioButton.Values.Text = "Pins"
        '
        'BitRadioButton
        '
        Me.BitRadioButton.Location = New System.Drawing.Point(155, 122)
        Me.BitRadioButton.Name = "BitRadioButton"
        Me.BitRadioButton.Size = New System.Drawing.Size(60, 20)
        Me.BitRadioButton.Values.Text = "Bits"
        '
        'LbLed1
        '
        Me.LbLed1.Label = "1"
        Me.LbLed1.LedColor = System.Drawing.Color.Black
        Me.LbLed1.Location = New System.Drawing.Point(0, 0)
        Me.LbLed1.Name = "1"
        Me.LbLed1.Size = New System.Drawing.Size(44, 46)
        Me.LbLed1.State = LBLed.LedState.Off
        '
        'LbLed2
        '
        Me.LbLed2.Label = "2"
        Me.LbLed2.LedColor = System.Drawing.Color.Black
        Me.LbLed2.Location = New System.Drawing.Point(50, 0)
        Me.LbLed2.Name = "2"
        Me.LbLed2.Size = New System.Drawing.Size(44, 46)
        Me.LbLed2.State = LBLed.LedState.Off
        '
        'LbLed3
        '
        Me.LbLed3.Label = "3"
        Me.LbLed3.LedColor = System.Drawing.Color.Black
        Me.LbLed3.Location = New System.Drawing.Point(100, 0)
        Me.LbLed3.Name = "3"
        Me.LbLed3.Size = New System.Drawing.Size(44, 46)
        Me.LbLed3.State = LBLed.LedState.Off
        '
        'LbLed4
        '
        Me.LbLed4.Label = "4"
        Me.LbLed4.LedColor = System.Drawing.Color.Black
        Me.LbLed4.Location = New System.Drawing.Point(150, 0)
        Me.LbLed4.Name = "4"
        Me.LbLed4.Size = New System.Drawing.Size(44, 46)
        Me.LbLed4.State = LBLed.LedState.Off
        '
        'LbLed5
        '
        Me.LbLed5.Label = "5"
        Me.LbLed5.LedColor = System.Drawing.Color.Black
        Me.LbLed5.Location = New System.Drawing.Point(200, 0)
        Me.LbLed5.Name = "5"
        Me.LbLed5.Size = New System.Drawing.Size(44, 46)
        Me.LbLed5.State = LBLed.LedState.Off
        '
        'LbLed6
        '
        Me.LbLed6.Label = "6"
        Me.LbLed6.LedColor = System.Drawing.Color.Black
        Me.LbLed6.Location = New System.Drawing.Point(250, 0)
        Me.LbLed6.Name = "6"
        Me.LbLed6.Size = New System.Drawing.Size(44, 46)
        Me.LbLed6.State = LBLed.LedState.Off
        '
        'LbLed7
        '
        Me.LbLed7.Label = "7"
        Me.LbLed7.LedColor = System.Drawing.Color.Black
        Me.LbLed7.Location = New System.Drawing.Point(300, 0)
        Me.LbLed7.Name = "7"
        Me.LbLed7.Size = New System.Drawing.Size(44, 46)
        Me.LbLed7.State = LBLed.LedState.Off
        '
        'LbLed8
        '
        Me.LbLed8.Label = "8"
        Me.LbLed8.LedColor = System.Drawing.Color.Black
        Me.LbLed8.Location = New System.Drawing.Point(350, 0)
        Me.LbLed8.Name = "8"
        Me.LbLed8.Size = New System.Drawing.Size(44, 46)
        Me.LbLed8.State = LBLed.LedState.Off
        '
        'LbLed9
        '
        Me.LbLed9.Label = "9"
        Me.LbLed9.LedColor = System.Drawing.Color.Black
        Me.LbLed9.Location = New System.Drawing.Point(0, 48)
        Me.LbLed9.Name = "9"
        Me.LbLed9.Size = New System.Drawing.Size(44, 46)
        Me.LbLed9.State = LBLed.LedState.Off
        '
        'LbLed10
        '
        Me.LbLed10.Label = "10"
        Me.LbLed10.LedColor = System.Drawing.Color.Black
        Me.LbLed10.Location = New System.Drawing.Point(50, 48)
        Me.LbLed10.Name = "10"
        Me.LbLed10.Size = New System.Drawing.Size(44, 46)
        Me.LbLed10.State = LBLed.LedState.Off
        '
        'LbLed11
        '
        Me.LbLed11.Label = "11"
        Me.LbLed11.LedColor = System.Drawing.Color.Black
        Me.LbLed11.Location = New System.Drawing.Point(100, 48)
        Me.LbLed11.Name = "11"
        Me.LbLed11.Size = New System.Drawing.Size(44, 46)
        Me.LbLed11.State = LBLed.LedState.Off
        '
        'LbLed12
        '
        Me.LbLed12.Label = "12"
        Me.LbLed12.LedColor = System.Drawing.Color.Black
        Me.LbLed12.Location = New System.Drawing.Point(150, 48)
        Me.LbLed12.Name = "12"
        Me.LbLed12.Size = New System.Drawing.Size(44, 46)
        Me.LbLed12.State = LBLed.LedState.Off
        '
        'LbLed13
        '
        Me.LbLed13.Label = "13"
        Me.LbLed13.LedColor = System.Drawing.Color.Black
        Me.LbLed13.Location = New System.Drawing.Point(200, 48)
        Me.LbLed13.Name = "13"
        Me.LbLed13.Size = New System.Drawing.Size(44, 46)
        Me.LbLed13.State = LBLed.LedState.Off
        '
        'LbLed14
        '
        Me.LbLed14.Label = "14"
        Me.LbLed14.LedColor = System.Drawing.Color.Black
        Me.LbLed14.Location = New System.Drawing.Point(250, 48)
        Me.LbLed14.Name = "14"
        Me.LbLed14.Size = New System.Drawing.Size(44, 46)
        Me.LbLed14.State = LBLed.LedState.Off
        '
        'LbLed15
        '
        Me.LbLed15.Label = "15"
        Me.LbLed15.LedColor = System.Drawing.Color.Black
        Me.LbLed15.Location = New System.Drawing.Point(300, 48)
        Me.LbLed15.Name = "15"
        Me.LbLed15.Size = New System.Drawing.Size(44, 46)
        Me.LbLed15.State = LBLed.LedState.Off
        '
        'LbLed16
        '
        Me.LbLed16.Label = "16"
        Me.LbLed16.LedColor = System.Drawing.Color.Black
        Me.LbLed16.Location = New System.Drawing.Point(350, 48)
        Me.LbLed16.Name = "16"
        Me.LbLed16.Size = New System.Drawing.Size(44, 46)
        Me.LbLed16.State = LBLed.LedState.Off
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Location = New System.Drawing.Point(6, 146)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(400, 96)
        Me.KryptonPanel3.Controls.Add(Me.LbLed1)
        Me.KryptonPanel3.Controls.Add(Me.LbLed2)
        Me.KryptonPanel3.Controls.Add(Me.LbLed3)
        Me.KryptonPanel3.Controls.Add(Me.LbLed4)
        Me.KryptonPanel3.Controls.Add(Me.LbLed5)
        Me.KryptonPanel3.Controls.Add(Me.LbLed6)
        Me.KryptonPanel3.Controls.Add(Me.LbLed7)
        Me.KryptonPanel3.Controls.Add(Me.LbLed8)
        Me.KryptonPanel3.Controls.Add(Me.LbLed9)
        Me.KryptonPanel3.Controls.Add(Me.LbLed10)
        Me.KryptonPanel3.Controls.Add(Me.LbLed11)
        Me.KryptonPanel3.Controls.Add(Me.LbLed12)
        Me.KryptonPanel3.Controls.Add(Me.LbLed13)
        Me.KryptonPanel3.Controls.Add(Me.LbLed14)
        Me.KryptonPanel3.Controls.Add(Me.LbLed15)
        Me.KryptonPanel3.Controls.Add(Me.LbLed16)
        '
        'KryptonCheckButton1
        '
        Me.KryptonCheckButton1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonCheckButton1.Name = "1"
        Me.KryptonCheckButton1.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton1.TabStop = False
        Me.KryptonCheckButton1.Values.Text = "1"
        '
        'KryptonCheckButton2
        '
        Me.KryptonCheckButton2.Location = New System.Drawing.Point(50, 0)
        Me.KryptonCheckButton2.Name = "2"
        Me.KryptonCheckButton2.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton2.TabStop = False
        Me.KryptonCheckButton2.Values.Text = "2"
        '
        'KryptonCheckButton3
        '
        Me.KryptonCheckButton3.Location = New System.Drawing.Point(100, 0)
        Me.KryptonCheckButton3.Name = "3"
        Me.KryptonCheckButton3.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton3.TabStop = False
        Me.KryptonCheckButton3.Values.Text = "3"
        '
        'KryptonCheckButton4
        '
        Me.KryptonCheckButton4.Location = New System.Drawing.Point(150, 0)
        Me.KryptonCheckButton4.Name = "4"
        Me.KryptonCheckButton4.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton4.TabStop = False
        Me.KryptonCheckButton4.Values.Text = "4"
        '
        'KryptonCheckButton5
        '
        Me.KryptonCheckButton5.Location = New System.Drawing.Point(200, 0)
        Me.KryptonCheckButton5.Name = "5"
        Me.KryptonCheckButton5.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton5.TabStop = False
        Me.KryptonCheckButton5.Values.Text = "5"
        '
        'KryptonCheckButton6
        '
        Me.KryptonCheckButton6.Location = New System.Drawing.Point(250, 0)
        Me.KryptonCheckButton6.Name = "6"
        Me.KryptonCheckButton6.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton6.TabStop = False
        Me.KryptonCheckButton6.Values.Text = "6"
        '
        'KryptonCheckButton7
        '
        Me.KryptonCheckButton7.Location = New System.Drawing.Point(300, 0)
        Me.KryptonCheckButton7.Name = "7"
        Me.KryptonCheckButton7.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton7.TabStop = False
        Me.KryptonCheckButton7.Values.Text = "7"
        '
        'KryptonCheckButton8
        '
        Me.KryptonCheckButton8.Location = New System.Drawing.Point(350, 0)
        Me.KryptonCheckButton8.Name = "8"
        Me.KryptonCheckButton8.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton8.TabStop = False
        Me.KryptonCheckButton8.Values.Text = "8"
        '
        'KryptonCheckButton9
        '
        Me.KryptonCheckButton9.Location = New System.Drawing.Point(0, 0)
        Me.KryptonCheckButton9.Name = "9"
        Me.KryptonCheckButton9.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton9.TabStop = False
        Me.KryptonCheckButton9.Values.Text = "9"
        '
        'KryptonCheckButton10
        '
        Me.KryptonCheckButton10.Location = New System.Drawing.Point(50, 0)
        Me.KryptonCheckButton10.Name = "10"
        Me.KryptonCheckButton10.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton10.TabStop = False
        Me.KryptonCheckButton10.Values.Text = "10"
        '
        'KryptonCheckButton11
        '
        Me.KryptonCheckButton11.Location = New System.Drawing.Point(100, 0)
        Me.KryptonCheckButton11.Name = "11"
        Me.KryptonCheckButton11.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton11.TabStop = False
        Me.KryptonCheckButton11.Values.Text = "11"
        '
        'KryptonCheckButton12
        '
        Me.KryptonCheckButton12.Location = New System.Drawing.Point(150, 0)
        Me.KryptonCheckButton12.Name = "12"
        Me.KryptonCheckButton12.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton12.TabStop = False
        Me.KryptonCheckButton12.Values.Text = "12"
        '
        'KryptonCheckButton13
        '
        Me.KryptonCheckButton13.Location = New System.Drawing.Point(200, 0)
        Me.KryptonCheckButton13.Name = "13"
        Me.KryptonCheckButton13.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton13.TabStop = False
        Me.KryptonCheckButton13.Values.Text = "13"
        '
        'KryptonCheckButton14
        '
        Me.KryptonCheckButton14.Location = New System.Drawing.Point(250, 0)
        Me.KryptonCheckButton14.Name = "14"
        Me.KryptonCheckButton14.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton14.TabStop = False
        Me.KryptonCheckButton14.Values.Text = "14"
        '
        'KryptonCheckButton15
        '
        Me.KryptonCheckButton15.Location = New System.Drawing.Point(300, 0)
        Me.KryptonCheckButton15.Name = "15"
        Me.KryptonCheckButton15.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton15.TabStop = False
        Me.KryptonCheckButton15.Values.Text = "15"
        '
        'KryptonCheckButton16
        '
        Me.KryptonCheckButton16.Location = New System.Drawing.Point(350, 0)
        Me.KryptonCheckButton16.Name = "16"
        Me.KryptonCheckButton16.Size = New System.Drawing.Size(48, 26)
        Me.KryptonCheckButton16.TabStop = False
        Me.KryptonCheckButton16.Values.Text = "16"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(48, 0)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(98, 0)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge3
        '
        Me.KryptonBorderEdge3.Location = New System.Drawing.Point(148, 0)
        Me.KryptonBorderEdge3.Name = "KryptonBorderEdge3"
        Me.KryptonBorderEdge3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge3.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge4
        '
        Me.KryptonBorderEdge4.Location = New System.Drawing.Point(198, 0)
        Me.KryptonBorderEdge4.Name = "KryptonBorderEdge4"
        Me.KryptonBorderEdge4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge4.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge5
        '
        Me.KryptonBorderEdge5.Location = New System.Drawing.Point(248, 0)
        Me.KryptonBorderEdge5.Name = "KryptonBorderEdge5"
        Me.KryptonBorderEdge5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge5.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge6
        '
        Me.KryptonBorderEdge6.Location = New System.Drawing.Point(298, 0)
        Me.KryptonBorderEdge6.Name = "KryptonBorderEdge6"
        Me.KryptonBorderEdge6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge6.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge7
        '
        Me.KryptonBorderEdge7.Location = New System.Drawing.Point(348, 0)
        Me.KryptonBorderEdge7.Name = "KryptonBorderEdge7"
        Me.KryptonBorderEdge7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge7.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge8
        '
        Me.KryptonBorderEdge8.Location = New System.Drawing.Point(48, 0)
        Me.KryptonBorderEdge8.Name = "KryptonBorderEdge8"
        Me.KryptonBorderEdge8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge8.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge9
        '
        Me.KryptonBorderEdge9.Location = New System.Drawing.Point(98, 0)
        Me.KryptonBorderEdge9.Name = "KryptonBorderEdge9"
        Me.KryptonBorderEdge9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge9.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge10
        '
        Me.KryptonBorderEdge10.Location = New System.Drawing.Point(148, 0)
        Me.KryptonBorderEdge10.Name = "KryptonBorderEdge10"
        Me.KryptonBorderEdge10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge10.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge11
        '
        Me.KryptonBorderEdge11.Location = New System.Drawing.Point(198, 0)
        Me.KryptonBorderEdge11.Name = "KryptonBorderEdge11"
        Me.KryptonBorderEdge11.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge11.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge12
        '
        Me.KryptonBorderEdge12.Location = New System.Drawing.Point(248, 0)
        Me.KryptonBorderEdge12.Name = "KryptonBorderEdge12"
        Me.KryptonBorderEdge12.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge12.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge13
        '
        Me.KryptonBorderEdge13.Location = New System.Drawing.Point(298, 0)
        Me.KryptonBorderEdge13.Name = "KryptonBorderEdge13"
        Me.KryptonBorderEdge13.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge13.Size = New System.Drawing.Size(1, 26)
        '
        'KryptonBorderEdge14
        '
        Me.KryptonBorderEdge14.Location = New System.Drawing.Point(348, 0)
        Me.KryptonBorderEdge14.Name = "KryptonBorderEdge14"
        Me.KryptonBorderEdge14.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge14.Size = New System.Drawing.Size(1, 26)
        '
        'LowerBitButtonPanel
        '
        Me.LowerBitButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.LowerBitButtonPanel.Name = "LowerBitButtonPanel"
        Me.LowerBitButtonPanel.Size = New System.Drawing.Size(400, 26)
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
        Me.UpperBitButtonPanel.Location = New System.Drawing.Point(0, 30)
        Me.UpperBitButtonPanel.Name = "UpperBitButtonPanel"
        Me.UpperBitButtonPanel.Size = New System.Drawing.Size(400, 26)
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
        Me.BitButtonPanel.Location = New System.Drawing.Point(6, 246)
        Me.BitButtonPanel.Name = "BitButtonPanel"
        Me.BitButtonPanel.Size = New System.Drawing.Size(400, 56)
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(6, 308)
        Me.ProgramButton.Name = "ProgramButton"
        Me.ProgramButton.Size = New System.Drawing.Size(100, 25)
        Me.ProgramButton.TabIndex = 3
        Me.ProgramButton.Values.Text = "Program"
        AddHandler Me.ProgramButton.Click, AddressOf Me.OnStartClick
        '
        'ContinueButton
        '
        Me.ContinueButton.Location = New System.Drawing.Point(112, 308)
        Me.ContinueButton.Name = "ContinueButton"
        Me.ContinueButton.Size = New System.Drawing.Size(100, 25)
        Me.ContinueButton.TabIndex = 4
        Me.ContinueButton.Values.Text = "Continue"
        Me.ContinueButton.Visible = False
        AddHandler Me.ContinueButton.Click, AddressOf Me.OnStopClick
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(218, 308)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(100, 25)
        Me.ResetButton.TabIndex = 5
        Me.ResetButton.Values.Text = "Reset"
        AddHandler Me.ResetButton.Click, AddressOf Me.OnResetClick
        '
        'ExtendedModeButton
        '
        Me.ExtendedModeButton.Location = New System.Drawing.Point(324, 308)
        Me.ExtendedModeButton.Name = "ExtendedModeButton"
        Me.ExtendedModeButton.Size = New System.Drawing.Size(106, 25)
        Me.ExtendedModeButton.TabIndex = 6
        Me.ExtendedModeButton.Values.Text = "Extended..."
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(6, 340)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(424, 20)
        Me.StatusLabel.Values.Text = ""
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.Location = New System.Drawing.Point(6, 364)
        Me.ProgramProgressBar.Name = "ProgramProgressBar"
        Me.ProgramProgressBar.Size = New System.Drawing.Size(424, 19)
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Panel.Name = "KryptonGroup1Panel"
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProductLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DescriptionLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.SimpleTypeComboBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1Label)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR1UpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR2Label)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ADDR2UpDown)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PinRadioButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.BitRadioButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonPanel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.BitButtonPanel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ContinueButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ResetButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ExtendedModeButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.StatusLabel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgramProgressBar)
        Me.KryptonGroup1.Size = New System.Drawing.Size(440, 392)
        '
        'ProgramControl2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Name = "ProgramControl2"
        Me.Size = New System.Drawing.Size(440, 392)
        CType(Me.SignalDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailwaysBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleProgTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
