<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DecoderStatusControl
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ConnectButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel
        Me.CommandButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ActivityLed = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.LabelTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PanelHeader = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.AssistButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.VrmXnetControl = New Global.VrmXnetControl
        Me.KsxControl = New Global.KsxControl
        Me.KrmxControl = New Global.ControlPanel
        Me.VrmxControl = New Global.StatusPanelControl
        Me.VsxControl = New Global.VsxControl
        Me.LogoBox = New System.Windows.Forms.PictureBox
        Me.LedStatus = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.ButtonLayout.SuspendLayout()
        CType(Me.PanelHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHeader.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ConnectButton
        '
        Me.ConnectButton.Location = New System.Drawing.Point(90, 3)
        Me.ConnectButton.Name = "KryptonButton6"
        Me.ConnectButton.Size = New System.Drawing.Size(124, 52)
        Me.ConnectButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ConnectButton.StateCommon.Border.Rounding = 1
        Me.ConnectButton.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectButton.TabIndex = 14
        Me.ConnectButton.Values.Text = "设置"
        '
        'ButtonLayout
        '
        Me.ButtonLayout.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLayout.ColumnCount = 2
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.ButtonLayout.Controls.Add(Me.CommandButton, 0, 0)
        Me.ButtonLayout.Controls.Add(Me.ActivityLed, 1, 0)
        Me.ButtonLayout.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonLayout.Location = New System.Drawing.Point(0, 19)
        Me.ButtonLayout.Name = "TableLayoutPanel5"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonLayout.Size = New System.Drawing.Size(130, 24)
        Me.ButtonLayout.TabIndex = 0
        '
        'CommandButton
        '
        Me.CommandButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommandButton.Location = New System.Drawing.Point(0, 0)
        Me.CommandButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CommandButton.Name = "KryptonButton2"
        Me.CommandButton.Size = New System.Drawing.Size(108, 24)
        Me.CommandButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.CommandButton.StateCommon.Border.Rounding = 1
        Me.CommandButton.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandButton.TabIndex = 14
        Me.CommandButton.Values.Text = "监听"
        '
        'ActivityLed
        '
        Me.ActivityLed.BackColor = System.Drawing.Color.Transparent
        Me.ActivityLed.BlinkInterval = 200
        Me.ActivityLed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ActivityLed.Label = String.Empty
        Me.ActivityLed.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.ActivityLed.LedColor = System.Drawing.Color.Yellow
        Me.ActivityLed.LedSize = New System.Drawing.SizeF(15.0!, 15.0!)
        Me.ActivityLed.Location = New System.Drawing.Point(111, 3)
        Me.ActivityLed.Name = "LbLed7"
        Me.ActivityLed.Renderer = Nothing
        Me.ActivityLed.Size = New System.Drawing.Size(16, 18)
        Me.ActivityLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.ActivityLed.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Circular
        Me.ActivityLed.TabIndex = 16
        '
        'LabelTitle
        '
        Me.LabelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelTitle.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.LabelTitle.Location = New System.Drawing.Point(0, 0)
        Me.LabelTitle.Name = "KryptonLabel5"
        Me.LabelTitle.Size = New System.Drawing.Size(130, 19)
        Me.LabelTitle.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.TabIndex = 0
        Me.LabelTitle.Values.Text = "标准房间设置"
        '
        'PanelHeader
        '
        Me.PanelHeader.Controls.Add(Me.AssistButton)
        Me.PanelHeader.Controls.Add(Me.VrmXnetControl)
        Me.PanelHeader.Controls.Add(Me.KsxControl)
        Me.PanelHeader.Controls.Add(Me.KrmxControl)
        Me.PanelHeader.Controls.Add(Me.VrmxControl)
        Me.PanelHeader.Controls.Add(Me.VsxControl)
        Me.PanelHeader.Controls.Add(Me.LogoBox)
        Me.PanelHeader.Controls.Add(Me.ConnectButton)
        Me.PanelHeader.Controls.Add(Me.LedStatus)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "KryptonPanel1"
        Me.PanelHeader.Size = New System.Drawing.Size(1226, 59)
        Me.PanelHeader.TabIndex = 15
        '
        'AssistButton
        '
        Me.AssistButton.Enabled = False
        Me.AssistButton.Location = New System.Drawing.Point(282, 3)
        Me.AssistButton.Name = "AssistButton"
        Me.AssistButton.Size = New System.Drawing.Size(124, 52)
        Me.AssistButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.AssistButton.StateCommon.Border.Rounding = 1
        Me.AssistButton.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssistButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssistButton.TabIndex = 20
        Me.AssistButton.Values.Text = "自动设置"
        '
        'VrmXnetControl
        '
        Me.VrmXnetControl.BackColor = System.Drawing.Color.Transparent
        Me.VrmXnetControl.Location = New System.Drawing.Point(1036, 3)
        Me.VrmXnetControl.Name = "VrmXnetControl1"
        Me.VrmXnetControl.Size = New System.Drawing.Size(150, 53)
        Me.VrmXnetControl.TabIndex = 19
        '
        'KsxControl
        '
        Me.KsxControl.BackColor = System.Drawing.Color.Transparent
        Me.KsxControl.Location = New System.Drawing.Point(568, 3)
        Me.KsxControl.Name = "KsxControl1"
        Me.KsxControl.Size = New System.Drawing.Size(150, 53)
        Me.KsxControl.TabIndex = 18
        '
        'KrmxControl
        '
        Me.KrmxControl.BackColor = System.Drawing.Color.Transparent
        Me.KrmxControl.Location = New System.Drawing.Point(412, 3)
        Me.KrmxControl.Name = "KrmxControl1"
        Me.KrmxControl.Size = New System.Drawing.Size(150, 53)
        Me.KrmxControl.TabIndex = 17
        '
        'VrmxControl
        '
        Me.VrmxControl.BackColor = System.Drawing.Color.Transparent
        Me.VrmxControl.Location = New System.Drawing.Point(724, 3)
        Me.VrmxControl.Name = "VrmxControl1"
        Me.VrmxControl.Size = New System.Drawing.Size(150, 53)
        Me.VrmxControl.TabIndex = 16
        '
        'VsxControl
        '
        Me.VsxControl.BackColor = System.Drawing.Color.Transparent
        Me.VsxControl.Location = New System.Drawing.Point(880, 3)
        Me.VsxControl.Name = "VsxControl1"
        Me.VsxControl.Size = New System.Drawing.Size(150, 53)
        Me.VsxControl.TabIndex = 15
        '
        'LogoBox
        '
        Me.LogoBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoBox.Image = ImageResources2.GetBitmap41()
        Me.LogoBox.InitialImage = ImageResources2.GetBitmap41()
        Me.LogoBox.Location = New System.Drawing.Point(3, 3)
        Me.LogoBox.Name = "PictureBox1"
        Me.LogoBox.Size = New System.Drawing.Size(81, 52)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoBox.TabIndex = 9
        Me.LogoBox.TabStop = False
        '
        'LedStatus
        '
        Me.LedStatus.BackColor = System.Drawing.Color.Transparent
        Me.LedStatus.BlinkInterval = 500
        Me.LedStatus.Label = String.Empty
        Me.LedStatus.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.LedStatus.LedColor = System.Drawing.Color.Lime
        Me.LedStatus.LedSize = New System.Drawing.SizeF(50.0!, 50.0!)
        Me.LedStatus.Location = New System.Drawing.Point(220, 3)
        Me.LedStatus.Name = "LbLed1"
        Me.LedStatus.Renderer = Nothing
        Me.LedStatus.Size = New System.Drawing.Size(56, 52)
        Me.LedStatus.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.LedStatus.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Rectangular
        Me.LedStatus.TabIndex = 11
        '
        'DecoderStatusControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.PanelHeader)
        Me.Name = "DecoderStatusControl"
        Me.Size = New System.Drawing.Size(1226, 59)
        Me.ButtonLayout.ResumeLayout(False)
        CType(Me.PanelHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHeader.ResumeLayout(False)
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents LedStatus As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents ConnectButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CommandButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ActivityLed As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents LabelTitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelHeader As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents VrmxControl As Global.StatusPanelControl
    Friend WithEvents VsxControl As Global.VsxControl
    Friend WithEvents KrmxControl As Global.ControlPanel
    Friend WithEvents KsxControl As Global.KsxControl
    Friend WithEvents VrmXnetControl As Global.VrmXnetControl
    Friend WithEvents AssistButton As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
