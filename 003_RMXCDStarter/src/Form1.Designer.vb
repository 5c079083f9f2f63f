<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.OpenManualButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.InstallcomButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.InstallSYNOLIAButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.InstallUSBButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.CloseButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.VersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.VersionLabel)
        Me.KryptonPanel.Controls.Add(Me.CloseButton)
        Me.KryptonPanel.Controls.Add(Me.OpenManualButton)
        Me.KryptonPanel.Controls.Add(Me.InstallcomButton)
        Me.KryptonPanel.Controls.Add(Me.InstallSYNOLIAButton)
        Me.KryptonPanel.Controls.Add(Me.InstallUSBButton)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(368, 275)
        Me.KryptonPanel.TabIndex = 0
        '
        'OpenManualButton
        '
        Me.OpenManualButton.Location = New System.Drawing.Point(12, 64)
        Me.OpenManualButton.Name = "OpenManualButton"
        Me.OpenManualButton.Size = New System.Drawing.Size(344, 31)
        Me.OpenManualButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenManualButton.TabIndex = 5
        Me.OpenManualButton.Values.Text = "Installationsanleitung öffnen"
        '
        'InstallcomButton
        '
        Me.InstallcomButton.Location = New System.Drawing.Point(11, 138)
        Me.InstallcomButton.Name = "InstallcomButton"
        Me.InstallcomButton.Size = New System.Drawing.Size(344, 31)
        Me.InstallcomButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstallcomButton.TabIndex = 4
        Me.InstallcomButton.Values.Text = "2. com0com installieren"
        '
        'InstallSYNOLIAButton
        '
        Me.InstallSYNOLIAButton.Location = New System.Drawing.Point(11, 175)
        Me.InstallSYNOLIAButton.Name = "InstallSYNOLIAButton"
        Me.InstallSYNOLIAButton.Size = New System.Drawing.Size(344, 31)
        Me.InstallSYNOLIAButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstallSYNOLIAButton.TabIndex = 3
        Me.InstallSYNOLIAButton.Values.Text = "3. BELREBEX-PC-Zentrale 2.0 installieren"
        '
        'InstallUSBButton
        '
        Me.InstallUSBButton.Location = New System.Drawing.Point(11, 101)
        Me.InstallUSBButton.Name = "InstallUSBButton"
        Me.InstallUSBButton.Size = New System.Drawing.Size(344, 31)
        Me.InstallUSBButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstallUSBButton.TabIndex = 2
        Me.InstallUSBButton.Values.Text = "1. BELREBEX950USB Treiber installieren"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(94, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(261, 33)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Values.Text = "BELREBEX-PC-Zentrale 2.0"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(85, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(11, 212)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(344, 31)
        Me.CloseButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Values.Text = "Beenden"
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(11, 249)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(51, 20)
        Me.VersionLabel.TabIndex = 7
        Me.VersionLabel.Values.Text = "Version"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 1
        Me.Text = "Installationsmenu BELREBEX-PC-Zentrale 2.0"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InstallSYNOLIAButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents InstallUSBButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenManualButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents InstallcomButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CloseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents VersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
