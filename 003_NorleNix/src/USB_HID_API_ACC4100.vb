' Declares the kernel32, hid.dll and setupapi.dll entry points and the structures used to find,
' open, read and write the HID device. Handles and pointers are declared As Integer, and the
' aliases ending in A select the ANSI string versions. Structures are passed ByRef so the native
' side fills them in place, and callers set any size field with Len before the call.
Imports System.Runtime.InteropServices

Public Module USB_HID_API_ACC4100
    '--------------------------------------------------------------------------------
    '  API
    '--------------------------------------------------------------------------------

#Region " Public Declarations "


	Declare Function CancelIo Lib "kernel32.dll" (ByVal hFile As Integer) As Integer

	Declare Function CloseHandle Lib "kernel32.dll" (ByVal hObject As Integer) _
   	As Integer

	''' <summary>
	''' bManualReset and bInitialState are Win32 BOOLs, where any nonzero value means true, so -1
	''' requests a manual-reset event that starts signaled.
	''' </summary>
	Declare Function CreateEvent Lib "kernel32.dll" Alias "CreateEventA" _
   	(ByRef SecurityAttributes As SECURITY_ATTRIBUTES, _
	ByVal bManualReset As Integer, _
	ByVal bInitialState As Integer, _
	ByVal lpName As String) As Integer

	''' <summary>
	''' Returns a handle on success, or INVALID_HANDLE_VALUE (-1) on failure.
	''' </summary>
	Declare Function CreateFile Lib "kernel32.dll" Alias "CreateFileA" _
   	(ByRef lpFileName As String, _
	ByVal dwDesiredAccess As Integer, _
	ByVal dwShareMode As Integer, _
	ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, _
	ByVal dwCreationDisposition As Integer, _
	ByVal dwFlagsAndAttributes As Integer, _
	ByVal hTemplateFile As Integer) As Integer

	''' <summary>
	''' lpBuffer is a preallocated String that receives the text, and the return value counts the
	''' characters written, excluding the terminating null.
	''' </summary>
	Declare Function FormatMessage Lib "kernel32.dll" Alias "FormatMessageA" _
   	(ByVal dwFlags As Integer, _
 	ByRef lpSource As Object, _
	ByVal dwMessageId As Integer, _
	ByVal dwLanguageId As Integer, _
	ByVal lpBuffer As String, _
	ByVal nSize As Integer, _
	ByVal Arguments As Integer) As Integer

	Declare Function HidD_FreePreparsedData Lib "hid.dll" _
   	(ByVal PreparsedData As Integer) As Integer

	Declare Function HidD_GetAttributes Lib "hid.dll" _
   	(ByVal HidDeviceObject As Integer, _
	ByRef Attributes As HIDD_ATTRIBUTES) As Integer

	Declare Function HidD_GetHidGuid Lib "hid.dll" _
   	(ByRef HidGuid As GUID) As Integer

	Declare Function HidD_GetNumInputBuffers Lib "hid.dll" _
   	(ByVal HidDeviceObject As Integer, _
	ByRef NumberBuffers As Integer) As Integer

	Declare Function HidD_GetPreparsedData Lib "hid.dll" _
  	(ByVal HidDeviceObject As Integer, _
	ByRef PreparsedData As Integer) As Integer

	Declare Function HidP_GetCaps Lib "hid.dll" _
  	(ByVal PreparsedData As Integer, _
	ByRef Capabilities As HIDP_CAPS) As Integer

	''' <summary>
	''' ValueCapsLength goes in as the capacity and comes back as the number of entries filled.
	''' ValueCaps is the first byte of the caller's array.
	''' </summary>
	Declare Function HidP_GetValueCaps Lib "hid.dll" _
   	(ByVal ReportType As Integer, _
	ByRef ValueCaps As Byte, _
	ByRef ValueCapsLength As Short, _
	ByVal PreparsedData As Integer) As Integer

	''' <summary>
	''' Callers pass the first element of their byte array as lpBuffer. With an overlapped handle
	''' the call may return before any data arrives.
	''' </summary>
	Declare Function ReadFile Lib "kernel32.dll" _
   	(ByVal hFile As Integer, _
 	ByRef lpBuffer As Byte, _
	ByVal nNumberOfBytesToRead As Integer, _
	ByRef lpNumberOfBytesRead As Integer, _
	ByRef lpOverlapped As OVERLAPPED) As Integer

	Declare Sub ResetEvent Lib "kernel32.dll" _
   	(ByVal hEvent As Integer)

	''' <summary>
	''' Copies Length bytes from the address in Source into memory starting at Destination.
	''' </summary>
	Declare Function RtlMoveMemory Lib "kernel32.dll" _
   	(ByRef Destination As Byte, _
	ByVal Source As Integer, _
	ByVal Length As Integer) As Integer

	Declare Function SetupDiCreateDeviceInfoList Lib "setupapi.dll" _
   	(ByRef ClassGuid As GUID, _
	ByVal hwndParent As Integer) As Integer

	Declare Function SetupDiDestroyDeviceInfoList Lib "setupapi.dll" _
   	(ByVal DeviceInfoSet As Integer) As Integer

	Declare Function SetupDiEnumDeviceInterfaces Lib "setupapi.dll" _
   	(ByVal DeviceInfoSet As Integer, _
	ByVal DeviceInfoData As Integer, _
	ByRef InterfaceClassGuid As GUID, _
	ByVal MemberIndex As Integer, _
	ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Integer

	Declare Function SetupDiGetClassDevs Lib "setupapi.dll" Alias "SetupDiGetClassDevsA" _
   	(ByRef ClassGuid As GUID, _
	ByVal Enumerator As String, _
	ByVal hwndParent As Integer, _
	ByVal Flags As Integer) As Integer

	''' <summary>
	''' Size-query form: a null detail pointer and zero size make the call report only RequiredSize.
	''' </summary>
	Declare Function SetupDiGetDeviceInterfaceDetail Lib "setupapi.dll" Alias "SetupDiGetDeviceInterfaceDetailA" _
   	(ByVal DeviceInfoSet As Integer, _
	ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, _
	ByVal DeviceInterfaceDetailData As Integer, _
	ByVal DeviceInterfaceDetailDataSize As Integer, _
	ByRef RequiredSize As Integer, _
	ByVal DeviceInfoData As Integer) As Integer

	''' <summary>
	''' Same entry point declared a second time, taking a byte array that receives the size field
	''' followed by the path.
	''' </summary>
	Declare Function SetupDiGetDeviceInterfaceDetail_1 Lib "setupapi.dll" Alias "SetupDiGetDeviceInterfaceDetailA" _
   	(ByVal DeviceInfoSet As Integer, _
	ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, _
	ByVal DeviceInterfaceDetailData() As Byte, _
	ByVal DeviceInterfaceDetailDataSize As Integer, _
	ByRef RequiredSize As Integer, _
	ByVal DeviceInfoData As Integer) As Integer

	''' <summary>
	''' Returns 0 when the object is signaled and &amp;H102 when the timeout expires first.
	''' </summary>
	Declare Function WaitForSingleObject Lib "kernel32.dll" _
   	(ByVal hHandle As Integer, _
	ByVal dwMilliseconds As Integer) As Integer

	Declare Function WaitForSingleObjectEx Lib "kernel32.dll" _
   	(ByVal hHandle As Integer, _
	ByVal dwMilliseconds As Integer, _
	ByVal bAlertable As Integer) As Integer

	Declare Function WriteFile Lib "kernel32.dll" _
   	(ByVal hFile As Integer, _
	ByRef lpBuffer As Byte, _
	ByVal nNumberOfBytesToWrite As Integer, _
	ByRef lpNumberOfBytesWritten As Integer, _
	ByVal lpOverlapped As Integer) As Integer

	''' <summary>
	''' Follows the 16-byte Windows GUID layout, with the eight-byte final part split into separate
	''' Byte fields.
	''' </summary>
	Structure GUID
		Dim Data1 As Integer
		Dim Data2 As Short
		Dim Data3 As Short
		Dim Data41 As Byte
		Dim Data42 As Byte
		Dim Data43 As Byte
		Dim Data44 As Byte
		Dim Data45 As Byte
		Dim Data46 As Byte
		Dim Data47 As Byte
		Dim Data48 As Byte
	End Structure

	''' <summary>
	''' VendorID and ProductID are signed Shorts, so IDs above &amp;H7FFF read as negative numbers.
	''' </summary>
	Structure HIDD_ATTRIBUTES
		Dim Size As Integer
		Dim VendorID As Short
		Dim ProductID As Short
		Dim VersionNumber As Short
	End Structure

	''' <summary>
	''' Reserved is marshaled as exactly 17 Shorts so the counts that follow land at their native
	''' offsets. The report byte lengths include the report ID byte.
	''' </summary>
	Structure HIDP_CAPS
		Dim Usage As Short
		Dim UsagePage As Short
		Dim InputReportByteLength As Short
		Dim OutputReportByteLength As Short
		Dim FeatureReportByteLength As Short
		<MarshalAs(UnmanagedType.ByValArray, SizeConst:=17)> Dim Reserved() As Short
		Dim NumberLinkCollectionNodes As Short
		Dim NumberInputButtonCaps As Short
		Dim NumberInputValueCaps As Short
		Dim NumberInputDataIndices As Short
		Dim NumberOutputButtonCaps As Short
		Dim NumberOutputValueCaps As Short
		Dim NumberOutputDataIndices As Short
		Dim NumberFeatureButtonCaps As Short
		Dim NumberFeatureValueCaps As Short
		Dim NumberFeatureDataIndices As Short
	End Structure

	''' <summary>
	''' hEvent is signaled when an overlapped operation completes; Offset and OffsetHigh form a
	''' 64-bit file position.
	''' </summary>
	Structure OVERLAPPED
		Dim Internal As Integer
		Dim InternalHigh As Integer
		Dim Offset As Integer
		Dim OffsetHigh As Integer
		Dim hEvent As Integer
	End Structure

	''' <summary>
	''' nLength must be the structure size; a zero descriptor means default security, and a nonzero
	''' bInheritHandle lets child processes inherit the handle.
	''' </summary>
	Structure SECURITY_ATTRIBUTES
		Dim nLength As Integer
		Dim lpSecurityDescriptor As Integer
		Dim bInheritHandle As Integer
	End Structure

	''' <summary>
	''' cbSize must be set before SetupDiEnumDeviceInterfaces fills in the remaining fields.
	''' </summary>
	Structure SP_DEVICE_INTERFACE_DATA
		Dim cbSize As Integer
		Dim InterfaceClassGuid As GUID
		Dim Flags As Integer
		Dim Reserved As Integer
	End Structure

	''' <summary>
	''' Only Len of this structure is used, as the size written into the raw detail buffer, where
	''' the path follows a 4-byte size field.
	''' </summary>
	Structure SP_DEVICE_INTERFACE_DETAIL_DATA
		Dim cbSize As Integer
		Dim DevicePath As String
	End Structure

	Structure SP_DEVINFO_DATA
		Dim cbSize As Integer
		Dim ClassGuid As GUID
		Dim DevInst As Integer
		Dim Reserved As Integer
	End Structure


#End Region

End Module
