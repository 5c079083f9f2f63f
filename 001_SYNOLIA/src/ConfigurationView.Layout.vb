Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class ConfigurationView

    ''' <summary>
    ''' The layout of the declared controls: the device row (list, led, rescan, apply, edit, delete,
    ''' save, cancel, active), the general values, the drive keys with F0-F8, the extended keys F9-F16
    ''' and the switch grid. The handlers of ConfigurationView.3/.4 and the joystick's events are
    ''' wired at its end. KryptonButton30/31/32 are declared but nothing uses them: they stay hidden.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.DeviceListComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.AttachedLED = New LBSoft.IndustrialCtrls.Leds.LBLed()
        Me.ReloadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton23 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.EditButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DeleteButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ActiveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NoteLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CentralGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ControlPadNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LocoImpulsNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SwitchImpulsNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DigitalRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.AnalogRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.DriveGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.CalibrateButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ExtendedGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SwitchGroupBox = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.SwitchDataGridView = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ButtonColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn()
        Me.BusColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewComboBoxColumn()
        Me.AddrColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewNumericUpDownColumn()
        Me.BitColumn = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewNumericUpDownColumn()
        Me.KryptonButton30 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton31 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton32 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.STARTButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.STARTTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.DirectionButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DirectionTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.OFFButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OFFTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HoldButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.HoldTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LocoUpButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LocoUpTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LocoDownButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LocoDownTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.AxisButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.AxisTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.POVButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.POVTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F0Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F0TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F1Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F1TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F2Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F2TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F3Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F3TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F4Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F4TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F5Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F5TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F6Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F6TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F7Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F7TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F8Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F8TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F9TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F10Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F10TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F11Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F11TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F12Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F12TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F13Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F13TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F14Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F14TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F15Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F15TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.F16Button = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.F16TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge3 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge4 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge5 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge6 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge7 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge8 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge9 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge10 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge11 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge12 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge13 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge14 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwitchDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(519, 108)
        Me.KryptonGroupBox1.Text = "Joystick"
        Me.KryptonGroupBox1.TabIndex = 1
        Me.KryptonPanel1.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonGroupBox1.Panel.Name = "KryptonGroupBox1Panel"
        '
        'DeviceListComboBox
        '
        Me.DeviceListComboBox.Name = "DeviceListComboBox"
        Me.DeviceListComboBox.Location = New System.Drawing.Point(8, 4)
        Me.DeviceListComboBox.Size = New System.Drawing.Size(300, 21)
        Me.DeviceListComboBox.TabIndex = 2
        Me.DeviceListComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.DeviceListComboBox)
        '
        'AttachedLED
        '
        Me.AttachedLED.Name = "AttachedLED"
        Me.AttachedLED.Location = New System.Drawing.Point(316, 4)
        Me.AttachedLED.Size = New System.Drawing.Size(20, 20)
        Me.AttachedLED.LedColor = System.Drawing.Color.Red
        Me.AttachedLED.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.AttachedLED)
        '
        'ReloadButton
        '
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Location = New System.Drawing.Point(344, 2)
        Me.ReloadButton.Size = New System.Drawing.Size(80, 25)
        Me.ReloadButton.Text = "Rescan"
        Me.ReloadButton.TabIndex = 3
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.ReloadButton)
        '
        'KryptonButton23
        '
        Me.KryptonButton23.Name = "KryptonButton23"
        Me.KryptonButton23.Location = New System.Drawing.Point(428, 2)
        Me.KryptonButton23.Size = New System.Drawing.Size(80, 25)
        Me.KryptonButton23.Text = "Apply"
        Me.KryptonButton23.TabIndex = 4
        Me.KryptonButton23.Enabled = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonButton23)
        '
        'EditButton
        '
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Location = New System.Drawing.Point(8, 32)
        Me.EditButton.Size = New System.Drawing.Size(80, 25)
        Me.EditButton.Text = "Edit"
        Me.EditButton.TabIndex = 5
        Me.EditButton.Enabled = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.EditButton)
        '
        'DeleteButton
        '
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Location = New System.Drawing.Point(92, 32)
        Me.DeleteButton.Size = New System.Drawing.Size(80, 25)
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.TabIndex = 6
        Me.DeleteButton.Enabled = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.DeleteButton)
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Location = New System.Drawing.Point(176, 32)
        Me.SaveButton.Size = New System.Drawing.Size(80, 25)
        Me.SaveButton.Text = "Save"
        Me.SaveButton.TabIndex = 7
        Me.SaveButton.Visible = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.SaveButton)
        '
        'CancelButton
        '
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Location = New System.Drawing.Point(260, 32)
        Me.CancelButton.Size = New System.Drawing.Size(80, 25)
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Visible = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.CancelButton)
        '
        'ActiveCheckBox
        '
        Me.ActiveCheckBox.Name = "ActiveCheckBox"
        Me.ActiveCheckBox.Location = New System.Drawing.Point(348, 36)
        Me.ActiveCheckBox.Size = New System.Drawing.Size(120, 20)
        Me.ActiveCheckBox.Text = "Active"
        Me.ActiveCheckBox.TabIndex = 9
        Me.ActiveCheckBox.Enabled = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.ActiveCheckBox)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(480, 32)
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.PictureBox1)
        '
        'NoteLabel
        '
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Location = New System.Drawing.Point(8, 62)
        Me.NoteLabel.Size = New System.Drawing.Size(500, 20)
        Me.NoteLabel.Text = ""
        Me.NoteLabel.Visible = False
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.NoteLabel)
        '
        'CentralGroupBox
        '
        Me.CentralGroupBox.Name = "CentralGroupBox"
        Me.CentralGroupBox.Location = New System.Drawing.Point(4, 112)
        Me.CentralGroupBox.Size = New System.Drawing.Size(519, 74)
        Me.CentralGroupBox.Text = "General"
        Me.CentralGroupBox.TabIndex = 10
        Me.KryptonPanel1.Controls.Add(Me.CentralGroupBox)
        Me.CentralGroupBox.Panel.Name = "CentralGroupBoxPanel"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel1.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel1.Text = "Cab"
        Me.CentralGroupBox.Panel.Controls.Add(Me.KryptonLabel1)
        '
        'ControlPadNumericUpDown
        '
        Me.ControlPadNumericUpDown.Name = "ControlPadNumericUpDown"
        Me.ControlPadNumericUpDown.Location = New System.Drawing.Point(70, 4)
        Me.ControlPadNumericUpDown.Size = New System.Drawing.Size(60, 22)
        Me.ControlPadNumericUpDown.TabIndex = 11
        Me.ControlPadNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ControlPadNumericUpDown.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.ControlPadNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CentralGroupBox.Panel.Controls.Add(Me.ControlPadNumericUpDown)
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Location = New System.Drawing.Point(140, 6)
        Me.KryptonLabel2.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel2.Text = "Loco impulse (ms)"
        Me.CentralGroupBox.Panel.Controls.Add(Me.KryptonLabel2)
        '
        'LocoImpulsNumericUpDown
        '
        Me.LocoImpulsNumericUpDown.Name = "LocoImpulsNumericUpDown"
        Me.LocoImpulsNumericUpDown.Location = New System.Drawing.Point(252, 4)
        Me.LocoImpulsNumericUpDown.Size = New System.Drawing.Size(70, 22)
        Me.LocoImpulsNumericUpDown.TabIndex = 12
        Me.LocoImpulsNumericUpDown.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.LocoImpulsNumericUpDown.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LocoImpulsNumericUpDown.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LocoImpulsNumericUpDown.Value = New Decimal(New Integer() {500, 0, 0, 0})
        Me.CentralGroupBox.Panel.Controls.Add(Me.LocoImpulsNumericUpDown)
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Location = New System.Drawing.Point(330, 6)
        Me.KryptonLabel3.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel3.Text = "Switch impulse (ms)"
        Me.CentralGroupBox.Panel.Controls.Add(Me.KryptonLabel3)
        '
        'SwitchImpulsNumericUpDown
        '
        Me.SwitchImpulsNumericUpDown.Name = "SwitchImpulsNumericUpDown"
        Me.SwitchImpulsNumericUpDown.Location = New System.Drawing.Point(442, 4)
        Me.SwitchImpulsNumericUpDown.Size = New System.Drawing.Size(70, 22)
        Me.SwitchImpulsNumericUpDown.TabIndex = 13
        Me.SwitchImpulsNumericUpDown.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SwitchImpulsNumericUpDown.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SwitchImpulsNumericUpDown.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SwitchImpulsNumericUpDown.Value = New Decimal(New Integer() {500, 0, 0, 0})
        Me.CentralGroupBox.Panel.Controls.Add(Me.SwitchImpulsNumericUpDown)
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 30)
        Me.KryptonLabel4.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel4.Text = "Axis"
        Me.CentralGroupBox.Panel.Controls.Add(Me.KryptonLabel4)
        '
        'DigitalRadioButton
        '
        Me.DigitalRadioButton.Name = "DigitalRadioButton"
        Me.DigitalRadioButton.Location = New System.Drawing.Point(70, 30)
        Me.DigitalRadioButton.Size = New System.Drawing.Size(80, 20)
        Me.DigitalRadioButton.Text = "Digital"
        Me.DigitalRadioButton.TabIndex = 14
        Me.DigitalRadioButton.Checked = True
        Me.CentralGroupBox.Panel.Controls.Add(Me.DigitalRadioButton)
        '
        'AnalogRadioButton
        '
        Me.AnalogRadioButton.Name = "AnalogRadioButton"
        Me.AnalogRadioButton.Location = New System.Drawing.Point(160, 30)
        Me.AnalogRadioButton.Size = New System.Drawing.Size(80, 20)
        Me.AnalogRadioButton.Text = "Analog"
        Me.AnalogRadioButton.TabIndex = 15
        Me.CentralGroupBox.Panel.Controls.Add(Me.AnalogRadioButton)
        Me.CentralGroupBox.Enabled = False
        '
        'DriveGroupBox
        '
        Me.DriveGroupBox.Name = "DriveGroupBox"
        Me.DriveGroupBox.Location = New System.Drawing.Point(4, 188)
        Me.DriveGroupBox.Size = New System.Drawing.Size(257, 428)
        Me.DriveGroupBox.Text = "Drive"
        Me.DriveGroupBox.TabIndex = 16
        Me.KryptonPanel1.Controls.Add(Me.DriveGroupBox)
        Me.DriveGroupBox.Panel.Name = "DriveGroupBoxPanel"
        Me.DriveGroupBox.Enabled = False
        '
        'STARTButton
        '
        Me.STARTButton.Name = "STARTButton"
        Me.STARTButton.Location = New System.Drawing.Point(8, 4)
        Me.STARTButton.Size = New System.Drawing.Size(90, 22)
        Me.STARTButton.Text = "Start"
        Me.STARTButton.TabIndex = 17
        Me.DriveGroupBox.Panel.Controls.Add(Me.STARTButton)
        '
        'STARTTextBox
        '
        Me.STARTTextBox.Name = "STARTTextBox"
        Me.STARTTextBox.Location = New System.Drawing.Point(104, 5)
        Me.STARTTextBox.Size = New System.Drawing.Size(60, 20)
        Me.STARTTextBox.Text = ""
        Me.STARTTextBox.TabIndex = 18
        Me.DriveGroupBox.Panel.Controls.Add(Me.STARTTextBox)
        '
        'DirectionButton
        '
        Me.DirectionButton.Name = "DirectionButton"
        Me.DirectionButton.Location = New System.Drawing.Point(8, 28)
        Me.DirectionButton.Size = New System.Drawing.Size(90, 22)
        Me.DirectionButton.Text = "Direction"
        Me.DirectionButton.TabIndex = 19
        Me.DriveGroupBox.Panel.Controls.Add(Me.DirectionButton)
        '
        'DirectionTextBox
        '
        Me.DirectionTextBox.Name = "DirectionTextBox"
        Me.DirectionTextBox.Location = New System.Drawing.Point(104, 29)
        Me.DirectionTextBox.Size = New System.Drawing.Size(60, 20)
        Me.DirectionTextBox.Text = ""
        Me.DirectionTextBox.TabIndex = 20
        Me.DriveGroupBox.Panel.Controls.Add(Me.DirectionTextBox)
        '
        'OFFButton
        '
        Me.OFFButton.Name = "OFFButton"
        Me.OFFButton.Location = New System.Drawing.Point(8, 52)
        Me.OFFButton.Size = New System.Drawing.Size(90, 22)
        Me.OFFButton.Text = "Off"
        Me.OFFButton.TabIndex = 21
        Me.DriveGroupBox.Panel.Controls.Add(Me.OFFButton)
        '
        'OFFTextBox
        '
        Me.OFFTextBox.Name = "OFFTextBox"
        Me.OFFTextBox.Location = New System.Drawing.Point(104, 53)
        Me.OFFTextBox.Size = New System.Drawing.Size(60, 20)
        Me.OFFTextBox.Text = ""
        Me.OFFTextBox.TabIndex = 22
        Me.DriveGroupBox.Panel.Controls.Add(Me.OFFTextBox)
        '
        'HoldButton
        '
        Me.HoldButton.Name = "HoldButton"
        Me.HoldButton.Location = New System.Drawing.Point(8, 76)
        Me.HoldButton.Size = New System.Drawing.Size(90, 22)
        Me.HoldButton.Text = "Hold"
        Me.HoldButton.TabIndex = 23
        Me.DriveGroupBox.Panel.Controls.Add(Me.HoldButton)
        '
        'HoldTextBox
        '
        Me.HoldTextBox.Name = "HoldTextBox"
        Me.HoldTextBox.Location = New System.Drawing.Point(104, 77)
        Me.HoldTextBox.Size = New System.Drawing.Size(60, 20)
        Me.HoldTextBox.Text = ""
        Me.HoldTextBox.TabIndex = 24
        Me.DriveGroupBox.Panel.Controls.Add(Me.HoldTextBox)
        '
        'LocoUpButton
        '
        Me.LocoUpButton.Name = "LocoUpButton"
        Me.LocoUpButton.Location = New System.Drawing.Point(8, 100)
        Me.LocoUpButton.Size = New System.Drawing.Size(90, 22)
        Me.LocoUpButton.Text = "Loco +"
        Me.LocoUpButton.TabIndex = 25
        Me.DriveGroupBox.Panel.Controls.Add(Me.LocoUpButton)
        '
        'LocoUpTextBox
        '
        Me.LocoUpTextBox.Name = "LocoUpTextBox"
        Me.LocoUpTextBox.Location = New System.Drawing.Point(104, 101)
        Me.LocoUpTextBox.Size = New System.Drawing.Size(60, 20)
        Me.LocoUpTextBox.Text = ""
        Me.LocoUpTextBox.TabIndex = 26
        Me.DriveGroupBox.Panel.Controls.Add(Me.LocoUpTextBox)
        '
        'LocoDownButton
        '
        Me.LocoDownButton.Name = "LocoDownButton"
        Me.LocoDownButton.Location = New System.Drawing.Point(8, 124)
        Me.LocoDownButton.Size = New System.Drawing.Size(90, 22)
        Me.LocoDownButton.Text = "Loco -"
        Me.LocoDownButton.TabIndex = 27
        Me.DriveGroupBox.Panel.Controls.Add(Me.LocoDownButton)
        '
        'LocoDownTextBox
        '
        Me.LocoDownTextBox.Name = "LocoDownTextBox"
        Me.LocoDownTextBox.Location = New System.Drawing.Point(104, 125)
        Me.LocoDownTextBox.Size = New System.Drawing.Size(60, 20)
        Me.LocoDownTextBox.Text = ""
        Me.LocoDownTextBox.TabIndex = 28
        Me.DriveGroupBox.Panel.Controls.Add(Me.LocoDownTextBox)
        '
        'AxisButton
        '
        Me.AxisButton.Name = "AxisButton"
        Me.AxisButton.Location = New System.Drawing.Point(8, 148)
        Me.AxisButton.Size = New System.Drawing.Size(90, 22)
        Me.AxisButton.Text = "Axis"
        Me.AxisButton.TabIndex = 29
        Me.DriveGroupBox.Panel.Controls.Add(Me.AxisButton)
        '
        'AxisTextBox
        '
        Me.AxisTextBox.Name = "AxisTextBox"
        Me.AxisTextBox.Location = New System.Drawing.Point(104, 149)
        Me.AxisTextBox.Size = New System.Drawing.Size(60, 20)
        Me.AxisTextBox.Text = ""
        Me.AxisTextBox.TabIndex = 30
        Me.DriveGroupBox.Panel.Controls.Add(Me.AxisTextBox)
        '
        'POVButton
        '
        Me.POVButton.Name = "POVButton"
        Me.POVButton.Location = New System.Drawing.Point(8, 172)
        Me.POVButton.Size = New System.Drawing.Size(90, 22)
        Me.POVButton.Text = "POV"
        Me.POVButton.TabIndex = 31
        Me.DriveGroupBox.Panel.Controls.Add(Me.POVButton)
        '
        'POVTextBox
        '
        Me.POVTextBox.Name = "POVTextBox"
        Me.POVTextBox.Location = New System.Drawing.Point(104, 173)
        Me.POVTextBox.Size = New System.Drawing.Size(60, 20)
        Me.POVTextBox.Text = ""
        Me.POVTextBox.TabIndex = 32
        Me.DriveGroupBox.Panel.Controls.Add(Me.POVTextBox)
        '
        'CalibrateButton
        '
        Me.CalibrateButton.Name = "CalibrateButton"
        Me.CalibrateButton.Location = New System.Drawing.Point(170, 4)
        Me.CalibrateButton.Size = New System.Drawing.Size(76, 22)
        Me.CalibrateButton.Text = "Calibrate"
        Me.CalibrateButton.TabIndex = 33
        Me.DriveGroupBox.Panel.Controls.Add(Me.CalibrateButton)
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Location = New System.Drawing.Point(4, 200)
        Me.KryptonPanel2.Size = New System.Drawing.Size(244, 210)
        Me.DriveGroupBox.Panel.Controls.Add(Me.KryptonPanel2)
        '
        'F0Button
        '
        Me.F0Button.Name = "F0Button"
        Me.F0Button.Location = New System.Drawing.Point(4, 2)
        Me.F0Button.Size = New System.Drawing.Size(90, 22)
        Me.F0Button.Text = "F0"
        Me.F0Button.TabIndex = 34
        Me.KryptonPanel2.Controls.Add(Me.F0Button)
        '
        'F0TextBox
        '
        Me.F0TextBox.Name = "F0TextBox"
        Me.F0TextBox.Location = New System.Drawing.Point(100, 2)
        Me.F0TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F0TextBox.Text = ""
        Me.F0TextBox.TabIndex = 35
        Me.KryptonPanel2.Controls.Add(Me.F0TextBox)
        '
        'F1Button
        '
        Me.F1Button.Name = "F1Button"
        Me.F1Button.Location = New System.Drawing.Point(4, 25)
        Me.F1Button.Size = New System.Drawing.Size(90, 22)
        Me.F1Button.Text = "F1"
        Me.F1Button.TabIndex = 36
        Me.KryptonPanel2.Controls.Add(Me.F1Button)
        '
        'F1TextBox
        '
        Me.F1TextBox.Name = "F1TextBox"
        Me.F1TextBox.Location = New System.Drawing.Point(100, 25)
        Me.F1TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F1TextBox.Text = ""
        Me.F1TextBox.TabIndex = 37
        Me.KryptonPanel2.Controls.Add(Me.F1TextBox)
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(4, 47)
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge1)
        '
        'F2Button
        '
        Me.F2Button.Name = "F2Button"
        Me.F2Button.Location = New System.Drawing.Point(4, 48)
        Me.F2Button.Size = New System.Drawing.Size(90, 22)
        Me.F2Button.Text = "F2"
        Me.F2Button.TabIndex = 38
        Me.KryptonPanel2.Controls.Add(Me.F2Button)
        '
        'F2TextBox
        '
        Me.F2TextBox.Name = "F2TextBox"
        Me.F2TextBox.Location = New System.Drawing.Point(100, 48)
        Me.F2TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F2TextBox.Text = ""
        Me.F2TextBox.TabIndex = 39
        Me.KryptonPanel2.Controls.Add(Me.F2TextBox)
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(4, 70)
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge2)
        '
        'F3Button
        '
        Me.F3Button.Name = "F3Button"
        Me.F3Button.Location = New System.Drawing.Point(4, 71)
        Me.F3Button.Size = New System.Drawing.Size(90, 22)
        Me.F3Button.Text = "F3"
        Me.F3Button.TabIndex = 40
        Me.KryptonPanel2.Controls.Add(Me.F3Button)
        '
        'F3TextBox
        '
        Me.F3TextBox.Name = "F3TextBox"
        Me.F3TextBox.Location = New System.Drawing.Point(100, 71)
        Me.F3TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F3TextBox.Text = ""
        Me.F3TextBox.TabIndex = 41
        Me.KryptonPanel2.Controls.Add(Me.F3TextBox)
        '
        'KryptonBorderEdge3
        '
        Me.KryptonBorderEdge3.Name = "KryptonBorderEdge3"
        Me.KryptonBorderEdge3.Location = New System.Drawing.Point(4, 93)
        Me.KryptonBorderEdge3.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge3)
        '
        'F4Button
        '
        Me.F4Button.Name = "F4Button"
        Me.F4Button.Location = New System.Drawing.Point(4, 94)
        Me.F4Button.Size = New System.Drawing.Size(90, 22)
        Me.F4Button.Text = "F4"
        Me.F4Button.TabIndex = 42
        Me.KryptonPanel2.Controls.Add(Me.F4Button)
        '
        'F4TextBox
        '
        Me.F4TextBox.Name = "F4TextBox"
        Me.F4TextBox.Location = New System.Drawing.Point(100, 94)
        Me.F4TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F4TextBox.Text = ""
        Me.F4TextBox.TabIndex = 43
        Me.KryptonPanel2.Controls.Add(Me.F4TextBox)
        '
        'KryptonBorderEdge4
        '
        Me.KryptonBorderEdge4.Name = "KryptonBorderEdge4"
        Me.KryptonBorderEdge4.Location = New System.Drawing.Point(4, 116)
        Me.KryptonBorderEdge4.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge4)
        '
        'F5Button
        '
        Me.F5Button.Name = "F5Button"
        Me.F5Button.Location = New System.Drawing.Point(4, 117)
        Me.F5Button.Size = New System.Drawing.Size(90, 22)
        Me.F5Button.Text = "F5"
        Me.F5Button.TabIndex = 44
        Me.KryptonPanel2.Controls.Add(Me.F5Button)
        '
        'F5TextBox
        '
        Me.F5TextBox.Name = "F5TextBox"
        Me.F5TextBox.Location = New System.Drawing.Point(100, 117)
        Me.F5TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F5TextBox.Text = ""
        Me.F5TextBox.TabIndex = 45
        Me.KryptonPanel2.Controls.Add(Me.F5TextBox)
        '
        'KryptonBorderEdge5
        '
        Me.KryptonBorderEdge5.Name = "KryptonBorderEdge5"
        Me.KryptonBorderEdge5.Location = New System.Drawing.Point(4, 139)
        Me.KryptonBorderEdge5.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge5)
        '
        'F6Button
        '
        Me.F6Button.Name = "F6Button"
        Me.F6Button.Location = New System.Drawing.Point(4, 140)
        Me.F6Button.Size = New System.Drawing.Size(90, 22)
        Me.F6Button.Text = "F6"
        Me.F6Button.TabIndex = 46
        Me.KryptonPanel2.Controls.Add(Me.F6Button)
        '
        'F6TextBox
        '
        Me.F6TextBox.Name = "F6TextBox"
        Me.F6TextBox.Location = New System.Drawing.Point(100, 140)
        Me.F6TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F6TextBox.Text = ""
        Me.F6TextBox.TabIndex = 47
        Me.KryptonPanel2.Controls.Add(Me.F6TextBox)
        '
        'KryptonBorderEdge6
        '
        Me.KryptonBorderEdge6.Name = "KryptonBorderEdge6"
        Me.KryptonBorderEdge6.Location = New System.Drawing.Point(4, 162)
        Me.KryptonBorderEdge6.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge6)
        '
        'F7Button
        '
        Me.F7Button.Name = "F7Button"
        Me.F7Button.Location = New System.Drawing.Point(4, 163)
        Me.F7Button.Size = New System.Drawing.Size(90, 22)
        Me.F7Button.Text = "F7"
        Me.F7Button.TabIndex = 48
        Me.KryptonPanel2.Controls.Add(Me.F7Button)
        '
        'F7TextBox
        '
        Me.F7TextBox.Name = "F7TextBox"
        Me.F7TextBox.Location = New System.Drawing.Point(100, 163)
        Me.F7TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F7TextBox.Text = ""
        Me.F7TextBox.TabIndex = 49
        Me.KryptonPanel2.Controls.Add(Me.F7TextBox)
        '
        'KryptonBorderEdge7
        '
        Me.KryptonBorderEdge7.Name = "KryptonBorderEdge7"
        Me.KryptonBorderEdge7.Location = New System.Drawing.Point(4, 185)
        Me.KryptonBorderEdge7.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonBorderEdge7)
        '
        'F8Button
        '
        Me.F8Button.Name = "F8Button"
        Me.F8Button.Location = New System.Drawing.Point(4, 186)
        Me.F8Button.Size = New System.Drawing.Size(90, 22)
        Me.F8Button.Text = "F8"
        Me.F8Button.TabIndex = 50
        Me.KryptonPanel2.Controls.Add(Me.F8Button)
        '
        'F8TextBox
        '
        Me.F8TextBox.Name = "F8TextBox"
        Me.F8TextBox.Location = New System.Drawing.Point(100, 186)
        Me.F8TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F8TextBox.Text = ""
        Me.F8TextBox.TabIndex = 51
        Me.KryptonPanel2.Controls.Add(Me.F8TextBox)
        '
        'ExtendedGroupBox
        '
        Me.ExtendedGroupBox.Name = "ExtendedGroupBox"
        Me.ExtendedGroupBox.Location = New System.Drawing.Point(266, 188)
        Me.ExtendedGroupBox.Size = New System.Drawing.Size(257, 212)
        Me.ExtendedGroupBox.Text = "Extended"
        Me.ExtendedGroupBox.TabIndex = 52
        Me.KryptonPanel1.Controls.Add(Me.ExtendedGroupBox)
        Me.ExtendedGroupBox.Panel.Name = "ExtendedGroupBoxPanel"
        Me.ExtendedGroupBox.Enabled = False
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Location = New System.Drawing.Point(4, 2)
        Me.KryptonPanel3.Size = New System.Drawing.Size(244, 186)
        Me.ExtendedGroupBox.Panel.Controls.Add(Me.KryptonPanel3)
        '
        'F9
        '
        Me.F9.Name = "F9"
        Me.F9.Location = New System.Drawing.Point(4, 2)
        Me.F9.Size = New System.Drawing.Size(90, 22)
        Me.F9.Text = "F9"
        Me.F9.TabIndex = 53
        Me.KryptonPanel3.Controls.Add(Me.F9)
        '
        'F9TextBox
        '
        Me.F9TextBox.Name = "F9TextBox"
        Me.F9TextBox.Location = New System.Drawing.Point(100, 2)
        Me.F9TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F9TextBox.Text = ""
        Me.F9TextBox.TabIndex = 54
        Me.KryptonPanel3.Controls.Add(Me.F9TextBox)
        '
        'F10Button
        '
        Me.F10Button.Name = "F10Button"
        Me.F10Button.Location = New System.Drawing.Point(4, 25)
        Me.F10Button.Size = New System.Drawing.Size(90, 22)
        Me.F10Button.Text = "F10"
        Me.F10Button.TabIndex = 55
        Me.KryptonPanel3.Controls.Add(Me.F10Button)
        '
        'F10TextBox
        '
        Me.F10TextBox.Name = "F10TextBox"
        Me.F10TextBox.Location = New System.Drawing.Point(100, 25)
        Me.F10TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F10TextBox.Text = ""
        Me.F10TextBox.TabIndex = 56
        Me.KryptonPanel3.Controls.Add(Me.F10TextBox)
        '
        'KryptonBorderEdge8
        '
        Me.KryptonBorderEdge8.Name = "KryptonBorderEdge8"
        Me.KryptonBorderEdge8.Location = New System.Drawing.Point(4, 47)
        Me.KryptonBorderEdge8.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge8)
        '
        'F11Button
        '
        Me.F11Button.Name = "F11Button"
        Me.F11Button.Location = New System.Drawing.Point(4, 48)
        Me.F11Button.Size = New System.Drawing.Size(90, 22)
        Me.F11Button.Text = "F11"
        Me.F11Button.TabIndex = 57
        Me.KryptonPanel3.Controls.Add(Me.F11Button)
        '
        'F11TextBox
        '
        Me.F11TextBox.Name = "F11TextBox"
        Me.F11TextBox.Location = New System.Drawing.Point(100, 48)
        Me.F11TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F11TextBox.Text = ""
        Me.F11TextBox.TabIndex = 58
        Me.KryptonPanel3.Controls.Add(Me.F11TextBox)
        '
        'KryptonBorderEdge9
        '
        Me.KryptonBorderEdge9.Name = "KryptonBorderEdge9"
        Me.KryptonBorderEdge9.Location = New System.Drawing.Point(4, 70)
        Me.KryptonBorderEdge9.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge9)
        '
        'F12Button
        '
        Me.F12Button.Name = "F12Button"
        Me.F12Button.Location = New System.Drawing.Point(4, 71)
        Me.F12Button.Size = New System.Drawing.Size(90, 22)
        Me.F12Button.Text = "F12"
        Me.F12Button.TabIndex = 59
        Me.KryptonPanel3.Controls.Add(Me.F12Button)
        '
        'F12TextBox
        '
        Me.F12TextBox.Name = "F12TextBox"
        Me.F12TextBox.Location = New System.Drawing.Point(100, 71)
        Me.F12TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F12TextBox.Text = ""
        Me.F12TextBox.TabIndex = 60
        Me.KryptonPanel3.Controls.Add(Me.F12TextBox)
        '
        'KryptonBorderEdge10
        '
        Me.KryptonBorderEdge10.Name = "KryptonBorderEdge10"
        Me.KryptonBorderEdge10.Location = New System.Drawing.Point(4, 93)
        Me.KryptonBorderEdge10.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge10)
        '
        'F13Button
        '
        Me.F13Button.Name = "F13Button"
        Me.F13Button.Location = New System.Drawing.Point(4, 94)
        Me.F13Button.Size = New System.Drawing.Size(90, 22)
        Me.F13Button.Text = "F13"
        Me.F13Button.TabIndex = 61
        Me.KryptonPanel3.Controls.Add(Me.F13Button)
        '
        'F13TextBox
        '
        Me.F13TextBox.Name = "F13TextBox"
        Me.F13TextBox.Location = New System.Drawing.Point(100, 94)
        Me.F13TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F13TextBox.Text = ""
        Me.F13TextBox.TabIndex = 62
        Me.KryptonPanel3.Controls.Add(Me.F13TextBox)
        '
        'KryptonBorderEdge11
        '
        Me.KryptonBorderEdge11.Name = "KryptonBorderEdge11"
        Me.KryptonBorderEdge11.Location = New System.Drawing.Point(4, 116)
        Me.KryptonBorderEdge11.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge11)
        '
        'F14Button
        '
        Me.F14Button.Name = "F14Button"
        Me.F14Button.Location = New System.Drawing.Point(4, 117)
        Me.F14Button.Size = New System.Drawing.Size(90, 22)
        Me.F14Button.Text = "F14"
        Me.F14Button.TabIndex = 63
        Me.KryptonPanel3.Controls.Add(Me.F14Button)
        '
        'F14TextBox
        '
        Me.F14TextBox.Name = "F14TextBox"
        Me.F14TextBox.Location = New System.Drawing.Point(100, 117)
        Me.F14TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F14TextBox.Text = ""
        Me.F14TextBox.TabIndex = 64
        Me.KryptonPanel3.Controls.Add(Me.F14TextBox)
        '
        'KryptonBorderEdge12
        '
        Me.KryptonBorderEdge12.Name = "KryptonBorderEdge12"
        Me.KryptonBorderEdge12.Location = New System.Drawing.Point(4, 139)
        Me.KryptonBorderEdge12.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge12)
        '
        'F15Button
        '
        Me.F15Button.Name = "F15Button"
        Me.F15Button.Location = New System.Drawing.Point(4, 140)
        Me.F15Button.Size = New System.Drawing.Size(90, 22)
        Me.F15Button.Text = "F15"
        Me.F15Button.TabIndex = 65
        Me.KryptonPanel3.Controls.Add(Me.F15Button)
        '
        'F15TextBox
        '
        Me.F15TextBox.Name = "F15TextBox"
        Me.F15TextBox.Location = New System.Drawing.Point(100, 140)
        Me.F15TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F15TextBox.Text = ""
        Me.F15TextBox.TabIndex = 66
        Me.KryptonPanel3.Controls.Add(Me.F15TextBox)
        '
        'KryptonBorderEdge13
        '
        Me.KryptonBorderEdge13.Name = "KryptonBorderEdge13"
        Me.KryptonBorderEdge13.Location = New System.Drawing.Point(4, 162)
        Me.KryptonBorderEdge13.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge13)
        '
        'F16Button
        '
        Me.F16Button.Name = "F16Button"
        Me.F16Button.Location = New System.Drawing.Point(4, 163)
        Me.F16Button.Size = New System.Drawing.Size(90, 22)
        Me.F16Button.Text = "F16"
        Me.F16Button.TabIndex = 67
        Me.KryptonPanel3.Controls.Add(Me.F16Button)
        '
        'F16TextBox
        '
        Me.F16TextBox.Name = "F16TextBox"
        Me.F16TextBox.Location = New System.Drawing.Point(100, 163)
        Me.F16TextBox.Size = New System.Drawing.Size(60, 22)
        Me.F16TextBox.Text = ""
        Me.F16TextBox.TabIndex = 68
        Me.KryptonPanel3.Controls.Add(Me.F16TextBox)
        '
        'KryptonBorderEdge14
        '
        Me.KryptonBorderEdge14.Name = "KryptonBorderEdge14"
        Me.KryptonBorderEdge14.Location = New System.Drawing.Point(4, 185)
        Me.KryptonBorderEdge14.Size = New System.Drawing.Size(156, 1)
        Me.KryptonPanel3.Controls.Add(Me.KryptonBorderEdge14)
        '
        'SwitchGroupBox
        '
        Me.SwitchGroupBox.Name = "SwitchGroupBox"
        Me.SwitchGroupBox.Location = New System.Drawing.Point(266, 402)
        Me.SwitchGroupBox.Size = New System.Drawing.Size(257, 214)
        Me.SwitchGroupBox.Text = "Switches"
        Me.SwitchGroupBox.TabIndex = 69
        Me.KryptonPanel1.Controls.Add(Me.SwitchGroupBox)
        Me.SwitchGroupBox.Panel.Name = "SwitchGroupBoxPanel"
        Me.SwitchGroupBox.Enabled = False
        '
        'ButtonColumn, BusColumn, AddrColumn, BitColumn
        '
        Me.ButtonColumn.Name = "ButtonColumn"
        Me.ButtonColumn.HeaderText = "Switch"
        Me.ButtonColumn.Width = 50
        Me.BusColumn.Name = "BusColumn"
        Me.BusColumn.HeaderText = "Function"
        Me.BusColumn.Width = 80
        Me.BusColumn.Items.AddRange(New Object() {StringResources.LookupString(1433172141), StringResources.LookupString(1433170863), StringResources.LookupString(1433170852), StringResources.LookupString(1433170873), StringResources.LookupString(1433170830), StringResources.LookupString(1433170819), StringResources.LookupString(1433170840), StringResources.LookupString(1433171053), StringResources.LookupString(1433171042)})
        Me.AddrColumn.Name = "AddrColumn"
        Me.AddrColumn.HeaderText = "Address"
        Me.AddrColumn.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        Me.AddrColumn.Width = 50
        Me.BitColumn.Name = "BitColumn"
        Me.BitColumn.HeaderText = "Bit"
        Me.BitColumn.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.BitColumn.Width = 40
        '
        'SwitchDataGridView
        '
        Me.SwitchDataGridView.Name = "SwitchDataGridView"
        Me.SwitchDataGridView.Location = New System.Drawing.Point(4, 2)
        Me.SwitchDataGridView.Size = New System.Drawing.Size(244, 186)
        Me.SwitchDataGridView.TabIndex = 70
        Me.SwitchDataGridView.AllowUserToAddRows = False
        Me.SwitchDataGridView.AllowUserToDeleteRows = False
        Me.SwitchDataGridView.RowHeadersVisible = False
        Me.SwitchDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ButtonColumn, Me.BusColumn, Me.AddrColumn, Me.BitColumn})
        Me.SwitchGroupBox.Panel.Controls.Add(Me.SwitchDataGridView)
        '
        'KryptonButton30
        '
        Me.KryptonButton30.Name = "KryptonButton30"
        Me.KryptonButton30.Location = New System.Drawing.Point(4, 164)
        Me.KryptonButton30.Size = New System.Drawing.Size(78, 24)
        Me.KryptonButton30.Text = ""
        Me.KryptonButton30.TabIndex = 71
        Me.KryptonButton30.Visible = False
        Me.SwitchGroupBox.Panel.Controls.Add(Me.KryptonButton30)
        '
        'KryptonButton31
        '
        Me.KryptonButton31.Name = "KryptonButton31"
        Me.KryptonButton31.Location = New System.Drawing.Point(86, 164)
        Me.KryptonButton31.Size = New System.Drawing.Size(78, 24)
        Me.KryptonButton31.Text = ""
        Me.KryptonButton31.TabIndex = 72
        Me.KryptonButton31.Visible = False
        Me.SwitchGroupBox.Panel.Controls.Add(Me.KryptonButton31)
        '
        'KryptonButton32
        '
        Me.KryptonButton32.Name = "KryptonButton32"
        Me.KryptonButton32.Location = New System.Drawing.Point(168, 164)
        Me.KryptonButton32.Size = New System.Drawing.Size(78, 24)
        Me.KryptonButton32.Text = ""
        Me.KryptonButton32.TabIndex = 73
        Me.KryptonButton32.Visible = False
        Me.SwitchGroupBox.Panel.Controls.Add(Me.KryptonButton32)
        '
        'ConfigurationView
        '
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Name = "ConfigurationView"
        Me.Size = New System.Drawing.Size(527, 620)
        CType(Me.SwitchDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        '
        'The handlers of ConfigurationView.3 and .4
        '
        AddHandler Me.ReloadButton.Click, AddressOf RefreshDevices_Click
        AddHandler Me.DeleteButton.Click, AddressOf ResetProfile_Click
        AddHandler Me.EditButton.Click, AddressOf Edit_Click
        AddHandler Me.SaveButton.Click, AddressOf Save_Click
        AddHandler Me.CancelButton.Click, AddressOf Cancel_Click
        AddHandler Me.KryptonButton23.Click, AddressOf OpenSession_Click
        AddHandler Me.ActiveCheckBox.CheckedChanged, AddressOf UpdateAttachedLed
        AddHandler Me.CalibrateButton.Click, AddressOf JS.ShowControlPanel
        AddHandler Me.POVButton.Click, AddressOf NameSelect_Click
        AddHandler Me.AxisButton.Click, AddressOf ColorSelect_Click
        AddHandler Me.HoldButton.Click, AddressOf ValueSelect_Click
        AddHandler Me.LocoUpButton.Click, AddressOf ValueSelect2_Click
        AddHandler Me.LocoDownButton.Click, AddressOf ValueSelect3_Click
        AddHandler Me.F0Button.Click, AddressOf HandleInputChanged01
        AddHandler Me.F1Button.Click, AddressOf HandleInputChanged02
        AddHandler Me.F2Button.Click, AddressOf HandleInputChanged03
        AddHandler Me.F3Button.Click, AddressOf HandleInputChanged04
        AddHandler Me.F4Button.Click, AddressOf HandleInputChanged05
        AddHandler Me.F5Button.Click, AddressOf HandleInputChanged06
        AddHandler Me.F6Button.Click, AddressOf HandleInputChanged07
        AddHandler Me.F7Button.Click, AddressOf HandleInputChanged08
        AddHandler Me.F8Button.Click, AddressOf HandleInputChanged09
        AddHandler Me.F9.Click, AddressOf HandleInputChanged10
        AddHandler Me.F10Button.Click, AddressOf HandleInputChanged11
        AddHandler Me.F11Button.Click, AddressOf HandleInputChanged12
        AddHandler Me.F12Button.Click, AddressOf HandleInputChanged13
        AddHandler Me.F13Button.Click, AddressOf HandleInputChanged14
        AddHandler Me.F14Button.Click, AddressOf HandleInputChanged15
        AddHandler Me.F15Button.Click, AddressOf HandleInputChanged16
        AddHandler Me.F16Button.Click, AddressOf HandleInputChanged17
        AddHandler Me.STARTButton.Click, AddressOf HandleInputChanged18
        AddHandler Me.DirectionButton.Click, AddressOf HandleInputChanged19
        AddHandler Me.OFFButton.Click, AddressOf HandleInputChanged20
        AddHandler JS.ButtonDown, AddressOf UpdateStatusRow
        AddHandler JS.ButtonUp, AddressOf DispatchRowUpdate
        AddHandler JS.AxisChanged, AddressOf CheckThresholdA
        AddHandler JS.PovChanged, AddressOf CheckThresholdB
    End Sub

End Class
