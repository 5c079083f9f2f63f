Imports System.Runtime.InteropServices

Namespace WIA
''' <summary>
''' TypeIdentifier makes this an embedded interop type, matched to the WIA interface by its GUID.
''' Without an InterfaceType attribute it is treated as dual, so late-bound calls go by DispId 2
''' while early-bound calls go by slot position. Members must therefore stay in vtable order, and
''' ShowAcquireImage's parameter order and types must not change.
''' </summary>
<ComImport()> _
<TypeIdentifier()> _
<Guid("B4760F13-D9F3-4DF8-94B5-D225F86EE9A1")> _
Public Interface ICommonDialog

	' Occupies the first slot of the interface so that the following method keeps its position.
	Sub ReservedSlot1()

	''' <summary>
	''' Displays a dialog box for selecting an Image device and creates an ImageFile once the image is acquired.
	''' </summary>
	''' <param name="DeviceType">Specifies the type of Image device to create. Default is the unspecified device type.</param>
	''' <param name="Intent">Specifies the intent input to the CommonDialog. Default is the unspecified intent.</param>
	''' <param name="Bias">Specifies the desired quality of the files created from the scanner. Default is MaximizeQuality.</param>
	''' <param name="FormatID">The file format to convert the acquired image file to. The default is to not convert the file formats.</param>
	''' <param name="AlwaysSelectDevice">If TRUE, then the common dialog will always open, and the AlwaysSelectDevice radio button will be selected. If this is FALSE, then the radio button will be deselected, and a device will only be requested if no devices exist. The default is FALSE.</param>
	''' <param name="UseCommonUI">Specifies to display the User Interface of the device drivers. Default is True.</param>
	''' <param name="CancelError">Specifies to raise an error when the user cancels the dialog. Default is False.</param>
	''' <returns>Image file if successful or Nothing if not.</returns>
	<DispId(2)> _
	Function ShowAcquireImage( _
		<[In]()> _
		Optional ByVal DeviceType As ScanDeviceType = ScanDeviceType.UnspecifiedDeviceType, _
		<[In]()> _
		Optional ByVal Intent As ScanIntent = ScanIntent.UnspecifiedIntent, _
		<[In]()> _
		Optional ByVal Bias As ImageBias = ImageBias.MaximizeQuality, _
		<[In]()> _
		<MarshalAs(UnmanagedType.BStr)> _
		Optional ByVal FormatID As String = "{00000000-0000-0000-0000-000000000000}", _
		<[In]()> _
		Optional ByVal AlwaysSelectDevice As Boolean = False, _
		<[In]()> _
		Optional ByVal UseCommonUI As Boolean = True, _
		<[In]()> _
		Optional ByVal CancelError As Boolean = False _
		) As <MarshalAs(UnmanagedType.Interface)> ImageFile

End Interface
End Namespace
