' Stand-in for Windows Image Acquisition (the WIA interop library), which no package registry serves here.
' Written from the project's callers (ScanModule.vb, and the project's own WIA/ICommonDialog.vb, which declares
' WIA.ICommonDialog itself - so that interface is not declared here). The scanner is a device: this stand-in reports
' no scanner, unless the environment variable WIA_STANDIN_IMAGE names an image file, which is then handed back as
' the scanned image.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace WIA

    Public Enum ScanDeviceType
        UnspecifiedDeviceType = 0
        ScannerDeviceType = 1
        CameraDeviceType = 2
        VideoDeviceType = 3
    End Enum

    Public Enum ScanIntent
        UnspecifiedIntent = 0
        ColorIntent = 1
        GrayscaleIntent = 2
        TextIntent = 4
    End Enum

    Public Enum ImageBias
        MinimizeSize = 65536
        MaximizeQuality = 131072
    End Enum

    ''' <summary>An acquired image, kept as the bytes of an image file.</summary>
    Public Class ImageFile
        Private ReadOnly _data As Byte()

        Public Sub New(data As Byte())
            If data Is Nothing Then Throw New ArgumentNullException(NameOf(data))
            _data = data
        End Sub

        Public ReadOnly Property FileData As Byte()
            Get
                Return CType(_data.Clone(), Byte())
            End Get
        End Property

        ''' <summary>Writes the image to a new file; an existing file is an error, as callers use fresh names.</summary>
        Public Sub SaveFile(filename As String)
            If File.Exists(filename) Then Throw New IOException("File already exists: " & filename)
            File.WriteAllBytes(filename, _data)
        End Sub
    End Class

    ''' <summary>The acquisition dialog. There is no scanner here (see the file header).</summary>
    Public Class CommonDialog
        ''' <summary>HRESULT for "no device available".</summary>
        Public Const NoDeviceAvailable As Integer = &H80210015
        Public Const StandInImageVariable As String = "WIA_STANDIN_IMAGE"

        Public Function ShowAcquireImage(Optional deviceType As ScanDeviceType = ScanDeviceType.UnspecifiedDeviceType,
                                         Optional intent As ScanIntent = ScanIntent.UnspecifiedIntent,
                                         Optional bias As ImageBias = ImageBias.MaximizeQuality,
                                         Optional formatID As String = "{00000000-0000-0000-0000-000000000000}",
                                         Optional alwaysSelectDevice As Boolean = False,
                                         Optional useCommonUI As Boolean = True,
                                         Optional cancelError As Boolean = False) As ImageFile
            Dim path As String = Environment.GetEnvironmentVariable(StandInImageVariable)
            If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then
                Throw New COMException("No scanner is available.", NoDeviceAvailable)
            End If
            Return New ImageFile(File.ReadAllBytes(path))
        End Function
    End Class

End Namespace
