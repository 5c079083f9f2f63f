''' <summary>The names the loco record calls its attachment viewer by.</summary>
Partial Public NotInheritable Class PreviewHost

    Public Function DisplayVector(ByVal fileName As String) As Boolean
        Return PreviewFile(fileName)
    End Function

    Public Sub DisposeOfImage()
        Unload2()
    End Sub

End Class
