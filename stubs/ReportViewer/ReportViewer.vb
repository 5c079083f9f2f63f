' Stand-in for Microsoft Report Viewer for Windows Forms (Microsoft.Reporting.WinForms), which no package registry serves here.
' Written from the project's callers (SYNOLIA/KPrintPreview*.vb). There is no report renderer: the viewer is a plain
' panel that shows the report's display name and says that rendering is not available; it lists no export formats.
Namespace Microsoft.Reporting.WinForms

    Public Enum PageCountMode
        Estimate = 0
        Actual = 1
    End Enum

    Public Enum ZoomMode
        Percent = 0
        FullPage = 1
        PageWidth = 2
    End Enum

    ''' <summary>An export format of a report.</summary>
    Public NotInheritable Class RenderingExtension
        Public ReadOnly Property Name As String
        Public ReadOnly Property LocalizedName As String
        Public ReadOnly Property Visible As Boolean

        Public Sub New(name As String, localizedName As String, visible As Boolean)
            Me.Name = name
            Me.LocalizedName = localizedName
            Me.Visible = visible
        End Sub
    End Class

    ''' <summary>The report the viewer shows, processed locally.</summary>
    Public NotInheritable Class LocalReport
        Friend Owner As ReportViewer
        Private _displayName As String = String.Empty

        Public Property DisplayName As String
            Get
                Return _displayName
            End Get
            Set(value As String)
                _displayName = If(value, String.Empty)
                If Owner IsNot Nothing Then Owner.UpdateText()
            End Set
        End Property

        Public Property EnableExternalImages As Boolean
        Public Property EnableHyperlinks As Boolean
        Public Property ShowDetailedSubreportMessages As Boolean

        ''' <summary>No renderer is available, so no export format is listed.</summary>
        Public Function ListRenderingExtensions() As RenderingExtension()
            Return New RenderingExtension() {}
        End Function
    End Class

    ''' <summary>The viewer control: a panel with a message in place of the rendered report.</summary>
    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _localReport As New LocalReport()
        Private ReadOnly _message As New Label()

        Public Sub New()
            _localReport.Owner = Me
            BackColor = SystemColors.Window
            BorderStyle = BorderStyle.FixedSingle
            _message.Dock = DockStyle.Fill
            _message.TextAlign = ContentAlignment.MiddleCenter
            Controls.Add(_message)
            UpdateText()
        End Sub

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        Public Property PageCountMode As PageCountMode = PageCountMode.Estimate
        Public Property ZoomMode As ZoomMode = ZoomMode.PageWidth
        Public Property ZoomPercent As Integer = 100
        Public Property ShowBackButton As Boolean = True
        Public Property ShowContextMenu As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowFindControls As Boolean = True
        Public Property ShowParameterPrompts As Boolean = True
        Public Property ShowPrintButton As Boolean = True
        Public Property ShowPromptAreaButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowStopButton As Boolean = True
        Public Property WaitControlDisplayAfter As Integer = 1000

        ''' <summary>Text the viewer shows in place of the report.</summary>
        Public ReadOnly Property MessageText As String
            Get
                Return _message.Text
            End Get
        End Property

        Friend Sub UpdateText()
            Dim title As String = _localReport.DisplayName
            _message.Text = If(title.Length > 0, title & Environment.NewLine & Environment.NewLine, String.Empty) &
                            "Report rendering is not available."
        End Sub

        Public Sub RefreshReport()
            UpdateText()
        End Sub

        ''' <summary>No renderer: nothing is printed.</summary>
        Public Function PrintDialog() As DialogResult
            Return DialogResult.Cancel
        End Function

        ''' <summary>No renderer: nothing is exported.</summary>
        Public Function ExportDialog(extension As RenderingExtension) As DialogResult
            Return DialogResult.Cancel
        End Function
    End Class

End Namespace
