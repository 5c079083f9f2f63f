Imports System.Runtime.InteropServices

Partial Class PreviewHost
    Inherits System.Windows.Forms.Control

    Protected Overrides Sub Dispose(disposing As Boolean)
        Unload2()

        If previewHandler IsNot Nothing Then
            Try
                Marshal.FinalReleaseComObject(previewHandler)
            Catch ex As Exception
            End Try
            previewHandler = Nothing
            ' Collects all generations
            GC.Collect()
        End If

        MyBase.Dispose(disposing)
    End Sub

End Class
