''' <summary>
''' Builds the window's creation parameters so that Windows adds a drop shadow on version 5.1 or
''' later when the system shadow setting is on, and closes the form when KCentralTools1 raises
''' Completed.
''' </summary>
Friend NotInheritable Class DialogForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim myCp As System.Windows.Forms.CreateParams = MyBase.CreateParams

            ' Enable drop shadow
            Dim OS = Environment.OSVersion.Version
            ' Version 5.0 gets no shadow because Minor must be above 0; 5.1 and every major
            ' version above 5 qualify.
            If OS.Major >= 5 Then
                If OS.Major = 5 Then
                    If OS.Minor > 0 Then 'XP
                        If System.Windows.Forms.OSFeature.IsPresent(System.Windows.Forms.SystemParameter.DropShadow) Then
                            ' Or-ing keeps the class style bits already set by the base class.
                            myCp.ClassStyle = myCp.ClassStyle Or &H20000 'CS_DROPSHADOW
                        End If
                    End If
                ElseIf OS.Major > 5 AndAlso System.Windows.Forms.OSFeature.IsPresent(System.Windows.Forms.SystemParameter.DropShadow) Then 'Windows Vista or later
                    myCp.ClassStyle = myCp.ClassStyle Or &H20000 'CS_DROPSHADOW
                End If
            End If

            Return myCp
        End Get
    End Property

    Private Sub KCentralTools1_Completed() Handles KCentralTools1.Completed
        ' Closing here ties the dialog's lifetime to the Completed event.
        Me.Close()
    End Sub

End Class
