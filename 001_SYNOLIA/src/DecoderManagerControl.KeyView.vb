' The main window hands the keys pressed on the decoder database page (F4) to the CV programmer there.
Partial Class DecoderManagerControl

    Friend Function GetKeyView() As SYNOLIA.KDCCProgramControlNew
        Return DccProgramControl
    End Function

End Class
