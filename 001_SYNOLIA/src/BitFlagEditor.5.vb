' Handles a link click by opening the stored file path with its associated program, and shows a
' message if that fails.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.SqlServerCe

Partial Public NotInheritable Class BitFlagEditor
    Inherits UserControl


    Private Sub OpenLinkClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            System.Diagnostics.Process.Start(_filePath)
        Catch ex As Exception
            MsgBox(StringResources.LookupString(1433174350))
        End Try

    End Sub


    ' Delegate declaration.
    Friend Delegate Sub ActionHandler()


End Class
