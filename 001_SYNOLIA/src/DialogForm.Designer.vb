<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KCentralTools1 = New VersionUpdateForm
        Me.SuspendLayout()
        '
        'KCentralTools1
        '
        Me.KCentralTools1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KCentralTools1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KCentralTools1.Location = New System.Drawing.Point(0, 0)
        Me.KCentralTools1.Name = "KCentralTools1"
        Me.KCentralTools1.Size = New System.Drawing.Size(647, 372)
        Me.KCentralTools1.TabIndex = 0
        '
        'DialogForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(647, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.KCentralTools1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "KryptonForm5"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 1
        Me.Text = Global.My.Resources.Resources.ComicsStream
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KCentralTools1 As VersionUpdateForm
End Class
