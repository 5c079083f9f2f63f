Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgramControl4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramControl4))
        Me.MainGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ContinueButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgramProgressBar = New AC.ExtendedRenderer.Toolkit.KryptonProgressBar()
        Me.FeedbackCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SaveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SeparateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MixRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ImpulsRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ConstantRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Addr2UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.Addr2Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProductLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgramButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Addr1UpDown = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.Addr1Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.ProgramWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.MainGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainGroup.Panel.SuspendLayout()
        Me.MainGroup.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGroup
        '
        Me.MainGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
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
        Me.MainGroup.Panel.Controls.Add(Me.FeedbackCheckBox)
        Me.MainGroup.Panel.Controls.Add(Me.SaveCheckBox)
        Me.MainGroup.Panel.Controls.Add(Me.SeparateCheckBox)
        Me.MainGroup.Panel.Controls.Add(Me.MixRadioButton)
        Me.MainGroup.Panel.Controls.Add(Me.ImpulsRadioButton)
        Me.MainGroup.Panel.Controls.Add(Me.ConstantRadioButton)
        Me.MainGroup.Panel.Controls.Add(Me.Addr2UpDown)
        Me.MainGroup.Panel.Controls.Add(Me.Addr2Label)
        Me.MainGroup.Panel.Controls.Add(Me.ProductLabel)
        Me.MainGroup.Panel.Controls.Add(Me.ProgramButton)
        Me.MainGroup.Panel.Controls.Add(Me.Addr1UpDown)
        Me.MainGroup.Panel.Controls.Add(Me.Addr1Label)
        Me.MainGroup.Panel.Controls.Add(Me.DescriptionLabel)
        Me.MainGroup.Panel.Controls.Add(Me.PictureBox)
        Me.MainGroup.Size = New System.Drawing.Size(452, 342)
        Me.MainGroup.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.MainGroup.StateCommon.Border.Rounding = 1.0!
        Me.MainGroup.TabIndex = 16
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(258, 168)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(183, 35)
        Me.ResetButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ResetButton.StateCommon.Border.Rounding = 1.0!
        Me.ResetButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Values.Text = "Programm"
        '
        'StatusLabel
        '
        Me.StatusLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 287)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(51, 19)
        Me.StatusLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.TabIndex = 17
        Me.StatusLabel.Values.Text = "Status:"
        '
        'ContinueButton
        '
        Me.ContinueButton.Location = New System.Drawing.Point(258, 250)
        Me.ContinueButton.Name = "ContinueButton"
        Me.ContinueButton.Size = New System.Drawing.Size(183, 35)
        Me.ContinueButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ContinueButton.StateCommon.Border.Rounding = 1.0!
        Me.ContinueButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContinueButton.TabIndex = 16
        Me.ContinueButton.Values.Text = "Beschreibung"
        Me.ContinueButton.Visible = False
        '
        'ProgramProgressBar
        '
        Me.ProgramProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgramProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ProgramProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.ProgramProgressBar.Location = New System.Drawing.Point(3, 312)
        Me.ProgramProgressBar.Name = "ProgramProgressBar"
        Me.ProgramProgressBar.Size = New System.Drawing.Size(438, 19)
        Me.ProgramProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ProgramProgressBar.TabIndex = 15
        '
        'FeedbackCheckBox
        '
        Me.FeedbackCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.FeedbackCheckBox.Location = New System.Drawing.Point(15, 164)
        Me.FeedbackCheckBox.Name = "FeedbackCheckBox"
        Me.FeedbackCheckBox.Size = New System.Drawing.Size(192, 20)
        Me.FeedbackCheckBox.TabIndex = 14
        Me.FeedbackCheckBox.Text = "Lesebereich sichern"
        Me.FeedbackCheckBox.Values.Text = "Lesebereich sichern"
        '
        'SaveCheckBox
        '
        Me.SaveCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SaveCheckBox.Location = New System.Drawing.Point(15, 138)
        Me.SaveCheckBox.Name = "SaveCheckBox"
        Me.SaveCheckBox.Size = New System.Drawing.Size(192, 20)
        Me.SaveCheckBox.TabIndex = 13
        Me.SaveCheckBox.Text = "Echorückmeldung"
        Me.SaveCheckBox.Values.Text = "Echorückmeldung"
        '
        'SeparateCheckBox
        '
        Me.SeparateCheckBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.SeparateCheckBox.Location = New System.Drawing.Point(15, 164)
        Me.SeparateCheckBox.Name = "SeparateCheckBox"
        Me.SeparateCheckBox.Size = New System.Drawing.Size(173, 20)
        Me.SeparateCheckBox.TabIndex = 12
        Me.SeparateCheckBox.Text = "Separate schreiben/lesen"
        Me.SeparateCheckBox.Values.Text = "Separate schreiben/lesen"
        '
        'MixRadioButton
        '
        Me.MixRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.MixRadioButton.Location = New System.Drawing.Point(15, 109)
        Me.MixRadioButton.Name = "MixRadioButton"
        Me.MixRadioButton.Size = New System.Drawing.Size(93, 20)
        Me.MixRadioButton.TabIndex = 11
        Me.MixRadioButton.Values.Text = "Mix-Modul"
        '
        'ImpulsRadioButton
        '
        Me.ImpulsRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ImpulsRadioButton.Location = New System.Drawing.Point(15, 83)
        Me.ImpulsRadioButton.Name = "ImpulsRadioButton"
        Me.ImpulsRadioButton.Size = New System.Drawing.Size(59, 20)
        Me.ImpulsRadioButton.TabIndex = 10
        Me.ImpulsRadioButton.Values.Text = "Impuls"
        '
        'ConstantRadioButton
        '
        Me.ConstantRadioButton.Checked = True
        Me.ConstantRadioButton.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ConstantRadioButton.Location = New System.Drawing.Point(15, 57)
        Me.ConstantRadioButton.Name = "ConstantRadioButton"
        Me.ConstantRadioButton.Size = New System.Drawing.Size(87, 20)
        Me.ConstantRadioButton.TabIndex = 9
        Me.ConstantRadioButton.Values.Text = "konstant"
        '
        'Addr2UpDown
        '
        Me.Addr2UpDown.Location = New System.Drawing.Point(152, 221)
        Me.Addr2UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.Addr2UpDown.Name = "ADDR2UpDown"
        Me.Addr2UpDown.Size = New System.Drawing.Size(49, 21)
        Me.Addr2UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Addr2UpDown.StateCommon.Border.Rounding = 1.0!
        Me.Addr2UpDown.StateCommon.Content.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addr2UpDown.TabIndex = 8
        Me.Addr2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Addr2UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Addr2UpDown.Visible = False
        '
        'Addr2Label
        '
        Me.Addr2Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Addr2Label.Location = New System.Drawing.Point(3, 221)
        Me.Addr2Label.Name = "ADDR2Label"
        Me.Addr2Label.Size = New System.Drawing.Size(81, 19)
        Me.Addr2Label.StateCommon.ShortText.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addr2Label.TabIndex = 7
        Me.Addr2Label.Values.Text = "Kanalnummer:"
        Me.Addr2Label.Visible = False
        '
        'ProductLabel
        '
        Me.ProductLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.ProductLabel.Location = New System.Drawing.Point(3, 3)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(85, 23)
        Me.ProductLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.TabIndex = 6
        Me.ProductLabel.Values.Text = "ParameterPanel"
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(258, 209)
        Me.ProgramButton.Name = "ProgramButton"
        Me.ProgramButton.Size = New System.Drawing.Size(183, 35)
        Me.ProgramButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ProgramButton.StateCommon.Border.Rounding = 1.0!
        Me.ProgramButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramButton.TabIndex = 5
        Me.ProgramButton.Values.Text = "Programm"
        '
        'Addr1UpDown
        '
        Me.Addr1UpDown.Location = New System.Drawing.Point(152, 190)
        Me.Addr1UpDown.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.Addr1UpDown.Name = "ADDR1UpDown"
        Me.Addr1UpDown.Size = New System.Drawing.Size(49, 21)
        Me.Addr1UpDown.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.Addr1UpDown.StateCommon.Border.Rounding = 1.0!
        Me.Addr1UpDown.StateCommon.Content.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addr1UpDown.TabIndex = 4
        Me.Addr1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Addr1UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Addr1Label
        '
        Me.Addr1Label.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.Addr1Label.Location = New System.Drawing.Point(3, 190)
        Me.Addr1Label.Name = "ADDR1Label"
        Me.Addr1Label.Size = New System.Drawing.Size(66, 19)
        Me.Addr1Label.StateCommon.ShortText.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addr1Label.TabIndex = 3
        Me.Addr1Label.Values.Text = "Höhe"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(3, 32)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(159, 19)
        Me.DescriptionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Values.Text = "Echostimmer Auswahl"
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox.InitialImage = Nothing
        Me.PictureBox.Location = New System.Drawing.Point(258, 4)
        Me.PictureBox.Name = "PictureBox1"
        Me.PictureBox.Size = New System.Drawing.Size(183, 158)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox.TabIndex = 1
        Me.PictureBox.TabStop = False
        '
        'ProgramWorker
        '
        Me.ProgramWorker.WorkerReportsProgress = True
        Me.ProgramWorker.WorkerSupportsCancellation = True
        '
        'ProgramControl4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.MainGroup)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ParameterPanel"
        Me.Size = New System.Drawing.Size(452, 342)
        CType(Me.MainGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainGroup.Panel.ResumeLayout(False)
        Me.MainGroup.Panel.PerformLayout()
        CType(Me.MainGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainGroup.ResumeLayout(False)
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ProgramButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Addr1UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Addr1Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ProductLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ImpulsRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ConstantRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Addr2UpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Addr2Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents MixRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents SeparateCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FeedbackCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SaveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ContinueButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgramProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
