''' <summary>
''' The icon images of the loco record (function class icons). The art is not among the sources:
''' a name that the resources lack gives a blank placeholder.
''' </summary>
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            resourceMan = New PlaceholderResourceManager("ImageResources", GetType(ImageResources).Assembly)
        End If
        Return resourceMan
    End Function

End Module

''' <summary>
''' A resource manager whose images may be missing: GetObject gives a blank placeholder bitmap
''' where the assembly holds no such resource.
''' </summary>
Friend Class PlaceholderResourceManager
    Inherits Global.System.Resources.ResourceManager

    Public Sub New(ByVal baseName As String, ByVal assembly As System.Reflection.Assembly)
        MyBase.New(baseName, assembly)
    End Sub

    Public Overrides Function GetObject(ByVal name As String) As Object
        Return GetObject(name, Nothing)
    End Function

    Public Overrides Function GetObject(ByVal name As String, ByVal culture As Global.System.Globalization.CultureInfo) As Object
        Dim found As Object = Nothing
        Try
            found = MyBase.GetObject(name, culture)
        Catch ex As Global.System.Resources.MissingManifestResourceException
            found = Nothing
        End Try
        If found Is Nothing Then
            Return New System.Drawing.Bitmap(16, 16)
        End If
        Return found
    End Function

End Class
