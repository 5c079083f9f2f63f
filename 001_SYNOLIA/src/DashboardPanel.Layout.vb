' The loco cab's one layout (DashboardPanel.Designer.vb holds a foreign layout and stays out of the build), the
' second names the pieces use for its controls, and the accessors the pieces call each other by.
Partial Friend NotInheritable Class DashboardPanel

    ' Names used by DashboardPanel.3.vb / .4.vb / LocoData/DashboardPanel.vb for the controls declared in
    ' DashboardPanel.vb; InitializeComponent points them at the same objects.
    Private pnlByName As System.Windows.Forms.Control
    Private cmbxName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private cmbxScreen As ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown
    Private nudSpeed As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Private tmrList As System.Windows.Forms.Timer
    Private tmrFixLb As System.Windows.Forms.Timer
    Private tmrHide As System.Windows.Forms.Timer
    Private lblCaseNumber As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private ShadowTable As LocoUserDataTableAdapter
    Private ShadowDataSet As SYNOLIA.BELREBEXDataDataSet
    Private SettingsTableAdapter As LocoUserDataTableAdapter
    Private SettingsData As SYNOLIA.BELREBEXDataDataSet
    Private SettingsBindingSource As System.Windows.Forms.BindingSource
    Private PreviewPictureBox As System.Windows.Forms.PictureBox
    Private ChannelIconBox As System.Windows.Forms.PictureBox
    Private ButtonToolTip As System.Windows.Forms.ToolTip
    Private FunctionPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private FunctionPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private SpeedControlPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private SpeedTrackBar As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Private SpeedKnob As SegmentBar
    Private ModeImageButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private ChannelButton As ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown
    Private CategoryButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private FunctionButton0 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private FunctionButton1, FunctionButton2, FunctionButton3, FunctionButton4, FunctionButton5, FunctionButton6, FunctionButton7, FunctionButton8 As LatchCheckButton
    Private FunctionButton9, FunctionButton10, FunctionButton11, FunctionButton12, FunctionButton13, FunctionButton14, FunctionButton15, FunctionButton16 As LatchCheckButton
    Private _btn_lower_1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Private _btn_lower_2, _btn_lower_3, _btn_lower_4, _btn_lower_5, _btn_lower_6, _btn_lower_7, _btn_lower_8, _btn_lower_9 As LatchCheckButton
    Private _btn_lower_10, _btn_lower_11, _btn_lower_12, _btn_lower_13, _btn_lower_14, _btn_lower_15, _btn_lower_16, _btn_lower_17 As LatchCheckButton
    Private _btn_logo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _btn_light_lock As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _cmb_light_power As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Private _disp_speed As LBSoft.IndustrialCtrls.Meters.LBDigitalMeter
    Private _meter_speed As LBSoft.IndustrialCtrls.Meters.LBDigitalMeter
    Private _knob_speed As SegmentBar
    Private _tm_accelleration As System.Windows.Forms.Timer
    Private _tm_deccelleration As System.Windows.Forms.Timer
    Private _tt_help As System.Windows.Forms.PictureBox

    ''' <summary>The loco controller: Counter, Controller and CurrentLocomotive are all Lok.</summary>
    Private Property Counter As DeviceProtocol.DelayedCounter
        Get
            Return Lok
        End Get
        Set(ByVal value As DeviceProtocol.DelayedCounter)
            Lok = value
            lokController = value
        End Set
    End Property

    Private ReadOnly Property Controller As DeviceProtocol.DelayedCounter
        Get
            Return Lok
        End Get
    End Property

    Private ReadOnly Property CurrentLocomotive As DeviceProtocol.DelayedCounter
        Get
            Return Lok
        End Get
    End Property

    ''' <summary>The loco list of the session: Device and ChannelConfig are both BELREBEX.</summary>
    Private ReadOnly Property Device As DeviceProtocol.BelrebexDevice
        Get
            Return BELREBEX
        End Get
    End Property

    Private ReadOnly Property ChannelConfig As DeviceProtocol.BelrebexDevice
        Get
            Return BELREBEX
        End Get
    End Property

    ''' <summary>The control that shows the loco name (KlocoDialog's title).</summary>
    Friend ReadOnly Property KForm As System.Windows.Forms.Control
        Get
            Return KryptonComboBox1
        End Get
    End Property

    ''' <summary>The loco symbol (KlocoDialog's icon).</summary>
    Friend ReadOnly Property KForm_Icon As System.Windows.Forms.PictureBox
        Get
            Return LocoIconPictureBox
        End Get
    End Property

    ''' <summary>Raised with the loco number whenever a loco is picked; the same listeners as LokState.</summary>
    Friend Custom Event ValueSelected As IndexCallback
        AddHandler(ByVal value As IndexCallback)
            AddHandler LokState, value
        End AddHandler
        RemoveHandler(ByVal value As IndexCallback)
            RemoveHandler LokState, value
        End RemoveHandler
        RaiseEvent(ByVal index As Integer)
        End RaiseEvent
    End Event

    Private Sub RefreshDisplay()
        RefreshChannel()
    End Sub

    ''' <summary>A number picked in the address list: the name list follows.</summary>
    Private Sub OnUpRepeatStarted(ByVal sender As Object, ByVal e As System.EventArgs)
        SyncSelectionFromList()
    End Sub

    ''' <summary>A name picked in the name list: the address list follows.</summary>
    Private Sub OnDownRepeatStarted(ByVal sender As Object, ByVal e As System.EventArgs)
        PushSelectedIndex()
    End Sub

    ''' <summary>Opened by a host (DataEntryControl): sets the panel up now.</summary>
    Friend Sub Open()
        Initialize()
    End Sub

    Friend Sub Close()
        ReleaseResources()
    End Sub

    ''' <summary>Selects the loco with this number.</summary>
    Friend Sub aja(ByVal vStationNo As Integer)
        SetSelectedValue(vStationNo)
    End Sub

    Friend Sub Reset()
        If _isLoaded Then
            NotifyChanged()
        Else
            Initialize()
        End If
    End Sub

    ' The repeat timers keep stepping while the up or down button is held.
    Private Sub OnSpeedUpTick(ByVal sender As Object, ByVal e As System.EventArgs)
        CurrentLocomotive.TryIncreaseLevel(1)
    End Sub

    Private Sub OnSpeedDownTick(ByVal sender As Object, ByVal e As System.EventArgs)
        CurrentLocomotive.TryDecreaseLevel(1)
    End Sub

    ' The controller's reports, passed to the handlers of LocoData/DashboardPanel.vb and DashboardPanel.4.vb.
    Private Sub Lok_BitChanged(ByVal id As Integer, ByVal index As Integer, ByVal state As Boolean) Handles Lok.BitChanged
        OnFunctionChanged(id, CByte(index), state)
    End Sub

    Private Sub Lok_ValueChanged(ByVal id As Integer, ByVal value As Integer) Handles Lok.ValueChanged
        OnModeChanged(id, CByte(value))
    End Sub

    Private Sub Lok_StateChanged(ByVal id As Integer, ByVal state As Boolean) Handles Lok.StateChanged
        OnStateChanged(id, state)
    End Sub

    Private Sub Lok_SlotChanged(ByVal speed As Integer, ByVal category As Integer) Handles Lok.SlotChanged
        SetSpeed(CByte(speed), category)
    End Sub

    Private Sub OnChannelChanged(ByVal id As Integer, ByVal speed As Integer, ByVal category As Integer)
        OnSpeedReceived(id, CByte(speed), category)
    End Sub

    ''' <summary>
    ''' Under Mono, Load is raised as soon as the panel's handle is made, which InitializeControls does itself
    ''' (OnHideTimerTick, PointToClient) while Initialize runs; the load step therefore runs once the current
    ''' message is done, when Initialize has finished and DashboardPanel_Load finds the panel loaded.
    ''' </summary>
    Private Sub OnPanelLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.BeginInvoke(New System.EventHandler(AddressOf DashboardPanel_Load), sender, e)
    End Sub

    Private Sub OnPanelDisposed(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler DeviceProtocol.DelayedCounter.ChannelChanged, AddressOf OnChannelChanged
        DeviceProtocol.BelrebexDevice.RemoveValueChanged(AddressOf HandleValueChanged)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.LocoPictureBox = New System.Windows.Forms.PictureBox()
        Me.LocoIconPictureBox = New System.Windows.Forms.PictureBox()
        Me.KryptonComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LightButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.LbDigitalMeter1 = New LBSoft.IndustrialCtrls.Meters.LBDigitalMeter()
        Me.KryptonDomainUpDown1 = New ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown()
        Me.LbDigitalMeter2 = New LBSoft.IndustrialCtrls.Meters.LBDigitalMeter()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTrackBar2 = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.KryptonVerticalProgressBar1 = New SegmentBar()
        Me.F1F8Panel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.F9F16Panel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.F1Button = New LatchCheckButton()
        Me.F2Button = New LatchCheckButton()
        Me.F3Button = New LatchCheckButton()
        Me.F4Button = New LatchCheckButton()
        Me.F5Button = New LatchCheckButton()
        Me.F6Button = New LatchCheckButton()
        Me.F7Button = New LatchCheckButton()
        Me.F8Button = New LatchCheckButton()
        Me.F9Button = New LatchCheckButton()
        Me.F10Button = New LatchCheckButton()
        Me.F11Button = New LatchCheckButton()
        Me.F12Button = New LatchCheckButton()
        Me.F13Button = New LatchCheckButton()
        Me.F14Button = New LatchCheckButton()
        Me.F15Button = New LatchCheckButton()
        Me.F16Button = New LatchCheckButton()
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
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.BELREBEXDataDataSet = New SYNOLIA.BELREBEXDataDataSet()
        Me.LocoUserDataBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.LocoUserDataTableAdapter = New Global.LocoUserDataTableAdapter()
        Me.TableAdapterManager = New TableAdapterManager3()
        Me.Timer1 = New System.Windows.Forms.Timer(Me._components)
        Me.KLocoToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.F1F8Panel.SuspendLayout()
        Me.F9F16Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.CaptionVisible = False
        Me.KryptonGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(205, 333)
        Me.KryptonGroupBox1.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.LocoPictureBox)
        Me.KryptonPanel1.Controls.Add(Me.LocoIconPictureBox)
        Me.KryptonPanel1.Controls.Add(Me.KryptonComboBox1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonButton6)
        Me.KryptonPanel1.Controls.Add(Me.LightButton)
        Me.KryptonPanel1.Controls.Add(Me.LbDigitalMeter1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonDomainUpDown1)
        Me.KryptonPanel1.Controls.Add(Me.LbDigitalMeter2)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonTrackBar2)
        Me.KryptonPanel1.Controls.Add(Me.KryptonVerticalProgressBar1)
        Me.KryptonPanel1.Controls.Add(Me.F1F8Panel)
        Me.KryptonPanel1.Controls.Add(Me.F9F16Panel)
        Me.KryptonPanel1.Controls.Add(Me.KryptonButton4)
        Me.KryptonPanel1.Controls.Add(Me.KryptonButton5)
        Me.KryptonPanel1.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonButton2)
        Me.KryptonPanel1.Controls.Add(Me.KryptonButton3)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(201, 329)
        Me.KryptonPanel1.TabIndex = 0
        '
        'LocoPictureBox: the loco photo, shown over the function columns when the pointer is away
        '
        Me.LocoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LocoPictureBox.Location = New System.Drawing.Point(3, 88)
        Me.LocoPictureBox.Name = "LocoPictureBox"
        Me.LocoPictureBox.Size = New System.Drawing.Size(195, 207)
        Me.LocoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LocoPictureBox.TabStop = False
        Me.LocoPictureBox.Visible = False
        '
        'LocoIconPictureBox: the loco symbol
        '
        Me.LocoIconPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LocoIconPictureBox.Image = ImageResources2.GetBitmap43()
        Me.LocoIconPictureBox.Location = New System.Drawing.Point(3, 3)
        Me.LocoIconPictureBox.Name = "LocoIconPictureBox"
        Me.LocoIconPictureBox.Size = New System.Drawing.Size(195, 25)
        Me.LocoIconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LocoIconPictureBox.TabStop = False
        '
        'KryptonComboBox1: the loco names
        '
        Me.KryptonComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KryptonComboBox1.DropDownWidth = 166
        Me.KryptonComboBox1.Location = New System.Drawing.Point(3, 30)
        Me.KryptonComboBox1.Name = "KryptonComboBox1"
        Me.KryptonComboBox1.Size = New System.Drawing.Size(165, 24)
        Me.KryptonComboBox1.TabIndex = 0
        '
        'KryptonButton6: opens the loco record
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(174, 30)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton6.TabIndex = 1
        Me.KryptonButton6.Values.Text = "..."
        '
        'LightButton: F0
        '
        Me.LightButton.Location = New System.Drawing.Point(3, 57)
        Me.LightButton.Name = "LightButton"
        Me.LightButton.Size = New System.Drawing.Size(45, 25)
        Me.LightButton.TabIndex = 2
        Me.LightButton.Tag = "F0"
        Me.LightButton.Values.Text = "F0"
        '
        'LbDigitalMeter1: the speed step reached
        '
        Me.LbDigitalMeter1.BackColor = System.Drawing.Color.MidnightBlue
        Me.LbDigitalMeter1.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LbDigitalMeter1.Format = "0"
        Me.LbDigitalMeter1.Location = New System.Drawing.Point(54, 57)
        Me.LbDigitalMeter1.Name = "LbDigitalMeter1"
        Me.LbDigitalMeter1.Signed = False
        Me.LbDigitalMeter1.Size = New System.Drawing.Size(80, 29)
        Me.LbDigitalMeter1.Value = 0.0R
        '
        'KryptonDomainUpDown1: the loco numbers
        '
        Me.KryptonDomainUpDown1.Location = New System.Drawing.Point(140, 57)
        Me.KryptonDomainUpDown1.Name = "KryptonDomainUpDown1"
        Me.KryptonDomainUpDown1.ReadOnly = True
        Me.KryptonDomainUpDown1.Size = New System.Drawing.Size(58, 21)
        Me.KryptonDomainUpDown1.TabIndex = 3
        Me.KryptonDomainUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LbDigitalMeter2: the speed step set
        '
        Me.LbDigitalMeter2.BackColor = System.Drawing.Color.MidnightBlue
        Me.LbDigitalMeter2.ForeColor = System.Drawing.Color.Gold
        Me.LbDigitalMeter2.Format = "0"
        Me.LbDigitalMeter2.Location = New System.Drawing.Point(54, 92)
        Me.LbDigitalMeter2.Name = "LbDigitalMeter2"
        Me.LbDigitalMeter2.Signed = False
        Me.LbDigitalMeter2.Size = New System.Drawing.Size(34, 19)
        Me.LbDigitalMeter2.Value = 0.0R
        '
        'KryptonLabel1: the panel's number
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(102, 92)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(40, 21)
        Me.KryptonLabel1.Visible = False
        '
        'KryptonTrackBar2: the speed
        '
        Me.KryptonTrackBar2.LargeChange = 1
        Me.KryptonTrackBar2.Location = New System.Drawing.Point(58, 114)
        Me.KryptonTrackBar2.Maximum = 31
        Me.KryptonTrackBar2.Name = "KryptonTrackBar2"
        Me.KryptonTrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonTrackBar2.Size = New System.Drawing.Size(34, 155)
        Me.KryptonTrackBar2.TabIndex = 4
        Me.KryptonTrackBar2.TabStop = False
        '
        'KryptonVerticalProgressBar1: the speed bar
        '
        Me.KryptonVerticalProgressBar1.Location = New System.Drawing.Point(99, 117)
        Me.KryptonVerticalProgressBar1.Maximum = 31
        Me.KryptonVerticalProgressBar1.Name = "KryptonVerticalProgressBar1"
        Me.KryptonVerticalProgressBar1.Size = New System.Drawing.Size(32, 147)
        '
        'F1F8Panel and F9F16Panel: the function columns, 8 buttons of 45 x 25 with a line between
        '
        Me.F1F8Panel.Location = New System.Drawing.Point(3, 88)
        Me.F1F8Panel.Name = "F1F8Panel"
        Me.F1F8Panel.Size = New System.Drawing.Size(45, 207)
        Me.F9F16Panel.Location = New System.Drawing.Point(153, 88)
        Me.F9F16Panel.Name = "F9F16Panel"
        Me.F9F16Panel.Size = New System.Drawing.Size(45, 207)
        Dim functionButtons() As LatchCheckButton = {Me.F1Button, Me.F2Button, Me.F3Button, Me.F4Button, Me.F5Button, Me.F6Button, Me.F7Button, Me.F8Button, _
                                                    Me.F9Button, Me.F10Button, Me.F11Button, Me.F12Button, Me.F13Button, Me.F14Button, Me.F15Button, Me.F16Button}
        Dim edges() As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge = {Me.KryptonBorderEdge1, Me.KryptonBorderEdge2, Me.KryptonBorderEdge3, Me.KryptonBorderEdge4, Me.KryptonBorderEdge5, Me.KryptonBorderEdge6, Me.KryptonBorderEdge7, _
                                                                             Me.KryptonBorderEdge8, Me.KryptonBorderEdge9, Me.KryptonBorderEdge10, Me.KryptonBorderEdge11, Me.KryptonBorderEdge12, Me.KryptonBorderEdge13, Me.KryptonBorderEdge14}
        For i As Integer = 0 To 15
            Dim column As ComponentFactory.Krypton.Toolkit.KryptonPanel = If(i < 8, Me.F1F8Panel, Me.F9F16Panel)
            Dim row As Integer = i Mod 8
            functionButtons(i).Location = New System.Drawing.Point(0, row * 26)
            functionButtons(i).Name = "F" & CStr(i + 1) & "Button"
            functionButtons(i).Size = New System.Drawing.Size(45, 25)
            functionButtons(i).Tag = "F" & CStr(i + 1)
            functionButtons(i).Values.Text = "F" & CStr(i + 1)
            column.Controls.Add(functionButtons(i))
            If row < 7 Then
                Dim edge As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge = edges(If(i < 8, row, row + 7))
                edge.Location = New System.Drawing.Point(0, row * 26 + 25)
                edge.Size = New System.Drawing.Size(45, 1)
                column.Controls.Add(edge)
            End If
        Next
        '
        'KryptonButton4: halt / go on; KryptonButton5: reset the loco
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(54, 270)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(45, 25)
        Me.KryptonButton4.StateCommon.Back.Image = ImageResources2.GetBitmap33()
        Me.KryptonButton4.Values.Text = String.Empty
        Me.KryptonButton5.Location = New System.Drawing.Point(102, 270)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(45, 25)
        Me.KryptonButton5.StateCommon.Back.Image = ImageResources2.GetBitmap44()
        Me.KryptonButton5.Values.Text = String.Empty
        '
        'KryptonButton1: slower (held: repeats); KryptonButton2: direction; KryptonButton3: faster (held: repeats)
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(3, 301)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(45, 25)
        Me.KryptonButton1.StateCommon.Back.Image = ImageResources2.GetBitmap36()
        Me.KryptonButton1.Values.Text = String.Empty
        Me.KryptonButton2.Location = New System.Drawing.Point(54, 301)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(93, 25)
        Me.KryptonButton2.StateCommon.Back.Image = ImageResources2.GetBitmap31()
        Me.KryptonButton2.Values.Text = String.Empty
        Me.KryptonButton3.Location = New System.Drawing.Point(153, 301)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(45, 25)
        Me.KryptonButton3.StateCommon.Back.Image = ImageResources2.GetBitmap35()
        Me.KryptonButton3.Values.Text = String.Empty
        '
        'data: the loco's user rows (labels, pictures) read by RefreshChannel
        '
        Me.BELREBEXDataDataSet.DataSetName = "BELREBEXDataDataSet"
        Me.LocoUserDataBindingSource.DataSource = Me.BELREBEXDataDataSet.GetSettingsTable()
        Me.Timer1.Interval = 300
        Me.SpeedUpTimer.Interval = 500
        Me.SpeedDownTimer.Interval = 500
        '
        'DashboardPanel
        '
        Me.Controls.Add(Me.KryptonGroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "DashboardPanel"
        Me.Size = New System.Drawing.Size(205, 333)
        Me.F9F16Panel.ResumeLayout(False)
        Me.F1F8Panel.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

        ' The other names of the same objects. pnlByName is the record button: BindToValue hides it and widens the name
        ' list over its place.
        Me.mainPanel = Me.KryptonPanel1 : Me.SpeedControlPanel = Me.KryptonPanel1 : Me.pnlByName = Me.KryptonButton6
        Me.groupBox1 = Me.KryptonGroupBox1
        Me.modeComboBox = Me.KryptonComboBox1 : Me.cmbxName = Me.KryptonComboBox1
        Me.domainUpDown1 = Me.KryptonDomainUpDown1 : Me.cmbxScreen = Me.KryptonDomainUpDown1 : Me.ChannelButton = Me.KryptonDomainUpDown1
        Me.button6 = Me.KryptonButton6 : Me.CategoryButton = Me.KryptonButton6
        Me.digitalMeter1 = Me.LbDigitalMeter1 : Me._disp_speed = Me.LbDigitalMeter1
        Me.digitalMeter2 = Me.LbDigitalMeter2 : Me._meter_speed = Me.LbDigitalMeter2
        Me.verticalProgressBar = Me.KryptonVerticalProgressBar1 : Me.SpeedKnob = Me.KryptonVerticalProgressBar1 : Me._knob_speed = Me.KryptonVerticalProgressBar1
        Me.trackBar2 = Me.KryptonTrackBar2 : Me.nudSpeed = Me.KryptonTrackBar2 : Me.SpeedTrackBar = Me.KryptonTrackBar2 : Me._cmb_light_power = Me.KryptonTrackBar2
        Me.label1 = Me.KryptonLabel1 : Me.lblCaseNumber = Me.KryptonLabel1
        Me.PreviewPictureBox = Me.LocoPictureBox : Me._tt_help = Me.LocoPictureBox
        Me.ChannelIconBox = Me.LocoIconPictureBox
        Me.locoToolTip = Me.KLocoToolTip : Me.ButtonToolTip = Me.KLocoToolTip
        Me.FunctionPanel1 = Me.F1F8Panel : Me.FunctionPanel2 = Me.F9F16Panel
        Me.button1 = Me.KryptonButton1 : Me.button2 = Me.KryptonButton2 : Me.button3 = Me.KryptonButton3 : Me.button4 = Me.KryptonButton4 : Me.button5 = Me.KryptonButton5
        Me.ModeImageButton = Me.KryptonButton2 : Me._btn_logo = Me.KryptonButton2 : Me._btn_light_lock = Me.KryptonButton4
        Me.borderEdge1 = Me.KryptonBorderEdge1 : Me.borderEdge2 = Me.KryptonBorderEdge2 : Me.borderEdge3 = Me.KryptonBorderEdge3 : Me.borderEdge4 = Me.KryptonBorderEdge4
        Me.borderEdge5 = Me.KryptonBorderEdge5 : Me.borderEdge6 = Me.KryptonBorderEdge6 : Me.borderEdge7 = Me.KryptonBorderEdge7 : Me.borderEdge8 = Me.KryptonBorderEdge8
        Me.borderEdge9 = Me.KryptonBorderEdge9 : Me.borderEdge10 = Me.KryptonBorderEdge10 : Me.borderEdge11 = Me.KryptonBorderEdge11
        Me.borderEdge12 = Me.KryptonBorderEdge12 : Me.borderEdge13 = Me.KryptonBorderEdge13 : Me.borderEdge14 = Me.KryptonBorderEdge14
        Me.contextMenuItems1 = Me.KryptonContextMenuItems1 : Me.contextMenuItems2 = Me.KryptonContextMenuItems2
        Me.belrebexDataSet = Me.BELREBEXDataDataSet : Me.ShadowDataSet = Me.BELREBEXDataDataSet : Me.SettingsData = Me.BELREBEXDataDataSet
        Me.locoUserBindingSource = Me.LocoUserDataBindingSource : Me.SettingsBindingSource = Me.LocoUserDataBindingSource
        Me.locoUserTableAdapter = Me.LocoUserDataTableAdapter : Me.ShadowTable = Me.LocoUserDataTableAdapter : Me.SettingsTableAdapter = Me.LocoUserDataTableAdapter
        Me.tmrHide = Me.Timer1 : Me.tmrList = Me.SpeedUpTimer : Me.tmrFixLb = Me.SpeedDownTimer
        Me._tm_accelleration = Me.SpeedUpTimer : Me._tm_deccelleration = Me.SpeedDownTimer
        Me.klfbButton = Me.KLFB
        Me.FunctionButton0 = Me.LightButton : Me._btn_lower_1 = Me.LightButton
        Me.FunctionButton1 = Me.F1Button : Me.FunctionButton2 = Me.F2Button : Me.FunctionButton3 = Me.F3Button : Me.FunctionButton4 = Me.F4Button
        Me.FunctionButton5 = Me.F5Button : Me.FunctionButton6 = Me.F6Button : Me.FunctionButton7 = Me.F7Button : Me.FunctionButton8 = Me.F8Button
        Me.FunctionButton9 = Me.F9Button : Me.FunctionButton10 = Me.F10Button : Me.FunctionButton11 = Me.F11Button : Me.FunctionButton12 = Me.F12Button
        Me.FunctionButton13 = Me.F13Button : Me.FunctionButton14 = Me.F14Button : Me.FunctionButton15 = Me.F15Button : Me.FunctionButton16 = Me.F16Button
        Me._btn_lower_2 = Me.F1Button : Me._btn_lower_3 = Me.F2Button : Me._btn_lower_4 = Me.F3Button : Me._btn_lower_5 = Me.F4Button
        Me._btn_lower_6 = Me.F5Button : Me._btn_lower_7 = Me.F6Button : Me._btn_lower_8 = Me.F7Button : Me._btn_lower_9 = Me.F8Button
        Me._btn_lower_10 = Me.F9Button : Me._btn_lower_11 = Me.F10Button : Me._btn_lower_12 = Me.F11Button : Me._btn_lower_13 = Me.F12Button
        Me._btn_lower_14 = Me.F13Button : Me._btn_lower_15 = Me.F14Button : Me._btn_lower_16 = Me.F15Button : Me._btn_lower_17 = Me.F16Button

        ' The handlers the pieces hold. The speed bar and both lists are hooked by InitializeControls.
        AddHandler Me.Load, AddressOf OnPanelLoad
        AddHandler Me.Disposed, AddressOf OnPanelDisposed
        AddHandler Me.KryptonButton6.Click, AddressOf OnLocoDataClick
        AddHandler Me.LightButton.Click, AddressOf OnMainButtonToggled
        Me.F1Button.AddCheckedChanged(AddressOf SetFunction1)
        Me.F2Button.AddCheckedChanged(AddressOf SetFunction2)
        Me.F3Button.AddCheckedChanged(AddressOf SetFunction3)
        Me.F4Button.AddCheckedChanged(AddressOf SetFunction4)
        Me.F5Button.AddCheckedChanged(AddressOf SetFunction5)
        Me.F6Button.AddCheckedChanged(AddressOf SetFunction6)
        Me.F7Button.AddCheckedChanged(AddressOf SetFunction7)
        Me.F8Button.AddCheckedChanged(AddressOf SetFunction8)
        Me.F9Button.AddCheckedChanged(AddressOf SetFunction9)
        Me.F10Button.AddCheckedChanged(AddressOf SetFunction10)
        Me.F11Button.AddCheckedChanged(AddressOf SetFunction11)
        Me.F12Button.AddCheckedChanged(AddressOf SetFunction12)
        Me.F13Button.AddCheckedChanged(AddressOf SetFunction13)
        Me.F14Button.AddCheckedChanged(AddressOf SetFunction14)
        Me.F15Button.AddCheckedChanged(AddressOf SetFunction15)
        Me.F16Button.AddCheckedChanged(AddressOf SetFunction16)
        AddHandler Me.KryptonButton4.Click, AddressOf OnSpeedStepTick
        AddHandler Me.KryptonButton5.Click, AddressOf OnResetClick
        AddHandler Me.KryptonButton2.Click, AddressOf ToggleMode
        AddHandler Me.KryptonButton3.MouseDown, AddressOf StartRepeatUp
        AddHandler Me.KryptonButton3.MouseUp, AddressOf OnUpButtonUp
        AddHandler Me.KryptonButton1.MouseDown, AddressOf StartRepeatDown
        AddHandler Me.KryptonButton1.MouseUp, AddressOf OnDownButtonUp
        AddHandler Me.SpeedUpTimer.Tick, AddressOf OnSpeedUpTick
        AddHandler Me.SpeedDownTimer.Tick, AddressOf OnSpeedDownTick
        AddHandler Me.Timer1.Tick, AddressOf OnHideTimerTick
        AddHandler DeviceProtocol.DelayedCounter.ChannelChanged, AddressOf OnChannelChanged
        DeviceProtocol.BelrebexDevice.AddValueChanged(AddressOf HandleValueChanged)
    End Sub

End Class

''' <summary>
''' The names the cab's pieces use for the loco controller and the loco list, on the members that do the work.
''' </summary>
Friend Module DashboardPanelAccessors

    ' DeviceProtocol.DelayedCounter: functions are its flags, the speed is its level and limit, the direction its
    ' status (target), the halt its lock.
    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetButtonState(ByVal c As DeviceProtocol.DelayedCounter, ByVal index As Byte) As Boolean
        Return c.GetFlag(index)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub TrySetLowerState(ByVal c As DeviceProtocol.DelayedCounter, ByVal index As Byte, ByVal state As Boolean)
        c.SetFlag(index, state)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub SetMainFunction(ByVal c As DeviceProtocol.DelayedCounter, ByVal state As Boolean)
        c.SetFlag(0, state)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function LogoImageIndex(ByVal c As DeviceProtocol.DelayedCounter) As Byte
        Return CByte(c.GetActiveValue())
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function LogoVisualizationIndex(ByVal c As DeviceProtocol.DelayedCounter) As Integer
        Return c.GetActiveValue()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub SwapToBlinkedLogo(ByVal c As DeviceProtocol.DelayedCounter, ByVal direction As Integer)
        c.SetTarget(direction)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function LockedLights(ByVal c As DeviceProtocol.DelayedCounter) As Boolean
        Return c.GetLocked()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub SetLockedLights(ByVal c As DeviceProtocol.DelayedCounter, ByVal locked As Boolean)
        c.SetLocked(locked)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub StopBlinkingLogo(ByVal c As DeviceProtocol.DelayedCounter)
        c.ClearFlags()
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function LightsPower(ByVal c As DeviceProtocol.DelayedCounter) As Integer
        Return c.GetCommittedValue()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub SwapLockedSetAccessories(ByVal c As DeviceProtocol.DelayedCounter)
        c.Reset()
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function CurrentLevel(ByVal c As DeviceProtocol.DelayedCounter) As Integer
        Return c.GetSlotValue()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetSpeed(ByVal c As DeviceProtocol.DelayedCounter) As Integer
        Return c.GetSlotValue()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function IncreasingSteps(ByVal c As DeviceProtocol.DelayedCounter) As Integer
        Return c.GetUpRate()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function DecreasingSteps(ByVal c As DeviceProtocol.DelayedCounter) As Integer
        Return c.GetDownRate()
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub TrySetLevel(ByVal c As DeviceProtocol.DelayedCounter, ByVal speed As Integer)
        c.CommitValue(speed)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub TryIncreaseLevel(ByVal c As DeviceProtocol.DelayedCounter, ByVal amount As Integer)
        c.AddAmount(amount)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub TryDecreaseLevel(ByVal c As DeviceProtocol.DelayedCounter, ByVal amount As Integer)
        c.SubtractAmount(amount)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub StopIncreaseLevel(ByVal c As DeviceProtocol.DelayedCounter)
        c.StopChannel()
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub StopDecreaseLevel(ByVal c As DeviceProtocol.DelayedCounter)
        c.StopChannel()
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub ReleaseStoppedLocomotive(ByVal c As DeviceProtocol.DelayedCounter)
        c.StopChannel()
    End Sub

    ' DeviceProtocol.BelrebexDevice: the locos of a list, a loco's speed steps (order) and format (group).
    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetCategoryChannels(ByVal d As DeviceProtocol.BelrebexDevice, ByVal category As Integer) As List(Of Integer)
        Return d.GetIdsForLevel(category)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetMaxSpeed(ByVal d As DeviceProtocol.BelrebexDevice, ByVal channel As Integer) As Integer
        Return d.GetOrder(channel)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetChannelType(ByVal d As DeviceProtocol.BelrebexDevice, ByVal channel As Integer) As Integer
        Return d.GetGroup(channel)
    End Function

    ' The speed displays.
    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub ShowValue(ByVal m As LBSoft.IndustrialCtrls.Meters.LBDigitalMeter, ByVal value As Integer)
        m.Value = value
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub SetMaximum(ByVal b As SegmentBar, ByVal value As Integer)
        b.Maximum = value
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub SetValue(ByVal b As SegmentBar, ByVal value As Integer)
        b.Value = value
    End Sub

End Module
