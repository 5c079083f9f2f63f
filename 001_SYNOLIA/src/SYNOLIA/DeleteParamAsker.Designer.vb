Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeleteParamAsker
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents NoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents YesButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MessageWrapLabel As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents NoReminderCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeleteParamAsker))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.MessageWrapLabel = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
        Me.YesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NoButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NoReminderCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.NoReminderCheckBox)
        Me.KryptonPanel.Controls.Add(Me.NoButton)
        Me.KryptonPanel.Controls.Add(Me.YesButton)
        Me.KryptonPanel.Controls.Add(Me.MessageWrapLabel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = StringResources.LookupString(1433146198)
        Me.KryptonPanel.Size = New System.Drawing.Size(292, 120)
        Me.KryptonPanel.TabIndex = 0
        '
        'MessageWrapLabel
        '
        Me.MessageWrapLabel.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.MessageWrapLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.MessageWrapLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.MessageWrapLabel.Location = New System.Drawing.Point(3, 9)
        Me.MessageWrapLabel.Name = StringResources.LookupString(1433161431)
        Me.MessageWrapLabel.Size = New System.Drawing.Size(53, 15)
        Me.MessageWrapLabel.Text = StringResources.LookupString(1433161376)
        '
        'YesButton
        '
        Me.YesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YesButton.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.YesButton.Location = New System.Drawing.Point(103, 91)
        Me.YesButton.Name = StringResources.LookupString(1433161394)
        Me.YesButton.Size = New System.Drawing.Size(90, 25)
        Me.YesButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.YesButton.StateCommon.Border.Rounding = 1
        Me.YesButton.TabIndex = 1
        Me.YesButton.Values.Text = StringResources.LookupString(1433161346)
        '
        'NoButton
        '
        Me.NoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoButton.DialogResult = System.Windows.Forms.DialogResult.No
        Me.NoButton.Location = New System.Drawing.Point(199, 91)
        Me.NoButton.Name = StringResources.LookupString(1433161369)
        Me.NoButton.Size = New System.Drawing.Size(90, 25)
        Me.NoButton.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.NoButton.StateCommon.Border.Rounding = 1
        Me.NoButton.TabIndex = 2
        Me.NoButton.Values.Text = StringResources.LookupString(1433161578)
        '
        'NoReminderCheckBox
        '
        Me.NoReminderCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NoReminderCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.NoReminderCheckBox.Location = New System.Drawing.Point(3, 65)
        Me.NoReminderCheckBox.Name = StringResources.LookupString(1433161599)
        Me.NoReminderCheckBox.Size = New System.Drawing.Size(257, 20)
        Me.NoReminderCheckBox.TabIndex = 3
        Me.NoReminderCheckBox.Text = StringResources.LookupString(1433161542)
        Me.NoReminderCheckBox.Values.Text = StringResources.LookupString(1433161542)
        '
        'DeleteParamAsker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(292, 120)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(StringResources.LookupString(1433146345)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringResources.LookupString(1433161526)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StateCommon.Border.DrawBorders = CType((((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 1
        Me.Text = StringResources.LookupString(1433161503)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
