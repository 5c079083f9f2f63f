Namespace SYNOLIA
''' <summary>
''' No title-bar close button; all setup lives in the designer file.
''' </summary>
Public Class KDetectDecoderProgDialog

End Class
End Namespace
