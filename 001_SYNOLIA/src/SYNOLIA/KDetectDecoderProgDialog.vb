Namespace SYNOLIA
''' <summary>
''' No title-bar close button; all setup lives in the designer file.
''' </summary>
Public Class KDetectDecoderProgDialog

    ''' <summary>The detect panel the dialog hosts; DecoderManagerControl reads Manufacturer and Decoder from it.</summary>
    Friend Function GetProgress() As Global.DecoderDetectPanel
        Return KDetectDecoderProg1
    End Function

End Class
End Namespace
