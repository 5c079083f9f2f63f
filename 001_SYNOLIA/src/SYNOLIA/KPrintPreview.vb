' Shows a report in a ReportViewer and lets the user print it or export it. The report is rendered
' once the form is shown. Each save button searches the local report's rendering extensions for
' one fixed name (WORD, EXCEL, PDF or IMAGE) and opens the export dialog for the first match. If
' no extension has that name, the click does nothing.
Namespace SYNOLIA
Public Class KPrintPreview

    ''' <summary>
    ''' Left empty, because rendering happens in the Shown handler.
    ''' </summary>
    Private Sub KPrintPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub KPrintPreview_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Renders whatever report definition and data are already set on the viewer's LocalReport
        ' when the form first appears.
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ReportViewer1.PrintDialog()
    End Sub

    Private Sub DOCSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOCSaveButton.Click
        ' The name is compared as a plain string, so only an extension named exactly WORD matches.
        ' Exit For stops the search after the first match.
        For Each renderingExtension As Microsoft.Reporting.WinForms.RenderingExtension In Me.ReportViewer1.LocalReport.ListRenderingExtensions()
            If renderingExtension.Name = "WORD" Then
                ReportViewer1.Focus()
                Me.ReportViewer1.ExportDialog(renderingExtension)
                Exit For
            End If
        Next
    End Sub

    Private Sub XLSSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XLSSaveButton.Click
        For Each renderingExtension As Microsoft.Reporting.WinForms.RenderingExtension In Me.ReportViewer1.LocalReport.ListRenderingExtensions()
            ' The same lookup as the Word export, for the extension named EXCEL.
            If renderingExtension.Name = "EXCEL" Then
                ReportViewer1.Focus()

                Me.ReportViewer1.ExportDialog(renderingExtension)
                Exit For
            End If
        Next
    End Sub

    Private Sub PDFSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFSaveButton.Click
        For Each renderingExtension As Microsoft.Reporting.WinForms.RenderingExtension In Me.ReportViewer1.LocalReport.ListRenderingExtensions()
            ' The same lookup, for PDF.
            If renderingExtension.Name = "PDF" Then
                ReportViewer1.Focus()

                Me.ReportViewer1.ExportDialog(renderingExtension)
                Exit For
            End If
        Next
    End Sub

    Private Sub IMAGESaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMAGESaveButton.Click
        For Each renderingExtension As Microsoft.Reporting.WinForms.RenderingExtension In Me.ReportViewer1.LocalReport.ListRenderingExtensions()
            ' The same lookup, for IMAGE. If the local report lists no such extension, no dialog
            ' opens.
            If renderingExtension.Name = "IMAGE" Then
                ReportViewer1.Focus()
                Me.ReportViewer1.ExportDialog(renderingExtension)
                Exit For
            End If
        Next
    End Sub
End Class
End Namespace
