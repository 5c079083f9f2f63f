' Hosts Windows Shell preview handlers inside a WinForms control, so a file or a stream is
' rendered by whichever COM class is registered for it, and a centred message and an optional
' border are drawn when nothing is rendered. PreviewFile looks up the handler's CLSID in the
' registry, while PreviewStream receives the CLSID from its caller. Both first call Unload2, then
' reuse the cached handler when the CLSID matches the last one loaded. They initialise the handler
' through whichever of the file, stream or item interfaces it supports, then attach it to this
' control's window. OnResize keeps the handler's drawing rectangle matched to the client area.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports SYNOLIA.PreviewHandlers

Partial Public NotInheritable Class PreviewHost

#Region " Win32 API functions to interrogate the native DLL "

    ''' <summary>
    ''' With PreserveSig False a failing HRESULT is raised as an exception instead of returned, and
    ''' the catch block in PreviewFile turns it into the message text.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="SHCreateItemFromParsingName", CharSet:=CharSet.Unicode, PreserveSig:=False)> _
    Private Shared Sub SHCreateItemFromParsingName( _
        <[In](), _
        MarshalAs(UnmanagedType.LPWStr)> ByVal pszPath As String, _
        <[In]()> ByVal pbc As IntPtr, _
        <[In]()> <MarshalAs(UnmanagedType.LPStruct)> ByVal riid As Guid, _
        <Out(), MarshalAs(UnmanagedType.Interface)> ByRef ppv As IShellItem)

    End Sub

#End Region

    ''' <summary>
    ''' Holds the live COM handler across calls, and handlerClsid records which class it is, so
    ''' repeated previews of the same type reuse one instance.
    ''' </summary>
    Private previewHandler As Object
    Private handlerClsid As Guid = Guid.Empty
    ''' <summary>
    ''' Stream that the current handler reads from. It is kept open while the preview is shown and
    ''' is closed only by Unload2.
    ''' </summary>
    Private currentStream As Stream
    Private displayText As String
    Private frameColor As Color
    Private frameStyle As BorderStyle

    Public Sub New()
        BackColor = Color.White
        frameColor = SystemColors.ControlDark
        frameStyle = BorderStyle.FixedSingle
        Me.Size = New Size(320, 240)
        SetDisplayText(StringResources.LookupString(1433224941))
        ' UserPaint routes drawing through OnPaint. The transparency style lets BackColor be set
        ' to a colour with alpha.
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Private Function GetDisplayText() As String
        Return displayText
    End Function

    Private Sub SetDisplayText(value As String)
        displayText = value
        Invalidate()
    End Sub

    Public Function GetHandlerClsid() As Guid
        Return handlerClsid
    End Function

    ''' <summary>
    ''' The default of White matches the constructor, so the designer writes BackColor only when it
    ''' has been changed.
    ''' </summary>
    <DefaultValue(GetType(Color), "White")> _
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(value As Color)
            MyBase.BackColor = value
        End Set
    End Property

    Public Function GetBorderColor() As Color
        Return frameColor
    End Function

    Public Sub SetBorderColor(value As Color)
        frameColor = value
        Invalidate()
    End Sub

    Public Function GetBorderStyle() As BorderStyle
        Return frameStyle
    End Function

    Public Sub SetBorderStyle(value As BorderStyle)
        frameStyle = value
        Invalidate()
    End Sub

    ''' <summary>
    ''' Returns Guid.Empty when neither lookup succeeds. A registry value that is not a valid GUID
    ''' makes New Guid throw, and callers catch that.
    ''' </summary>
    Private Function GetPreviewHandlerGuid(fileName As String) As Guid

        ' The lookup is keyed by extension alone, so "a.txt" opens the ".txt" key under
        ' HKEY_CLASSES_ROOT.
        Using extensionKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(Path.GetExtension(fileName))

            If extensionKey IsNot Nothing Then
                Dim className As String

                ' Retrieve the handler's GUID.
                Using clsidKey As RegistryKey = extensionKey.OpenSubKey(StringResources.LookupString(1433224951))
                    If clsidKey IsNot Nothing Then
                        Return New Guid(Convert.ToString(clsidKey.GetValue(Nothing)))
                    End If
                End Using

                ' Get the class name referenced in the root extension key.
                className = Convert.ToString(extensionKey.GetValue(Nothing))
                If className IsNot Nothing Then
                    Using clsidKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(className + StringResources.LookupString(1433224866))
                        If clsidKey IsNot Nothing Then
                            Return New Guid(Convert.ToString(clsidKey.GetValue(Nothing)))
                        End If
                    End Using
                End If
            End If
        End Using

        Return Guid.Empty
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        ' Display text if necessary.
        If displayText <> String.Empty Then
            TextRenderer.DrawText(e.Graphics, displayText, Font, ClientRectangle, ForeColor, TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If

        ' Draw border if set.
        If frameStyle = BorderStyle.Fixed3D Then
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, frameColor, ButtonBorderStyle.Inset)
        ElseIf frameStyle = BorderStyle.FixedSingle Then
            Using pen As Pen = New Pen(frameColor)
                Dim rectangle As Rectangle = ClientRectangle
                ' DrawRectangle draws the right and bottom edges one pixel outside the given size.
                ' Shrinking by 1 on a 320x240 client area puts those edges on columns 319 and 239,
                ' which are still visible.
                rectangle.Width -= 1
                rectangle.Height -= 1
                e.Graphics.DrawRectangle(pen, rectangle)
            End Using
        End If
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ' TypeOf on Nothing is False, so resizing before any handler is loaded does nothing.
        If (TypeOf (previewHandler) Is IPreviewHandler) Then
            Dim r As Rectangle = Me.ClientRectangle
            CType(previewHandler, IPreviewHandler).SetRect(r)
        End If
    End Sub

    Public Function PreviewFile(fileName As String) As Boolean

        ' The previous preview is unloaded and its stream closed before validation, so even a
        ' failed call leaves the control empty.
        Unload2()

        Dim typ As System.Type
        Dim dfs As ComStreamWrapper
        Dim shellItem As IShellItem
        Dim rect As Rectangle


        ' Make sure a file was specified.
        If String.IsNullOrEmpty(fileName) Then
            SetDisplayText(StringResources.LookupString(1433224941))
            Return False
        End If

        ' Attempt to find a COM class implementing an 
        '  IPreviewHandler that handles the extension

        Dim clsid As Guid

        Try
            clsid = GetPreviewHandlerGuid(fileName)
        Catch ex As Exception
            SetDisplayText(StringResources.LookupString(1433225068) + ex.Message)
            Return False
        End Try

        ' If found, instantiate the COM class,
        SetDisplayText(String.Empty)

        ' Guid.Empty means the registry lookup found no handler, and the else branch shows the
        ' no-handler message.
        If Not IsNothing(clsid) And clsid <> Guid.Empty Then

            Try
                ' If the class hasn't yet been loaded, do so.
                If clsid <> handlerClsid Then
                    ' The CLSID is cleared before the old handler is released. If creating the new
                    ' one throws, the next call with the same CLSID then retries creation instead
                    ' of reusing a released object.
                    handlerClsid = Guid.Empty
                    ' Destroy the current preview handler if it exists.
                    If previewHandler IsNot Nothing Then
                        ' FinalReleaseComObject drops every runtime reference to the handler at
                        ' once, so the COM object is freed now and not at garbage collection.
                        Marshal.FinalReleaseComObject(previewHandler)
                        previewHandler = Nothing
                    End If

                    typ = System.Type.GetTypeFromCLSID(clsid)
                    previewHandler = Activator.CreateInstance(typ)
                    handlerClsid = clsid
                End If

                ' If the IInitializeWithFile interface is supported, 
                '   use it load the file
                If TypeOf (previewHandler) Is IInitializeWithFile Then
                    CType(previewHandler, IInitializeWithFile).Initialize(fileName, 0)
                    ' Otherwise, if the IInitializeWithStream interface 
                    '   is supported, use it load the file
                ElseIf TypeOf (previewHandler) Is IInitializeWithStream Then
                    If File.Exists(fileName) Then
                        ' Open the file, and keep the stream open
                        currentStream = File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                        dfs = New ComStreamWrapper(currentStream)
                        CType(previewHandler, IInitializeWithStream).Initialize(dfs, 0)
                    Else
                        SetDisplayText(StringResources.LookupString(1433225029))
                        Return False
                    End If

                ElseIf TypeOf (previewHandler) Is IInitializeWithItem Then
                    ' The interface ID comes from a resource string and must match the IShellItem
                    ' type that the result is marshalled into.
                    SHCreateItemFromParsingName(fileName, IntPtr.Zero, New Guid(StringResources.LookupString(1433225007)), shellItem)
                    CType(previewHandler, IInitializeWithItem).Initialize(shellItem, 0)
                End If

                ' If the class supports the IPreviewHandler interface,
                '   use it to render the file
                If TypeOf (previewHandler) Is IPreviewHandler Then
                    ' The rectangle is in client coordinates of this control. Reading Handle
                    ' creates the window if it does not exist yet.
                    rect = Me.ClientRectangle
                    CType(previewHandler, IPreviewHandler).SetWindow(Me.Handle, rect)
                    ' Commit to the specified file
                    ' This controls displays a blank background 
                    '     unless DoPreview is called
                    CType(previewHandler, IPreviewHandler).DoPreview()
                    ' True is returned only after DoPreview completes. A handler without
                    ' IPreviewHandler falls through to False with the message text already
                    ' cleared, so the control shows only its background.
                    Return True
                End If
            Catch e As Exception
                SetDisplayText(StringResources.LookupString(1433225068) + e.Message)
            End Try
        Else

            SetDisplayText(StringResources.LookupString(1433224964))
        End If

        Return False

    End Function


    ''' <summary>
    ''' The caller supplies the CLSID because a stream has no extension to look up. Only
    ''' IInitializeWithStream handlers can load the data.
    ''' </summary>
    Public Function PreviewStream(source As Stream, clsid As Guid) As Boolean

        Dim typ As System.Type
        Dim dfs As ComStreamWrapper
        Dim rect As Rectangle

        Unload2()

        ' Make sure a stream was specified.
        If source Is Nothing Then
            SetDisplayText(StringResources.LookupString(1433224941))
            Return False
        End If

        ' Make sure the guid of an IInitializeWithStream implementing COM class 
        '  was passed
        SetDisplayText(String.Empty)
        If clsid <> Guid.Empty Then

            Try
                ' If the class hasn't yet been loaded, do so.
                If clsid <> handlerClsid Then
                    handlerClsid = Guid.Empty
                    ' Destroy the current preview handler if it exists.
                    If previewHandler IsNot Nothing Then
                        Marshal.FinalReleaseComObject(previewHandler)
                        previewHandler = Nothing
                    End If

                    typ = System.Type.GetTypeFromCLSID(clsid)
                    previewHandler = Activator.CreateInstance(typ)
                    handlerClsid = clsid
                End If

                ' If the class supports the IInitializeWithStream 
                '   interface, use it load the stream
                If TypeOf (previewHandler) Is IInitializeWithStream Then
                    ' The caller's stream becomes owned by this control, and Unload2 closes it
                    ' when the next preview starts.
                    currentStream = source
                    dfs = New ComStreamWrapper(currentStream)
                    CType(previewHandler, IInitializeWithStream).Initialize(dfs, 0)
                End If

                ' If the class supports the IPreviewHandler interface,
                '   use it to render to stream
                If TypeOf (previewHandler) Is IPreviewHandler Then
                    rect = ClientRectangle
                    CType(previewHandler, IPreviewHandler).SetWindow(Handle, rect)
                    ' Commit to the specified file
                    ' This controls displays a blank background 
                    '     unless DoPreview is called
                    CType(previewHandler, IPreviewHandler).DoPreview()
                    Return True
                End If
            Catch e As Exception
                SetDisplayText(StringResources.LookupString(1433225068) + e.Message)
            End Try
        Else

            SetDisplayText(StringResources.LookupString(1433224964))
        End If

        Return False
    End Function


    ''' <summary>
    ''' Called at the start of both preview methods. The handler is asked to unload before its
    ''' stream is closed, so it does not read from a closed stream. The handler object itself is
    ''' kept for reuse. Exceptions from either step are swallowed, so a preview call can always
    ''' continue past this point.
    ''' </summary>
    Public Sub Unload2()
        Try
            If (TypeOf (previewHandler) Is IPreviewHandler) Then
                CType(previewHandler, IPreviewHandler).Unload()
            End If
            ' Close the component's stream, if it has one
            If currentStream IsNot Nothing Then
                currentStream.Close()
                currentStream = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
