''' <summary>
''' Sealed class with only an empty public parameterless constructor.
''' </summary>
Public NotInheritable Class Placeholder
    Public Sub New()
    End Sub
End Class
