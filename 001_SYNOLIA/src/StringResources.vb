' Stand-in for the program's own hidden string table (menu texts, registry paths, file names, SQL...).
' Its texts are not in the repository and are not decoded here: each id stands for itself, as text, so
' that distinct ids stay distinct and the callers run on as far as such a text lets them.
Friend NotInheritable Class StringResources
    Friend Shared Function LookupString(ByVal id As Integer) As String
        Return id.ToString()
    End Function
End Class
