<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgrammerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgrammerForm))
        Me.MainGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ContinueButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.ReleaseCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ProductLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgramButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ADDR1UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.ADDR1Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProgramBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.MainGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainGroup.Panel.SuspendLayout()
        Me.MainGroup.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGroup
        '
        Me.MainGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.MainGroup.Location = New System.Drawing.Point(0, 0)
        Me.MainGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.MainGroup.Name = "KryptonGroup1"
        '
        'MainGroup.Panel
        '
        Me.MainGroup.Panel.Controls.Add(Me.ResetButton)
        Me.MainGroup.Panel.Controls.Add(Me.StatusLabel)
        Me.MainGroup.Panel.Controls.Add(Me.ContinueButton)
        Me.MainGroup.Panel.Controls.Add(Me.ProgramProgressBar)
        Me.MainGroup.Panel.Controls.Add(Me.ReleaseCheckBox)
        Me.MainGroup.Panel.Controls.Add(Me.ProductLabel)
        Me.MainGroup.Panel.Controls.Add(Me.ProgramButton)
        Me.MainGroup.Panel.Controls.Add(Me.ADDR1UpDown)
        Me.MainGroup.Panel.Controls.Add(Me.ADDR1Label)
        Me.MainGroup.Panel.Controls.Add(Me.DescriptionLabel)
        Me.MainGroup.Panel.Controls.Add(Me.PictureBox1)
        Me.MainGroup.Size = New System.Drawing.Size(452, 342)
        Me.MainGroup.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.MainGroup.StateCommon.Border.Rounding = 1.0!
        Me.MainGroup.TabIndex = 16
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(258, 168)
        Me.ResetButton.Name = "ProgramButton"
        Me.ResetButton.Size = New System.Drawing.Size(183, 35)
        Me.ResetButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ResetButton.StateCommon.Border.Rounding = 1.0!
        Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Values.Text = "OTA Update"
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateControl
        Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
        Me.StatusLabel.Name = "ADDR1Label"
        Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 17
        Me.StatusLabel.Values.Text = "Status:"
        '
        'ContinueButton
        '
        Me.ContinueButton.Location = New System.Drawing.Point(258, 250)
        Me.ContinueButton.Name = StringResources.LookupString(1433250922)
        Me.ContinueButton.Size = New System.Drawing.Size(183, 35)
        Me.ContinueButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ContinueButton.StateCommon.Border.Rounding = 1.0!
        Me.ContinueButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContinueButton.TabIndex = 16
        Me.ContinueButton.Values.Text = StringResources.LookupString(1433250933)
        Me.ContinueButton.Visible = False
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgramProgressBar.EndColor = System.Drawing.Color.FromArgb(255, 213, 103)
        Me.ProgramProgressBar.ForeColor = System.Drawing.Color.FromArgb(21, 66, 139)
        Me.ProgramProgressBar.Location = New System.Drawing.Point(3, 312)
        Me.ProgramProgressBar.Name = StringResources.LookupString(1433145690)
        Me.ProgramProgressBar.Size = New System.Drawing.Size(438, 19)
        Me.ProgramProgressBar.StartColor = System.Drawing.Color.FromArgb(255, 213, 103)
        Me.ProgramProgressBar.TabIndex = 15
        '
        'ReleaseCheckBox
        '
        Me.ReleaseCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateControl
        Me.ReleaseCheckBox.Location = New System.Drawing.Point(15, 138)
        Me.ReleaseCheckBox.Name = StringResources.LookupString(1433250884)
        Me.ReleaseCheckBox.Size = New System.Drawing.Size(196, 20)
        Me.ReleaseCheckBox.TabIndex = 13
        Me.ReleaseCheckBox.Text = StringResources.LookupString(1433250862)
        Me.ReleaseCheckBox.Values.Text = StringResources.LookupString(1433250862)
        '
        'ProductLabel
        '
        Me.ProductLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateControl
        Me.ProductLabel.Location = New System.Drawing.Point(3, 3)
        Me.ProductLabel.Name = StringResources.LookupString(1433145830)
        Me.ProductLabel.Size = New System.Drawing.Size(72, 23)
        Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.TabIndex = 6
        Me.ProductLabel.Values.Text = "ADDR1Label"
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(258, 209)
        Me.ProgramButton.Name = StringResources.LookupString(1433145698)
        Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
        Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProgramButton.StateCommon.Border.Rounding = 1.0!
        Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramButton.TabIndex = 5
        Me.ProgramButton.Values.Text = StringResources.LookupString(1433145678)
        '
        'ADDR1UpDown
        '
        Me.ADDR1UpDown.Location = New System.Drawing.Point(152, 190)
        Me.ADDR1UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.ADDR1UpDown.Name = "ADDR1UpDown"
        Me.ADDR1UpDown.Size = New System.Drawing.Size(49, 25)
        Me.ADDR1UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ADDR1UpDown.StateCommon.Border.Rounding = 1.0!
        Me.ADDR1UpDown.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1UpDown.TabIndex = 4
        Me.ADDR1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ADDR1Label
        '
        Me.ADDR1Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateControl
        Me.ADDR1Label.Location = New System.Drawing.Point(3, 190)
        Me.ADDR1Label.Name = "DescriptionLabel"
        Me.ADDR1Label.Size = New System.Drawing.Size(66, 19)
        Me.ADDR1Label.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDR1Label.TabIndex = 3
        Me.ADDR1Label.Values.Text = "SIM Num:"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateControl
        Me.DescriptionLabel.Location = New System.Drawing.Point(3, 32)
        Me.DescriptionLabel.Name = "ProductLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(245, 19)
        Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Values.Text = "ISM Test Board [BELREBEX602 - SIM]"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(258, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(183, 158)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ProgramBackgroundWorker
        '
        Me.ProgramBackgroundWorker.WorkerReportsProgress = True
        Me.ProgramBackgroundWorker.WorkerSupportsCancellation = True
        '
        'ProgrammerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.MainGroup)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ADDR1Label"
        Me.Size = New System.Drawing.Size(452, 342)
        CType(Me.MainGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainGroup.Panel.ResumeLayout(False)
        Me.MainGroup.Panel.PerformLayout()
        CType(Me.MainGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainGroup.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ProgramButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ADDR1UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ADDR1Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProductLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ReleaseCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ContinueButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
