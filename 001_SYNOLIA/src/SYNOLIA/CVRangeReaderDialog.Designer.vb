Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CVRangeReaderDialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CVRangeReaderDialog))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.AddNewCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RemoveUnknownCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.MaxNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.MinNumericUpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.ReadRangeRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ReadKnownRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ReadCancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ReadButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.IntensiveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.IntensiveCheckBox)
        Me.KryptonPanel.Controls.Add(Me.AddNewCheckBox)
        Me.KryptonPanel.Controls.Add(Me.RemoveUnknownCheckBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.MaxNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.MinNumericUpDown)
        Me.KryptonPanel.Controls.Add(Me.ReadRangeRadioButton)
        Me.KryptonPanel.Controls.Add(Me.ReadKnownRadioButton)
        Me.KryptonPanel.Controls.Add(Me.ReadCancelButton)
        Me.KryptonPanel.Controls.Add(Me.ReadButton)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(247, 204)
        Me.KryptonPanel.TabIndex = 0
        '
        'AddNewCheckBox
        '
        Me.AddNewCheckBox.Enabled = False
        Me.AddNewCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.AddNewCheckBox.Location = New System.Drawing.Point(62, 90)
        Me.AddNewCheckBox.Name = "AddNewCheckBox"
        Me.AddNewCheckBox.Size = New System.Drawing.Size(182, 20)
        Me.AddNewCheckBox.TabIndex = 12
        Me.AddNewCheckBox.Text = "Add new initialized cards to the scanning list"
        Me.AddNewCheckBox.Values.Text = "Add new initialized cards to the scanning list"
        Me.AddNewCheckBox.Visible = False
        '
        'RemoveUnknownCheckBox
        '
        Me.RemoveUnknownCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.RemoveUnknownCheckBox.Location = New System.Drawing.Point(12, 118)
        Me.RemoveUnknownCheckBox.Name = "RemoveUnknownCheckBox"
        Me.RemoveUnknownCheckBox.Size = New System.Drawing.Size(228, 20)
        Me.RemoveUnknownCheckBox.TabIndex = 11
        Me.RemoveUnknownCheckBox.Text = "Remove unexpected regional cards"
        Me.RemoveUnknownCheckBox.Values.Text = "Remove unexpected regional cards"
        Me.RemoveUnknownCheckBox.Visible = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(128, 64)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(26, 20)
        Me.KryptonLabel2.TabIndex = 10
        Me.KryptonLabel2.Values.Text = "To"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(25, 64)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel1.TabIndex = 9
        Me.KryptonLabel1.Values.Text = "From"
        '
        'MaxNumericUpDown
        '
        Me.MaxNumericUpDown.Enabled = False
        Me.MaxNumericUpDown.Location = New System.Drawing.Point(160, 64)
        Me.MaxNumericUpDown.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.MaxNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaxNumericUpDown.Name = "MaxNumericUpDown"
        Me.MaxNumericUpDown.Size = New System.Drawing.Size(60, 22)
        Me.MaxNumericUpDown.TabIndex = 8
        Me.MaxNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaxNumericUpDown.Value = New Decimal(New Integer() {1024, 0, 0, 0})
        '
        'MinNumericUpDown
        '
        Me.MinNumericUpDown.Enabled = False
        Me.MinNumericUpDown.Location = New System.Drawing.Point(62, 64)
        Me.MinNumericUpDown.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.MinNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MinNumericUpDown.Name = "MinNumericUpDown"
        Me.MinNumericUpDown.Size = New System.Drawing.Size(60, 22)
        Me.MinNumericUpDown.TabIndex = 7
        Me.MinNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MinNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ReadRangeRadioButton
        '
        Me.ReadRangeRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ReadRangeRadioButton.Location = New System.Drawing.Point(12, 38)
        Me.ReadRangeRadioButton.Name = "ReadRangeRadioButton"
        Me.ReadRangeRadioButton.Size = New System.Drawing.Size(182, 20)
        Me.ReadRangeRadioButton.TabIndex = 6
        Me.ReadRangeRadioButton.Values.Text = "Read {0} every ID from/to"
        '
        'ReadKnownRadioButton
        '
        Me.ReadKnownRadioButton.Checked = True
        Me.ReadKnownRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ReadKnownRadioButton.Location = New System.Drawing.Point(12, 12)
        Me.ReadKnownRadioButton.Name = "ReadKnownRadioButton"
        Me.ReadKnownRadioButton.Size = New System.Drawing.Size(157, 20)
        Me.ReadKnownRadioButton.TabIndex = 5
        Me.ReadKnownRadioButton.Values.Text = "Read all known {0}s"
        '
        'ReadCancelButton
        '
        Me.ReadCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReadCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReadCancelButton.Location = New System.Drawing.Point(154, 176)
        Me.ReadCancelButton.Name = "ReadCancelButton"
        Me.ReadCancelButton.Size = New System.Drawing.Size(90, 25)
        Me.ReadCancelButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ReadCancelButton.StateCommon.Border.Rounding = 1
        Me.ReadCancelButton.TabIndex = 4
        Me.ReadCancelButton.Values.Text = "Cancel"
        '
        'ReadButton
        '
        Me.ReadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReadButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ReadButton.Location = New System.Drawing.Point(58, 176)
        Me.ReadButton.Name = "ReadButton"
        Me.ReadButton.Size = New System.Drawing.Size(90, 25)
        Me.ReadButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ReadButton.StateCommon.Border.Rounding = 1
        Me.ReadButton.TabIndex = 3
        Me.ReadButton.Values.Text = "Read"
        '
        'IntensiveCheckBox
        '
        Me.IntensiveCheckBox.Enabled = False
        Me.IntensiveCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.IntensiveCheckBox.Location = New System.Drawing.Point(12, 144)
        Me.IntensiveCheckBox.Name = "IntensiveCheckBox"
        Me.IntensiveCheckBox.Size = New System.Drawing.Size(186, 20)
        Me.IntensiveCheckBox.TabIndex = 13
        Me.IntensiveCheckBox.Text = "Initialize added cards intensively"
        Me.IntensiveCheckBox.Values.Text = "Initialize added cards intensively"
        Me.IntensiveCheckBox.Visible = False
        '
        'CVRangeReaderDialog
        '
        Me.AcceptButton = Me.ReadButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ReadCancelButton
        Me.ClientSize = New System.Drawing.Size(247, 204)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CVRangeReaderDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 1
        Me.Text = "Range of {0}s"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents RemoveUnknownCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents MaxNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents MinNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ReadRangeRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ReadKnownRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ReadCancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AddNewCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents IntensiveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
