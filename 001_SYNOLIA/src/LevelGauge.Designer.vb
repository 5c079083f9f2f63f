Partial Class LevelGauge
    Inherits System.Windows.Forms.UserControl

    ' [ Dispose ]
    '
    ' Notes
    '       Dispose the used resources.

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)

    End Sub

    Private components As System.ComponentModel.Container = Nothing

    ' [ Control Initialization ]

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ProgBar
        '
        Me.MinimumSize = New System.Drawing.Size(6, 12)
        Me.Name = "ProgBar"
        Me.Size = New System.Drawing.Size(32, 264)
        Me.ResumeLayout(False)

    End Sub

End Class
