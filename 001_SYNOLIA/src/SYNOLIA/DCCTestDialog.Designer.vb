Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCCTestDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DCCTestDialog))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.OutputNumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.PairNumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.AddrNumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.OffRadioButton1 = New System.Windows.Forms.RadioButton
        Me.OnRadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LongAddressCheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.FunctionNumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.OffRadioButton3 = New System.Windows.Forms.RadioButton
        Me.OnRadioButton3 = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.AddrNumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.OutputNumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PairNumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddrNumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.FunctionNumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddrNumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.OutputNumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.PairNumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.AddrNumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.OffRadioButton1)
        Me.GroupBox1.Controls.Add(Me.OnRadioButton1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(417, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DCC Accessory Command"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(327, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Send to layout"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OutputNumericUpDown1
        '
        Me.OutputNumericUpDown1.Location = New System.Drawing.Point(162, 32)
        Me.OutputNumericUpDown1.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.OutputNumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.OutputNumericUpDown1.Name = "OutputNumericUpDown1"
        Me.OutputNumericUpDown1.Size = New System.Drawing.Size(52, 20)
        Me.OutputNumericUpDown1.TabIndex = 7
        Me.OutputNumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OutputNumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PairNumericUpDown1
        '
        Me.PairNumericUpDown1.Location = New System.Drawing.Point(98, 32)
        Me.PairNumericUpDown1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.PairNumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PairNumericUpDown1.Name = "PairNumericUpDown1"
        Me.PairNumericUpDown1.Size = New System.Drawing.Size(49, 20)
        Me.PairNumericUpDown1.TabIndex = 6
        Me.PairNumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PairNumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AddrNumericUpDown1
        '
        Me.AddrNumericUpDown1.Location = New System.Drawing.Point(9, 32)
        Me.AddrNumericUpDown1.Maximum = New Decimal(New Integer() {510, 0, 0, 0})
        Me.AddrNumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AddrNumericUpDown1.Name = "AddrNumericUpDown1"
        Me.AddrNumericUpDown1.Size = New System.Drawing.Size(51, 20)
        Me.AddrNumericUpDown1.TabIndex = 5
        Me.AddrNumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AddrNumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'OffRadioButton1
        '
        Me.OffRadioButton1.AutoSize = True
        Me.OffRadioButton1.Location = New System.Drawing.Point(278, 32)
        Me.OffRadioButton1.Name = "OffRadioButton1"
        Me.OffRadioButton1.Size = New System.Drawing.Size(43, 17)
        Me.OffRadioButton1.TabIndex = 4
        Me.OffRadioButton1.Text = "OFF"
        Me.OffRadioButton1.UseVisualStyleBackColor = True
        '
        'OnRadioButton1
        '
        Me.OnRadioButton1.AutoSize = True
        Me.OnRadioButton1.Checked = True
        Me.OnRadioButton1.Location = New System.Drawing.Point(232, 32)
        Me.OnRadioButton1.Name = "OnRadioButton1"
        Me.OnRadioButton1.Size = New System.Drawing.Size(40, 17)
        Me.OnRadioButton1.TabIndex = 3
        Me.OnRadioButton1.TabStop = True
        Me.OnRadioButton1.Text = "ON"
        Me.OnRadioButton1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(159, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Output"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(72, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Output Pair #"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LongAddressCheckBox1)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.FunctionNumericUpDown3)
        Me.GroupBox3.Controls.Add(Me.OffRadioButton3)
        Me.GroupBox3.Controls.Add(Me.OnRadioButton3)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.AddrNumericUpDown3)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(416, 88)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DCC Direct Control"
        '
        'LongAddressCheckBox1
        '
        Me.LongAddressCheckBox1.AutoSize = True
        Me.LongAddressCheckBox1.Location = New System.Drawing.Point(9, 58)
        Me.LongAddressCheckBox1.Name = "LongAddressCheckBox1"
        Me.LongAddressCheckBox1.Size = New System.Drawing.Size(97, 17)
        Me.LongAddressCheckBox1.TabIndex = 14
        Me.LongAddressCheckBox1.Text = "Long Address"
        Me.LongAddressCheckBox1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(326, 29)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Send to layout"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'FunctionNumericUpDown3
        '
        Me.FunctionNumericUpDown3.Location = New System.Drawing.Point(136, 32)
        Me.FunctionNumericUpDown3.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.FunctionNumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FunctionNumericUpDown3.Name = "FunctionNumericUpDown3"
        Me.FunctionNumericUpDown3.Size = New System.Drawing.Size(77, 20)
        Me.FunctionNumericUpDown3.TabIndex = 12
        Me.FunctionNumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FunctionNumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'OffRadioButton3
        '
        Me.OffRadioButton3.AutoSize = True
        Me.OffRadioButton3.Location = New System.Drawing.Point(277, 32)
        Me.OffRadioButton3.Name = "OffRadioButton3"
        Me.OffRadioButton3.Size = New System.Drawing.Size(43, 17)
        Me.OffRadioButton3.TabIndex = 11
        Me.OffRadioButton3.Text = "OFF"
        Me.OffRadioButton3.UseVisualStyleBackColor = True
        '
        'OnRadioButton3
        '
        Me.OnRadioButton3.AutoSize = True
        Me.OnRadioButton3.Checked = True
        Me.OnRadioButton3.Location = New System.Drawing.Point(231, 32)
        Me.OnRadioButton3.Name = "OnRadioButton3"
        Me.OnRadioButton3.Size = New System.Drawing.Size(40, 17)
        Me.OnRadioButton3.TabIndex = 10
        Me.OnRadioButton3.TabStop = True
        Me.OnRadioButton3.Text = "ON"
        Me.OnRadioButton3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(133, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Function"
        '
        'AddrNumericUpDown3
        '
        Me.AddrNumericUpDown3.Location = New System.Drawing.Point(9, 32)
        Me.AddrNumericUpDown3.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.AddrNumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AddrNumericUpDown3.Name = "AddrNumericUpDown3"
        Me.AddrNumericUpDown3.Size = New System.Drawing.Size(51, 20)
        Me.AddrNumericUpDown3.TabIndex = 7
        Me.AddrNumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AddrNumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Address"
        '
        'DCCTestDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(439, 186)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DCCTestDialog"
        Me.Text = "DCC / DCC Command Station Tests"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.OutputNumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PairNumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddrNumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.FunctionNumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddrNumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OutputNumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PairNumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents AddrNumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents OffRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents OnRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LongAddressCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents FunctionNumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents OffRadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents OnRadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AddrNumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
