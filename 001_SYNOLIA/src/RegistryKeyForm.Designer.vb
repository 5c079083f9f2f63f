<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistryKeyForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistryKeyForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonMaskedTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton3)
        Me.KryptonPanel.Controls.Add(Me.KryptonWrapLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonWrapLabel1)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton2)
        Me.KryptonPanel.Controls.Add(Me.KryptonMaskedTextBox1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(287, 180)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonButton1
        '
        Me.KryptonButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.KryptonButton1.Location = New System.Drawing.Point(198, 143)
        Me.KryptonButton1.Name = "KryptonButton2"
        Me.KryptonButton1.Size = New System.Drawing.Size(77, 25)
        Me.KryptonButton1.TabIndex = 6
        Me.KryptonButton1.Values.Text = "Cancel"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(12, 143)
        Me.KryptonButton3.Name = "KryptonButton1"
        Me.KryptonButton3.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton3.TabIndex = 3
        Me.KryptonButton3.Values.Text = "Clear software key"
        '
        'KryptonWrapLabel2
        '
        Me.KryptonWrapLabel2.AutoSize = False
        Me.KryptonWrapLabel2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Location = New System.Drawing.Point(13, 99)
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel1"
        Me.KryptonWrapLabel2.Size = New System.Drawing.Size(262, 39)
        Me.KryptonWrapLabel2.Text = "This hardware uses software key protection. Please enter a valid key below to sto" & _
    "ne your product support."
        Me.KryptonWrapLabel2.Visible = False
        '
        'KryptonWrapLabel1
        '
        Me.KryptonWrapLabel1.AutoSize = False
        Me.KryptonWrapLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Location = New System.Drawing.Point(12, 35)
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel2"
        Me.KryptonWrapLabel1.Size = New System.Drawing.Size(263, 66)
        Me.KryptonWrapLabel1.Text = "GarneDex software key protection will be activated based on the hardware serial " & _
    "number authenticity."
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Enabled = False
        Me.KryptonButton2.Location = New System.Drawing.Point(115, 143)
        Me.KryptonButton2.Name = "KryptonButton3"
        Me.KryptonButton2.Size = New System.Drawing.Size(77, 25)
        Me.KryptonButton2.TabIndex = 2
        Me.KryptonButton2.Values.Text = "Set key"
        '
        'KryptonMaskedTextBox1
        '
        Me.KryptonMaskedTextBox1.AllowPromptAsInput = False
        Me.KryptonMaskedTextBox1.AsciiOnly = True
        Me.KryptonMaskedTextBox1.BeepOnError = True
        Me.KryptonMaskedTextBox1.HidePromptOnLeave = True
        Me.KryptonMaskedTextBox1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.KryptonMaskedTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonMaskedTextBox1.Mask = ">LLLLLLLLLLLLLLLL-LLLLLLLLLLLLLLLL"
        Me.KryptonMaskedTextBox1.Name = "KryptonMaskedTextBox1"
        Me.KryptonMaskedTextBox1.RejectInputOnFirstFailure = True
        Me.KryptonMaskedTextBox1.Size = New System.Drawing.Size(263, 20)
        Me.KryptonMaskedTextBox1.TabIndex = 0
        Me.KryptonMaskedTextBox1.Text = ""
        Me.KryptonMaskedTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RegistryKeyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(287, 180)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RegistryKeyForm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
        Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = 1
        Me.Text = "Software Key Setup"
        Me.TopMost = True
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonMaskedTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
