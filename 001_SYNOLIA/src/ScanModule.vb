Imports System.IO
Imports WIA

Module ScanModule
    Public NotInheritable Class ScanState

    End Class

    Public NotInheritable Class ImageScanner
        Public Function AcquireScannedImage() As String
            Dim res As String = String.Empty
            Dim commonDialogClass As Guid = New Guid(StringResources.LookupString(1433248171))
            Dim commonDialog As WIA.CommonDialog = New WIA.CommonDialog()
            Dim imageFile As WIA.ImageFile = Nothing

            Try

                imageFile = commonDialog.ShowAcquireImage( _
                ScanDeviceType.ScannerDeviceType, _
                 ScanIntent.UnspecifiedIntent, _
                ImageBias.MaximizeQuality, _
                    StringResources.LookupString(1433248128), True, True, False)

            Catch ex As Exception
                Return StringResources.LookupString(1433248371)
            End Try

            If Not (imageFile Is Nothing) Then
                res = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
                imageFile.SaveFile(res)
                Dim rawPath As String = res
                Using i As Image = Image.FromFile(res)
                    ' The JPEG is written to a new path (the raw path plus a suffix), and the raw scan
                    ' file is removed from the temp folder once the JPEG is saved.
                    res = res & StringResources.LookupString(1433248320)
                    i.Save(res, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                File.Delete(rawPath)
            End If
            ' Returns an empty string when no image came back; the stored message is returned only
            ' when acquisition threw.
            Return res

        End Function
    End Class

End Module
