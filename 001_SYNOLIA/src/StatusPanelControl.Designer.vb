<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatusPanelControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StatusGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.ContentLayout = New System.Windows.Forms.TableLayoutPanel
        Me.ActionButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.StatusLed = New LBSoft.IndustrialCtrls.Leds.LBLed
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.StatusGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusGroup.Panel.SuspendLayout()
        Me.StatusGroup.SuspendLayout()
        Me.ContentLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusGroup
        '
        Me.StatusGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundLowProfile
        Me.StatusGroup.Location = New System.Drawing.Point(0, 0)
        Me.StatusGroup.Name = "KryptonGroup3"
        '
        'StatusGroup.Panel
        '
        Me.StatusGroup.Panel.Controls.Add(Me.ContentLayout)
        Me.StatusGroup.Panel.Controls.Add(Me.StatusLabel)
        Me.StatusGroup.Size = New System.Drawing.Size(150, 53)
        Me.StatusGroup.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StatusGroup.StateCommon.Border.Rounding = 1
        Me.StatusGroup.StateCommon.Border.Width = 3
        Me.StatusGroup.TabIndex = 22
        '
        'ContentLayout
        '
        Me.ContentLayout.BackColor = System.Drawing.Color.Transparent
        Me.ContentLayout.ColumnCount = 2
        Me.ContentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ContentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.ContentLayout.Controls.Add(Me.ActionButton, 0, 0)
        Me.ContentLayout.Controls.Add(Me.StatusLed, 1, 0)
        Me.ContentLayout.Dock = System.Windows.Forms.DockStyle.Top
        Me.ContentLayout.Location = New System.Drawing.Point(0, 19)
        Me.ContentLayout.Name = "TableLayoutPanel3"
        Me.ContentLayout.RowCount = 1
        Me.ContentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ContentLayout.Size = New System.Drawing.Size(140, 24)
        Me.ContentLayout.TabIndex = 0
        '
        'ActionButton
        '
        Me.ActionButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ActionButton.Enabled = False
        Me.ActionButton.Location = New System.Drawing.Point(0, 0)
        Me.ActionButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ActionButton.Name = "KryptonButton4"
        Me.ActionButton.Size = New System.Drawing.Size(118, 24)
        Me.ActionButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ActionButton.StateCommon.Border.Rounding = 1
        Me.ActionButton.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton.TabIndex = 14
        Me.ActionButton.Values.Text = "LOOPBACK"
        '
        'StatusLed
        '
        Me.StatusLed.BackColor = System.Drawing.Color.Transparent
        Me.StatusLed.BlinkInterval = 200
        Me.StatusLed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusLed.Label = String.Empty
        Me.StatusLed.LabelPosition = LBSoft.IndustrialCtrls.Leds.LBLed.LedLabelPosition.Bottom
        Me.StatusLed.LedColor = System.Drawing.Color.Lime
        Me.StatusLed.LedSize = New System.Drawing.SizeF(15.0!, 15.0!)
        Me.StatusLed.Location = New System.Drawing.Point(121, 3)
        Me.StatusLed.Name = "LbLed5"
        Me.StatusLed.Renderer = Nothing
        Me.StatusLed.Size = New System.Drawing.Size(16, 18)
        Me.StatusLed.State = LBSoft.IndustrialCtrls.Leds.LBLed.LedState.Off
        Me.StatusLed.Style = LBSoft.IndustrialCtrls.Leds.LBLed.LedStyle.Rectangular
        Me.StatusLed.TabIndex = 16
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.StatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel.Name = "KryptonLabel3"
        Me.StatusLabel.Size = New System.Drawing.Size(140, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.Values.Text = "RECEIVE/SEND [37,5]"
        '
        'StatusPanelControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.StatusGroup)
        Me.Name = "StatusPanelControl"
        Me.Size = New System.Drawing.Size(150, 53)
        Me.StatusGroup.Panel.ResumeLayout(False)
        Me.StatusGroup.Panel.PerformLayout()
        CType(Me.StatusGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusGroup.ResumeLayout(False)
        Me.ContentLayout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ContentLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ActionButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents StatusLed As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
