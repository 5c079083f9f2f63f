<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LoadTest1 As LoadTestForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupForm))
        Me.LoadTest1 = New LoadTestForm()
        Me.SuspendLayout()
        '
        'LoadTest1
        '
        Me.LoadTest1.Location = New System.Drawing.Point(0, 0)
        Me.LoadTest1.Margin = New System.Windows.Forms.Padding(0)
        Me.LoadTest1.Name = "LoadTest1"
        Me.LoadTest1.Size = New System.Drawing.Size(185, 160)
        Me.LoadTest1.TabIndex = 0
        '
        'frmLoadTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(187, 103)
        Me.Controls.Add(Me.LoadTest1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLoadTest"
        Me.ShowInTaskbar = False
        Me.Text = "Load Test"
        Me.ResumeLayout(False)

    End Sub
End Class
