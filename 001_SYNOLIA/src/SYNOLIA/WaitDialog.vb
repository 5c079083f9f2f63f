Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Public Class WaitDialog
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Title becomes the caption; Text replaces the label's designer default message.
    ''' </summary>
    Sub New(ByVal Title As String, ByVal Text As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Title
        KryptonLabel1.Text = Text
    End Sub
End Class
End Namespace
