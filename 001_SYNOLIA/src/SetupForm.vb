''' <summary>
''' Empty class declaration; this part adds no members or behavior.
''' </summary>
Friend Class SetupForm

End Class
