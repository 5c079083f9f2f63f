Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KPrintPreview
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KPrintPreview))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.IMAGESaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DOCSaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.XLSSaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PDFSaveButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PrintButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.IMAGESaveButton)
        Me.KryptonPanel.Controls.Add(Me.DOCSaveButton)
        Me.KryptonPanel.Controls.Add(Me.XLSSaveButton)
        Me.KryptonPanel.Controls.Add(Me.PDFSaveButton)
        Me.KryptonPanel.Controls.Add(Me.PrintButton)
        Me.KryptonPanel.Controls.Add(Me.ReportViewer1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(784, 562)
        Me.KryptonPanel.TabIndex = 0
        '
        'IMAGESaveButton
        '
        Me.IMAGESaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IMAGESaveButton.Location = New System.Drawing.Point(611, 96)
        Me.IMAGESaveButton.Name = "IMAGESaveButton"
        Me.IMAGESaveButton.Size = New System.Drawing.Size(170, 25)
        Me.IMAGESaveButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.IMAGESaveButton.StateCommon.Border.Rounding = 0
        Me.IMAGESaveButton.TabIndex = 5
        Me.IMAGESaveButton.Values.Text = "Save As Images"
        '
        'DOCSaveButton
        '
        Me.DOCSaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DOCSaveButton.Location = New System.Drawing.Point(611, 3)
        Me.DOCSaveButton.Name = "DOCSaveButton"
        Me.DOCSaveButton.Size = New System.Drawing.Size(170, 25)
        Me.DOCSaveButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.DOCSaveButton.StateCommon.Border.Rounding = 0
        Me.DOCSaveButton.TabIndex = 4
        Me.DOCSaveButton.Values.Text = "Save As Word Document"
        '
        'XLSSaveButton
        '
        Me.XLSSaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XLSSaveButton.Location = New System.Drawing.Point(611, 34)
        Me.XLSSaveButton.Name = "XLSSaveButton"
        Me.XLSSaveButton.Size = New System.Drawing.Size(170, 25)
        Me.XLSSaveButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.XLSSaveButton.StateCommon.Border.Rounding = 0
        Me.XLSSaveButton.TabIndex = 3
        Me.XLSSaveButton.Values.Text = "Save As Excel Spreadsheet"
        '
        'PDFSaveButton
        '
        Me.PDFSaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PDFSaveButton.Location = New System.Drawing.Point(611, 65)
        Me.PDFSaveButton.Name = "PDFSaveButton"
        Me.PDFSaveButton.Size = New System.Drawing.Size(170, 25)
        Me.PDFSaveButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.PDFSaveButton.StateCommon.Border.Rounding = 0
        Me.PDFSaveButton.TabIndex = 2
        Me.PDFSaveButton.Values.Text = "Save As PDF Document"
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.Location = New System.Drawing.Point(611, 158)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(170, 25)
        Me.PrintButton.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.PrintButton.StateCommon.Border.Rounding = 0
        Me.PrintButton.TabIndex = 1
        Me.PrintButton.Values.Text = "Print Report"
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ReportViewer1.LocalReport.DisplayName = "CNC Maintenance Check Sheet"
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.EnableHyperlinks = True
        Me.ReportViewer1.LocalReport.ShowDetailedSubreportMessages = False
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.PageCountMode = Microsoft.Reporting.WinForms.PageCountMode.Estimate
        Me.ReportViewer1.ShowBackButton = False
        Me.ReportViewer1.ShowContextMenu = False
        Me.ReportViewer1.ShowExportButton = False
        Me.ReportViewer1.ShowFindControls = False
        Me.ReportViewer1.ShowParameterPrompts = False
        Me.ReportViewer1.ShowPrintButton = False
        Me.ReportViewer1.ShowPromptAreaButton = False
        Me.ReportViewer1.ShowRefreshButton = False
        Me.ReportViewer1.ShowStopButton = False
        Me.ReportViewer1.Size = New System.Drawing.Size(605, 562)
        Me.ReportViewer1.TabIndex = 0
        Me.ReportViewer1.WaitControlDisplayAfter = 1
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
        '
        'KPrintPreview
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "KPrintPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CNC MACHINE MAINTENANCE CHECKSHEET Print Preview"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents PrintButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DOCSaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents XLSSaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PDFSaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents IMAGESaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
End Namespace
