<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashForm))
        Me.ProgressBar1 = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProfileButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProfileCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ProfileComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.SelectProfilePanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.ProfileComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectProfilePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectProfilePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBar1.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgressBar1.Font = New System.Drawing.Font(StringResources.LookupString(1433158006), 9.0!)
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 264)
        Me.ProgressBar1.Name = StringResources.LookupString(1433166822)
        Me.ProgressBar1.Size = New System.Drawing.Size(317, 23)
        Me.ProgressBar1.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgressBar1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.Label1.Location = New System.Drawing.Point(40, 203)
        Me.Label1.Name = StringResources.LookupString(1433155234)
        Me.Label1.Size = New System.Drawing.Size(229, 29)
        Me.Label1.StateCommon.LongText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.TabIndex = 2
        Me.Label1.Values.Text = StringResources.LookupString(1433179562)
        '
        'Label2
        '
        Me.Label2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Label2.Location = New System.Drawing.Point(3, 238)
        Me.Label2.Name = StringResources.LookupString(1433155273)
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Values.Text = StringResources.LookupString(1433247890)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = ImageResources2.GetBitmap41()
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = StringResources.LookupString(1433145903)
        Me.PictureBox1.Size = New System.Drawing.Size(323, 194)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup1.Name = StringResources.LookupString(1433145451)
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.ProgressBar1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.Label1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.Label2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(325, 305)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 1
        Me.KryptonGroup1.TabIndex = 4
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(279, 286)
        Me.KryptonLabel2.Name = StringResources.LookupString(1433146368)
        Me.KryptonLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.KryptonLabel2.Size = New System.Drawing.Size(41, 14)
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 5
        Me.KryptonLabel2.Values.Text = StringResources.LookupString(1433160174)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 286)
        Me.KryptonLabel1.Name = StringResources.LookupString(1433145361)
        Me.KryptonLabel1.Size = New System.Drawing.Size(49, 14)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font(StringResources.LookupString(1433145411), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 4
        Me.KryptonLabel1.Values.Text = StringResources.LookupString(1433254057)
        '
        'ProfileButton
        '
        Me.ProfileButton.Enabled = False
        Me.ProfileButton.Location = New System.Drawing.Point(192, 41)
        Me.ProfileButton.Name = StringResources.LookupString(1433248099)
        Me.ProfileButton.Size = New System.Drawing.Size(79, 25)
        Me.ProfileButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProfileButton.StateCommon.Border.Rounding = 0
        Me.ProfileButton.TabIndex = 1
        Me.ProfileButton.Values.Text = StringResources.LookupString(1433248079)
        '
        'ProfileCheckBox
        '
        Me.ProfileCheckBox.Enabled = False
        Me.ProfileCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ProfileCheckBox.Location = New System.Drawing.Point(41, 41)
        Me.ProfileCheckBox.Name = StringResources.LookupString(1433225314)
        Me.ProfileCheckBox.Size = New System.Drawing.Size(122, 20)
        Me.ProfileCheckBox.TabIndex = 8
        Me.ProfileCheckBox.Text = StringResources.LookupString(1433248065)
        Me.ProfileCheckBox.Values.Text = StringResources.LookupString(1433248065)
        '
        'ProfileComboBox
        '
        Me.ProfileComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProfileComboBox.DropDownWidth = 205
        Me.ProfileComboBox.Enabled = False
        Me.ProfileComboBox.Location = New System.Drawing.Point(41, 14)
        Me.ProfileComboBox.Name = StringResources.LookupString(1433225112)
        Me.ProfileComboBox.Size = New System.Drawing.Size(230, 21)
        Me.ProfileComboBox.TabIndex = 6
        '
        'SelectProfilePanel
        '
        Me.SelectProfilePanel.Controls.Add(Me.ProfileButton)
        Me.SelectProfilePanel.Controls.Add(Me.ProfileComboBox)
        Me.SelectProfilePanel.Controls.Add(Me.ProfileCheckBox)
        Me.SelectProfilePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SelectProfilePanel.Location = New System.Drawing.Point(0, 305)
        Me.SelectProfilePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SelectProfilePanel.Name = StringResources.LookupString(1433248043)
        Me.SelectProfilePanel.Size = New System.Drawing.Size(325, 74)
        Me.SelectProfilePanel.TabIndex = 5
        Me.SelectProfilePanel.Visible = False
        '
        'SplashForm
        '
        Me.AcceptButton = Me.ProfileButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(325, 381)
        Me.ControlBox = False
        Me.Controls.Add(Me.SelectProfilePanel)
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject(StringResources.LookupString(1433146345)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(325, 305)
        Me.Name = StringResources.LookupString(1433248050)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.LookupString(1433172829)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.ProfileComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectProfilePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectProfilePanel.ResumeLayout(False)
        Me.SelectProfilePanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar1 As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProfileButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProfileCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ProfileComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents SelectProfilePanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
End Class
