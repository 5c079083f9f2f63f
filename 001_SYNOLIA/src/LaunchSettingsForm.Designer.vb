<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LaunchSettingsForm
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.SearchProgButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ParamLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ParamTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LaunchProgTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LaunchProgCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.PortRefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonCheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonComboBox2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.SearchProgButton)
        Me.KryptonPanel.Controls.Add(Me.ParamLabel)
        Me.KryptonPanel.Controls.Add(Me.ParamTextBox)
        Me.KryptonPanel.Controls.Add(Me.LaunchProgTextBox)
        Me.KryptonPanel.Controls.Add(Me.LaunchProgCheckBox)
        Me.KryptonPanel.Controls.Add(Me.PortRefreshButton)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton3)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.KryptonCheckBox1)
        Me.KryptonPanel.Controls.Add(Me.KryptonComboBox2)
        Me.KryptonPanel.Controls.Add(Me.KryptonComboBox1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(331, 212)
        Me.KryptonPanel.TabIndex = 0
        '
        'SearchProgButton
        '
        Me.SearchProgButton.Enabled = False
        Me.SearchProgButton.Location = New System.Drawing.Point(306, 120)
        Me.SearchProgButton.Name = "SearchProgButton"
        Me.SearchProgButton.Size = New System.Drawing.Size(20, 20)
        Me.SearchProgButton.StateCommon.Back.Image = ImageResources2.GetBitmap32()
        Me.SearchProgButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.SearchProgButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.SearchProgButton.StateCommon.Border.Rounding = 1
        Me.SearchProgButton.TabIndex = 37
        Me.SearchProgButton.Values.Text = ""
        '
        'ParamLabel
        '
        Me.ParamLabel.Enabled = False
        Me.ParamLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ParamLabel.Location = New System.Drawing.Point(12, 146)
        Me.ParamLabel.Name = "ParamLabel"
        Me.ParamLabel.Size = New System.Drawing.Size(95, 20)
        Me.ParamLabel.TabIndex = 36
        Me.ParamLabel.Values.Text = "Ligne de commande :"
        '
        'ParamTextBox
        '
        Me.ParamTextBox.Enabled = False
        Me.ParamTextBox.Location = New System.Drawing.Point(113, 146)
        Me.ParamTextBox.Name = "ParamTextBox"
        Me.ParamTextBox.Size = New System.Drawing.Size(187, 20)
        Me.ParamTextBox.TabIndex = 35
        '
        'LaunchProgTextBox
        '
        Me.LaunchProgTextBox.Enabled = False
        Me.LaunchProgTextBox.Location = New System.Drawing.Point(12, 120)
        Me.LaunchProgTextBox.Name = "LaunchProgTextBox"
        Me.LaunchProgTextBox.ReadOnly = True
        Me.LaunchProgTextBox.Size = New System.Drawing.Size(288, 20)
        Me.LaunchProgTextBox.TabIndex = 34
        '
        'LaunchProgCheckBox
        '
        Me.LaunchProgCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.LaunchProgCheckBox.Location = New System.Drawing.Point(12, 94)
        Me.LaunchProgCheckBox.Name = "LaunchProgCheckBox"
        Me.LaunchProgCheckBox.Size = New System.Drawing.Size(194, 20)
        Me.LaunchProgCheckBox.TabIndex = 33
        Me.LaunchProgCheckBox.Text = "Lancer un programme background :"
        Me.LaunchProgCheckBox.Values.Text = "Lancer un programme background :"
        '
        'PortRefreshButton
        '
        Me.PortRefreshButton.Location = New System.Drawing.Point(306, 12)
        Me.PortRefreshButton.Name = "PortRefreshButton"
        Me.PortRefreshButton.Size = New System.Drawing.Size(20, 20)
        Me.PortRefreshButton.StateCommon.Back.Image = ImageResources2.GetBitmap27()
        Me.PortRefreshButton.StateCommon.Back.ImageAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Control
        Me.PortRefreshButton.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.PortRefreshButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.PortRefreshButton.StateCommon.Border.Rounding = 1
        Me.PortRefreshButton.TabIndex = 32
        Me.PortRefreshButton.Values.Text = ""
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(227, 172)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(101, 31)
        Me.KryptonButton3.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton3.StateCommon.Border.Rounding = 1
        Me.KryptonButton3.TabIndex = 23
        Me.KryptonButton3.Values.Text = "Rafraichir"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(12, 38)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(59, 20)
        Me.KryptonLabel2.TabIndex = 9
        Me.KryptonLabel2.Values.Text = "Paramètre:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel1.TabIndex = 8
        Me.KryptonLabel1.Values.Text = "BaudRate :"
        '
        'KryptonCheckBox1
        '
        Me.KryptonCheckBox1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonCheckBox1.Location = New System.Drawing.Point(12, 68)
        Me.KryptonCheckBox1.Name = "KryptonCheckBox1"
        Me.KryptonCheckBox1.Size = New System.Drawing.Size(95, 20)
        Me.KryptonCheckBox1.TabIndex = 7
        Me.KryptonCheckBox1.Text = "Autoconnect"
        Me.KryptonCheckBox1.Values.Text = "Autoconnect"
        '
        'KryptonComboBox2
        '
        Me.KryptonComboBox2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.KryptonComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KryptonComboBox2.DropDownWidth = 95
        Me.KryptonComboBox2.Location = New System.Drawing.Point(82, 37)
        Me.KryptonComboBox2.Name = "KryptonComboBox2"
        Me.KryptonComboBox2.Size = New System.Drawing.Size(95, 21)
        Me.KryptonComboBox2.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonComboBox2.StateCommon.ComboBox.Border.Rounding = 1
        Me.KryptonComboBox2.TabIndex = 6
        '
        'KryptonComboBox1
        '
        Me.KryptonComboBox1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.KryptonComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KryptonComboBox1.DropDownWidth = 95
        Me.KryptonComboBox1.Location = New System.Drawing.Point(82, 11)
        Me.KryptonComboBox1.Name = "KryptonComboBox1"
        Me.KryptonComboBox1.Size = New System.Drawing.Size(218, 21)
        Me.KryptonComboBox1.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonComboBox1.StateCommon.ComboBox.Border.Rounding = 1
        Me.KryptonComboBox1.TabIndex = 5
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Executables|*.exe"
        '
        'LaunchSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(331, 212)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LaunchSettingsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 1
        Me.Text = "Saisir les paramètres"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonComboBox2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PortRefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ParamLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ParamTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LaunchProgTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LaunchProgCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SearchProgButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
