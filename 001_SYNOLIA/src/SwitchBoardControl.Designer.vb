<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SwitchBoardControl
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonHeaderGroup7 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup8 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonPanel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KLoco1 = New DashboardPanel()
        Me.BusMonitor1 = New DeviceTestPanel()
        Me.KryptonHeaderGroup8 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonPanel9 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BELREBEXDataDataSet = New SYNOLIA.BELREBEXDataDataSet()
        Me.SwitchBoardBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SwitchBoardTableAdapter = New Global.SwitchBoardTableAdapter()
        Me.TableAdapterManager = New TableAdapterManager3()
        CType(Me.KryptonHeaderGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup7.Panel.SuspendLayout()
        Me.KryptonHeaderGroup7.SuspendLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel7.SuspendLayout()
        CType(Me.KryptonHeaderGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup8.Panel.SuspendLayout()
        Me.KryptonHeaderGroup8.SuspendLayout()
        CType(Me.KryptonPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel9.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.BELREBEXDataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwitchBoardBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonHeaderGroup7
        '
        Me.KryptonHeaderGroup7.AutoSize = True
        Me.KryptonHeaderGroup7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.KryptonHeaderGroup7.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup8})
        Me.KryptonHeaderGroup7.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeaderGroup7.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup7.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeaderGroup7.Name = "KryptonHeaderGroup7"
        '
        'KryptonHeaderGroup7.Panel
        '
        Me.KryptonHeaderGroup7.Panel.Controls.Add(Me.KryptonPanel7)
        Me.KryptonHeaderGroup7.Size = New System.Drawing.Size(1100, 367)
        Me.KryptonHeaderGroup7.TabIndex = 6
        Me.KryptonHeaderGroup7.ValuesPrimary.Heading = "Switch Board"
        Me.KryptonHeaderGroup7.ValuesPrimary.Image = Nothing
        '
        'ButtonSpecHeaderGroup8
        '
        Me.ButtonSpecHeaderGroup8.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.ButtonSpecHeaderGroup8.UniqueName = "b72c00424ade4635d4c4ec8c50b694a0"
        '
        'KryptonPanel7
        '
        Me.KryptonPanel7.AutoSize = True
        Me.KryptonPanel7.Controls.Add(Me.KLoco1)
        Me.KryptonPanel7.Controls.Add(Me.BusMonitor1)
        Me.KryptonPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonPanel7.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel7.Name = "KryptonPanel7"
        Me.KryptonPanel7.Size = New System.Drawing.Size(1098, 336)
        Me.KryptonPanel7.TabIndex = 4
        '
        'KLoco1
        '
        Me.KLoco1.CausesValidation = False
        Me.KLoco1.Location = New System.Drawing.Point(885, 3)
        Me.KLoco1.SetSelectedValue(0)
        Me.KLoco1.Margin = New System.Windows.Forms.Padding(0)
        Me.KLoco1.Name = "KLoco1"
        Me.KLoco1.SetIsFlagged(True)
        Me.KLoco1.SetOwnerId(996)
        Me.KLoco1.Size = New System.Drawing.Size(205, 333)
        Me.KLoco1.TabIndex = 2
        '
        'BusMonitor1
        '
        Me.BusMonitor1.SetMode(1)
        Me.BusMonitor1.CausesValidation = False
        Me.BusMonitor1.Location = New System.Drawing.Point(0, 0)
        Me.BusMonitor1.SetTestMode(False)
        Me.BusMonitor1.Name = "BusMonitor1"
        Me.BusMonitor1.Size = New System.Drawing.Size(882, 311)
        Me.BusMonitor1.TabIndex = 1
        '
        'KryptonHeaderGroup8
        '
        Me.KryptonHeaderGroup8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.KryptonHeaderGroup8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonHeaderGroup8.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup8.Location = New System.Drawing.Point(0, 367)
        Me.KryptonHeaderGroup8.Name = "KryptonHeaderGroup8"
        '
        'KryptonHeaderGroup8.Panel
        '
        Me.KryptonHeaderGroup8.Panel.Controls.Add(Me.KryptonPanel9)
        Me.KryptonHeaderGroup8.Size = New System.Drawing.Size(1100, 215)
        Me.KryptonHeaderGroup8.TabIndex = 7
        Me.KryptonHeaderGroup8.ValuesPrimary.Heading = "Switcher"
        Me.KryptonHeaderGroup8.ValuesPrimary.Image = Nothing
        '
        'KryptonPanel9
        '
        Me.KryptonPanel9.Controls.Add(Me.FlowLayoutPanel1)
        Me.KryptonPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel9.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel9.Name = "KryptonPanel9"
        Me.KryptonPanel9.Size = New System.Drawing.Size(1098, 183)
        Me.KryptonPanel9.TabIndex = 1
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.Controls.Add(Me.KryptonLabel1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1098, 183)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(624, 29)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Please select destination(s) for this local or recorder..."
        '
        'BELREBEXDataDataSet
        '
        Me.BELREBEXDataDataSet.DataSetName = "BELREBEXDataDataSet"
        Me.BELREBEXDataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SwitchBoardBindingSource
        '
        Me.SwitchBoardBindingSource.DataMember = "SwitchBoard"
        Me.SwitchBoardBindingSource.DataSource = Me.BELREBEXDataDataSet
        '
        'SwitchBoardTableAdapter
        '
        Me.SwitchBoardTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.LocationTableAdapter = Nothing
        Me.TableAdapterManager.SourceTableAdapter = Nothing
        Me.TableAdapterManager.SwitchBoardTableAdapter = Me.SwitchBoardTableAdapter
        Me.TableAdapterManager.UpdateOrder = TableAdapterManager3.AdapterUpdateOrder.InsertUpdateDelete
        '
        'SwitchBoardControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.KryptonHeaderGroup8)
        Me.Controls.Add(Me.KryptonHeaderGroup7)
        Me.Name = "SwitcherProperties"
        Me.Size = New System.Drawing.Size(1100, 582)
        Me.KryptonHeaderGroup7.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup7.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup7.ResumeLayout(False)
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel7.ResumeLayout(False)
        Me.KryptonHeaderGroup8.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup8.ResumeLayout(False)
        CType(Me.KryptonPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel9.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.BELREBEXDataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwitchBoardBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonHeaderGroup7 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup8 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonPanel7 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents BusMonitor1 As DeviceTestPanel
    Friend WithEvents KryptonHeaderGroup8 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonPanel9 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KLoco1 As DashboardPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BELREBEXDataDataSet As SYNOLIA.BELREBEXDataDataSet
    Friend WithEvents SwitchBoardBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SwitchBoardTableAdapter As Global.SwitchBoardTableAdapter
    Friend WithEvents TableAdapterManager As TableAdapterManager3

End Class
