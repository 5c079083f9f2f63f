Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

Namespace SYNOLIA.PreviewHandlers

#Region " IPreviewHandler, IInitializeWith..., IShellItem "
    ''' <summary>
    ''' The IPreviewHandler interface defines the methods used by the host to instruct a preview handler when to initialize, size, or destroy the preview, when to provide a preview, and so on.
    ''' It also allows the host to determine when the preview is unloading and when navigation occurs.
    ''' Similar to how all .NET classes inherit from <see cref="Object"/>, all Preview Handlers ultimately
    ''' implement the <see cref="IPreviewHandler"/> interface. For more information, see
    ''' <see href="http://msdn.microsoft.com/en-us/library/windows/desktop/bb776339.aspx">IPreviewHandler Interface</see> on MSDN.
    ''' </summary>
    <ComImport(), Guid("8895b1c6-b41f-4c1c-a562-0d564250836f")> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Friend Interface IPreviewHandler
        ''' <summary>
        ''' IUnknown-only interface: calls go by slot, so methods must stay in native vtable order.
        ''' ByRef passes the rectangle's address, as the native method expects.
        ''' </summary>
        Sub SetWindow(ByVal hwnd As IntPtr, ByRef rect As Rectangle)
        Sub SetRect(ByRef rect As Rectangle)
        Sub DoPreview()
        Sub Unload()
        Sub SetFocus()
        Sub QueryFocus(ByRef phwnd As IntPtr)
        ''' <summary>
        ''' PreserveSig returns the HRESULT instead of throwing, so a not-handled result (S_FALSE)
        ''' reaches the caller as a value.
        ''' </summary>
        <PreserveSig()> Function TranslateAccelerator(ByRef pmsg As Message) As UInt32
    End Interface

    ''' <summary>
    ''' Initializes a handler with a stream.
    ''' Similar to how all .NET classes inherit from <see cref="Object"/>, all Preview Handlers ultimately
    ''' implement the <see cref="IInitializeWithFile"/>, <see cref="IInitializeWithItem"/>, or
    ''' <see cref="IInitializeWithStream"/> interface. For more information, see
    ''' <see href="http://msdn.microsoft.com/en-us/library/windows/desktop/bb787886.aspx">IInitializeWithStream Interface</see> on MSDN.
    ''' </summary>
    <ComImport(), Guid("b824b49d-22ac-4161-ac8a-9916e8fa3f7f")> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Friend Interface IInitializeWithStream
        ''' <summary>
        ''' grfMode takes STGM access flags. A handler accepts only one Initialize call.
        ''' </summary>
        Sub Initialize(ByVal pstream As IStream, ByVal grfMode As UInt32)
    End Interface

    ''' <summary>
    ''' Initializes a handler with a file.
    ''' Similar to how all .NET classes inherit from <see cref="Object"/>, all Preview Handlers ultimately
    ''' implement the <see cref="IInitializeWithFile"/>, <see cref="IInitializeWithItem"/>, or
    ''' <see cref="IInitializeWithStream"/> interface. For more information, see
    ''' <see href="http://msdn.microsoft.com/en-us/library/windows/desktop/bb775089.aspx">IInitializeWithFile Interface</see> on MSDN.
    ''' </summary>
    <ComImport(), Guid("b7d14566-0509-4cce-a71f-0a554233bd9b")> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Friend Interface IInitializeWithFile
        ''' <summary>
        ''' LPWStr marshals the path as a null-terminated UTF-16 string.
        ''' </summary>
        Sub Initialize(<MarshalAs(UnmanagedType.LPWStr)> ByVal pszFilePath As String, ByVal grfMode As UInt32)
    End Interface

    ''' <summary>
    ''' Initializes a handler with an item.
    ''' Similar to how all .NET classes inherit from <see cref="Object"/>, all Preview Handlers ultimately
    ''' implement the <see cref="IInitializeWithFile"/>, <see cref="IInitializeWithItem"/>, or
    ''' <see cref="IInitializeWithStream"/> interface. For more information, see
    ''' <see href="http://msdn.microsoft.com/en-us/library/windows/desktop/bb761440.aspx">IInitializeWithItem Interface</see> on MSDN.
    ''' </summary>
    <ComImport(), Guid("7F73BE3F-FB79-493C-A6C7-7EE14E245841")> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Friend Interface IInitializeWithItem
        Sub Initialize(ByVal psi As IShellItem, ByVal grfMode As UInt32)
    End Interface

    ''' <summary>
    ''' Exposes methods that enable a preview handler to access an item and its property store.
    ''' </summary>
    <ComImport()> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    <Guid("43826d1e-e718-42ee-bc55-a1e261c37bfe")> _
    Friend Interface IShellItem
        ''' <summary>
        ''' LPStruct passes each Guid by pointer, as REFGUID. ppv receives a raw interface pointer,
        ''' so the caller must release it.
        ''' </summary>
        Sub BindToHandler( _
                ByVal pbc As IntPtr, _
                <MarshalAs(UnmanagedType.LPStruct)> ByVal bhid As Guid, _
                <MarshalAs(UnmanagedType.LPStruct)> ByVal riid As Guid, _
                ByRef ppv As IntPtr)
        Sub GetParent(ByRef ppsi As IShellItem)
        ''' <summary>
        ''' ppszName receives a COM-allocated string, so the caller must free it with
        ''' Marshal.FreeCoTaskMem.
        ''' </summary>
        Sub GetDisplayName( _
                ByVal sigdnName As UInt32, _
                ByRef ppszName As IntPtr)
        Sub GetAttributes( _
                ByVal sfgaoMask As UInt32, _
                ByRef psfgaoAttribs As UInt32)
        ''' <summary>
        ''' piOrder is zero when both items are the same.
        ''' </summary>
        Sub Compare( _
                ByVal psi As IShellItem, _
                ByVal hint As UInt32, ByRef piOrder As Integer)
    End Interface
#End Region

End Namespace
