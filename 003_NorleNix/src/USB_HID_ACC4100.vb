''' <summary>
''' Finds one USB HID device and exchanges reports with it. FindTheHid lists the HID interfaces that
''' are present through SetupAPI, opens each path, and keeps the first one whose vendor and product
''' IDs match MyVendorID and MyProductID. After a match, module state is shared with the other
''' methods: HIDHandle for synchronous writes, ReadHandle opened for overlapped reads, Capabilities
''' holding the report lengths, and EventObject bound into HIDOverlapped. ReadReport and WriteReport
''' call FindTheHid themselves when no device is marked detected, so callers need no separate setup
''' step. CloseUsb releases both handles.
''' </summary>
Public Module USB_HID_ACC4100
    Private Capabilities As USB_HID_API_ACC4100.HIDP_CAPS
    Private DataString As String
    Private DetailData As Integer
    Private DetailDataBuffer() As Byte
    Private DeviceAttributes As USB_HID_API_ACC4100.HIDD_ATTRIBUTES
    Private DevicePathName As String
    ''' <summary>
    ''' Device information set from SetupDiGetClassDevs; it is destroyed at the end of every
    ''' FindTheHid pass, whether or not a device matched.
    ''' </summary>
    Private DeviceInfoSet As Integer

    ''' <summary>
    ''' Stays 0 until PrepareForOverlappedTransfer first creates the event, after which the same
    ''' event is reused by every later search and read.
    ''' </summary>
    Private EventObject As Integer
    ''' <summary>
    ''' Opened for each candidate interface; it stays open only for the matching device, where it
    ''' serves GetDeviceCapabilities, WriteReport and CloseUsb.
    ''' </summary>
    Private HIDHandle As Integer
    Private HIDOverlapped As USB_HID_API_ACC4100.OVERLAPPED
    ''' <summary>
    ''' Set when SetupDiEnumDeviceInterfaces returns 0, meaning the index has passed the last
    ''' interface; this ends the search loop.
    ''' </summary>
    Private LastDevice As Boolean
    ''' <summary>
    ''' True only while a matching device is held open. A failed write, or a wait result other than
    ''' signaled or timeout, clears it so the next read or write searches again.
    ''' </summary>
    Private MyDeviceDetected As Boolean
    Private MyDeviceInfoData As USB_HID_API_ACC4100.SP_DEVINFO_DATA
    Private MyDeviceInterfaceDetailData As USB_HID_API_ACC4100.SP_DEVICE_INTERFACE_DETAIL_DATA
    Private MyDeviceInterfaceData As USB_HID_API_ACC4100.SP_DEVICE_INTERFACE_DATA
    Private Needed As Integer
    Private PreparsedData As Integer
    ''' <summary>
    ''' Second handle to the same device path, opened with the overlapped flag and used only by
    ''' ReadReport.
    ''' </summary>
    Private ReadHandle As Integer
    ''' <summary>
    ''' Shared return-code scratch for every API call; ReadReport branches on the value left by
    ''' WaitForSingleObject.
    ''' </summary>
    Private Result As Integer
    Private Security As USB_HID_API_ACC4100.SECURITY_ATTRIBUTES


    ' Vendor and product IDs
    Private Const MyVendorID As UShort = &H318US ' USB VID
    Private Const MyProductID As UShort = &H636US ' USB product ID

    ''' <summary>
    ''' Set on the first match and never cleared in this module, so ReadReport can tell "never
    ''' found" (message box) from "lost since" (search again).
    ''' </summary>
    Dim DeviceWasFound As Boolean


    ''' <summary>
    ''' The function value is left at its default False unless a matching device is found. The loop
    ''' stops at the first match, so a second device with the same IDs is never opened.
    ''' </summary>
    Public Function FindTheHid() As Boolean
        LastDevice = False
        MyDeviceDetected = False
        ' A null descriptor gives default security, and nLength must hold the structure size for
        ' the API to accept it.
        Security.lpSecurityDescriptor = 0
        Security.bInheritHandle = True
        Security.nLength = Len(Security)

        Dim ClassGuid As USB_HID_API_ACC4100.GUID
        ' Fills ClassGuid with the HID interface class; the same GUID drives both the class
        ' listing and each interface enumeration.
        Result = USB_HID_API_ACC4100.HidD_GetHidGuid(ClassGuid)

        Dim ClassGuidString As String

        ClassGuidString = Hex(ClassGuid.Data1) & "-" & Hex(ClassGuid.Data2) & "-" & Hex(ClassGuid.Data3) & "-"

        Dim bdata As Byte
        bdata = ClassGuid.Data41
        ' Bytes below &H10 get a leading zero so every byte prints as two hex digits, for example
        ' 5 becomes "05 ".
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If


        bdata = ClassGuid.Data42
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        bdata = ClassGuid.Data43
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        bdata = ClassGuid.Data44
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        bdata = ClassGuid.Data45
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        bdata = ClassGuid.Data46
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        bdata = ClassGuid.Data47
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        bdata = ClassGuid.Data48
        If bdata >= &H10I Then
            ClassGuidString = ClassGuidString & Hex(bdata) & " "
        Else
            ClassGuidString = ClassGuidString & "0" & Hex(bdata) & " "
        End If

        Dim Enumerator As String = vbNullString
        ' &H10 + &H2 are DIGCF_DEVICEINTERFACE and DIGCF_PRESENT, so only attached devices that
        ' expose the HID interface class are listed. An empty enumerator applies no further
        ' filter.
        DeviceInfoSet = USB_HID_API_ACC4100.SetupDiGetClassDevs(ClassGuid, Enumerator, 0, &H10I + &H2I)

        DataString = GetDataString(DeviceInfoSet, &H20I)

        'Begin with 0 and increment through the device information set until
        'no more devices are available.
        Dim MemberIndex As Long = 0
        Do
            ' cbSize is set before every call because the API checks it against the structure size
            ' it expects.
            MyDeviceInterfaceData.cbSize = Len(MyDeviceInterfaceData)

            Result = USB_HID_API_ACC4100.SetupDiEnumDeviceInterfaces( _
                     DeviceInfoSet, _
                     0, _
                  ClassGuid, _
                  MemberIndex, _
                  MyDeviceInterfaceData)

            If Result = 0 Then LastDevice = True


            'The target device has been found.
            If Result <> 0 Then
                'Read the information about the device's interface.
                'Use SetupDiGetDeviceInterfaceDetail twice.
                '1st time returns only the required buffer size.
                'Create a buffer of the returned required size
                'for the 2nd call to SetupDiGetDeviceInterfaceDetail
                'which will return the device path name.

                MyDeviceInfoData.cbSize = Len(MyDeviceInfoData)

                'SetupDiGetDeviceInterfaceDetail, 1st call:

                Result = USB_HID_API_ACC4100.SetupDiGetDeviceInterfaceDetail( _
                         DeviceInfoSet, _
                         MyDeviceInterfaceData, _
                         0, 0, _
                         Needed, _
                         0)

                'Store the required buffer size:
                DetailData = Needed

                'SetupDiGetDeviceInterfaceDetail, 2nd call

                MyDeviceInterfaceDetailData.cbSize = Len(MyDeviceInterfaceDetailData)
                ' VB upper bounds are inclusive, so this gives Needed + 1 bytes.
                ReDim DetailDataBuffer(Needed)

                ' The buffer must start with the structure size as a little-endian 32-bit value;
                ' for example, cbSize &H105 is stored as 05 01 00 00.
                DetailDataBuffer(0) = MyDeviceInterfaceDetailData.cbSize Mod &H100I
                DetailDataBuffer(1) = (MyDeviceInterfaceDetailData.cbSize >> 8) Mod &H100I
                DetailDataBuffer(2) = (MyDeviceInterfaceDetailData.cbSize >> 16) Mod &H100I
                DetailDataBuffer(3) = (MyDeviceInterfaceDetailData.cbSize >> 24) Mod &H100I


                Result = USB_HID_API_ACC4100.SetupDiGetDeviceInterfaceDetail_1(DeviceInfoSet, _
                   MyDeviceInterfaceData, _
                   DetailDataBuffer, _
                   DetailData, _
                   Needed, _
                   0)

                ' Look for the desired VID and PID:
                '   Open the HID.

                ' The data structure contains the device path.
                DevicePathName = ""
                Dim ii As Integer
                ' Each byte becomes one character, so the string holds the four size bytes, the
                ' ANSI path text, and any trailing zero characters.
                For ii = 0 To DetailDataBuffer.Length - 1
                    DevicePathName = DevicePathName & ChrW(DetailDataBuffer(ii))
                Next ii

                'Only uses a portion of the device path name.
                DevicePathName = Right(DevicePathName, Len(DevicePathName) - &H4I)

                ' *** API function:
                ' CreateFile
                ' Purpose: Retrieves a handle used to communicate with the device.

                HIDHandle = USB_HID_API_ACC4100.CreateFile(DevicePathName, &HC0000000, _
                                 &H1I + &H2I, Security, &H3I, _
                                   0, 0)

                ' Size is required by HidD_GetAttributes. The IDs are zeroed first so that, if the
                ' call fails, values left over from the previous candidate cannot produce a false
                ' match.
                DeviceAttributes.Size = Len(DeviceAttributes)
                DeviceAttributes.VendorID = 0
                DeviceAttributes.ProductID = 0
                Result = USB_HID_API_ACC4100.HidD_GetAttributes(HIDHandle, DeviceAttributes)

                'Is it the desired device?
                If (DeviceAttributes.VendorID = MyVendorID) And (DeviceAttributes.ProductID = MyProductID) Then
                    ' The loop's Until condition now exits, leaving HIDHandle open for this
                    ' device.
                    MyDeviceDetected = True
                    DeviceWasFound = True
                Else
                    'If it's not a match, close the handle and continue.
                    MyDeviceDetected = False
                    ' A non-matching handle is closed before the next index, so at most one
                    ' candidate handle is open at a time.
                    Result = USB_HID_API_ACC4100.CloseHandle(HIDHandle)
                End If
            End If

            'Keep looking until we find the device or there are no devices left to examine.
            MemberIndex = MemberIndex + 1
        Loop Until (LastDevice = True) Or (MyDeviceDetected = True)

        ' DevicePathName still holds the path of the last interface examined; on success that is
        ' the matching device, which the read handle below reopens.
        Result = USB_HID_API_ACC4100.SetupDiDestroyDeviceInfoList(DeviceInfoSet)
        If MyDeviceDetected = True Then
            FindTheHid = True
            ' Capabilities must be loaded before ReadReport and WriteReport size their report
            ' buffers from it.
            GetDeviceCapabilities()

            'The HID is detected. Get a handle for overlapped reading.
            ReadHandle = USB_HID_API_ACC4100.CreateFile(DevicePathName, &HC0000000, _
                             &H1I + &H2I, Security, &H3I, _
                               &H40000000, 0)



            ' ReadHandle was opened with &H40000000 (FILE_FLAG_OVERLAPPED), so ReadFile on it
            ' returns at once and completion is signaled through the event bound here.
            PrepareForOverlappedTransfer()
        End If

    End Function

    ''' <summary>
    ''' Copies Bytes bytes, one at a time, from memory at Address + Count using RtlMoveMemory. Each
    ''' byte is formatted as two hex digits and a space; for example, bytes 0A and FF give "0A FF ".
    ''' </summary>
    Private Function GetDataString(ByVal Address As Integer, _
              ByVal Bytes As Integer) As String

        ' Returns a string of Byte values, useful for debugging.
        Dim BytesString As String
        Dim Count As Short
        Dim temp As Byte

        BytesString = ""

        For Count = 0 To Bytes - 1
            USB_HID_API_ACC4100.RtlMoveMemory(temp, Address + Count, 1)
            If (temp And &HF0I) = 0 Then BytesString = BytesString & "0"
            BytesString = BytesString & Hex(temp) & " "
        Next Count
        GetDataString = BytesString

    End Function

    ''' <summary>
    ''' Asks FormatMessage for the system text of LastError into a 129-character buffer capped at
    ''' 128. The return value is the number of characters written, and a result of 2 or fewer gives
    ''' an empty string.
    ''' </summary>
    Private Function GetErrorString(ByVal LastError As Integer) As String

        'Returns the error message that corresponds to the system error code.

        Dim BufferLength As Integer
        Dim MsgBuffer As String
        MsgBuffer = New String(Chr(0), 129)

        'ref http://vb.net-informations.com/faq/formatmessage-windows-api.htm

        Const FORMAT_MESSAGE_FROM_SYSTEM As Integer = &H1000I
        ' With FORMAT_MESSAGE_FROM_SYSTEM the source argument is not consulted, but the
        ' declaration needs a ByRef Object.
        Dim dummy As Object = 0L
        BufferLength = USB_HID_API_ACC4100.FormatMessage(FORMAT_MESSAGE_FROM_SYSTEM, dummy, LastError, _
                                  0, MsgBuffer, 128, 0)

        If BufferLength > 2 Then
            'Remove the final CR and LF.
            GetErrorString = Left$(MsgBuffer, BufferLength - 2)
        Else : GetErrorString = ""
        End If

    End Function
    ''' <summary>
    ''' Uses HIDHandle to get the device's preparsed report descriptor, fills Capabilities
    ''' (including the input and output report byte lengths) from it, then frees it. It runs only
    ''' after FindTheHid has found a match.
    ''' </summary>
    Private Sub GetDeviceCapabilities()


        Dim PreparsedDataString(0 To 29) As Byte
        Dim TheValueCaps() As Byte

        Result = USB_HID_API_ACC4100.HidD_GetPreparsedData(HIDHandle, PreparsedData)
        Result = USB_HID_API_ACC4100.RtlMoveMemory(PreparsedDataString(0), PreparsedData, 30)


        Result = USB_HID_API_ACC4100.HidP_GetCaps(PreparsedData, Capabilities)

        ' 1024-byte receive buffer for the value capabilities; ReportType 0 is HidP_Input, and the
        ' count argument is passed ByRef.
        ReDim TheValueCaps(0 To 1023)
        Result = USB_HID_API_ACC4100.HidP_GetValueCaps(0, _
                    TheValueCaps(0), _
                    Capabilities.NumberInputValueCaps, _
                    PreparsedData)
        ' Freed only after both HidP calls, because each reads from PreparsedData.
        Result = USB_HID_API_ACC4100.HidD_FreePreparsedData(PreparsedData)

    End Sub
    ''' <summary>
    ''' Creates the event only when EventObject is still 0, so repeated searches reuse one handle.
    ''' The -1 arguments request a manual-reset event that starts signaled, and ReadReport resets it
    ''' after each wait.
    ''' </summary>
    Private Sub PrepareForOverlappedTransfer()

        ' For overlapped transfers:
        ' Create an event object for the overlapped structure.
        If EventObject = 0 Then
            EventObject = USB_HID_API_ACC4100.CreateEvent(Security, -1, -1, "")
        End If
        HIDOverlapped.Offset = 0
        HIDOverlapped.OffsetHigh = 0
        HIDOverlapped.hEvent = EventObject

    End Sub

    ''' <summary>
    ''' Returns True only when a report arrives within 100 ms and its byte 1 equals
    ''' NorleNix.Common.YzCode. DataBuf gets DataBuf.Length bytes starting at byte 1, so it must not
    ''' be longer than InputReportByteLength - 1.
    ''' </summary>
    Public Function ReadReport(ByRef DataBuf() As Byte) As Boolean
        Dim NumberOfBytesRead As Long
        Dim InputReport() As Byte
        Dim readover As Boolean = False

        If Not MyDeviceDetected And Not DeviceWasFound Then
            FindTheHid()
        ElseIf Not MyDeviceDetected And DeviceWasFound Then
            MyDeviceDetected = FindTheHid()
        End If


        ' Only when no device has ever matched does the user see a message box, with False
        ' returned. A device that was found earlier but is now lost gets one more search instead.
        If Not MyDeviceDetected And Not DeviceWasFound Then
            MsgBox(Mod_Define.Info(Mod_Define.info_Text.通讯失败), MsgBoxStyle.Exclamation, Mod_Define.Info(Mod_Define.info_Text.错误))
        Else
            If Not MyDeviceDetected And DeviceWasFound Then
                MyDeviceDetected = FindTheHid()
            End If

            ' Sized from Capabilities, so byte 0 receives the report ID and the data follows from
            ' byte 1.
            ReDim InputReport(0 To Capabilities.InputReportByteLength - 1)

            ' Starts an overlapped read on ReadHandle; completion is reported by signaling
            ' EventObject.
            Result = USB_HID_API_ACC4100.ReadFile(ReadHandle, InputReport(0), Capabilities.InputReportByteLength, _
                                   NumberOfBytesRead, HIDOverlapped)


            ' Waits at most 100 ms, returning 0 when the read completed and &H102 on timeout.
            Result = USB_HID_API_ACC4100.WaitForSingleObject(EventObject, 100)


            Select Case Result
                Case 0
                    If InputReport(1) = NorleNix.Common.YzCode Then
                        System.Buffer.BlockCopy(InputReport, 1, DataBuf, 0, DataBuf.Length)
                        readover = True
                    End If

                ' On timeout the pending read is cancelled so it cannot finish into InputReport
                ' after this call returns.
                Case &H102I

                    Result = USB_HID_API_ACC4100.CancelIo(ReadHandle)

                ' Any other wait result marks the device lost, so the next read or write runs
                ' FindTheHid again.
                Case Else
                    MyDeviceDetected = False

            End Select

            ' The manual-reset event is cleared after every attempt so the next wait starts from a
            ' nonsignaled state.
            USB_HID_API_ACC4100.ResetEvent(EventObject)

        End If
        Return readover
    End Function
    ''' <summary>
    ''' Closes the write handle and the overlapped read handle that FindTheHid opened.
    ''' </summary>
    Public Sub CloseUsb()
        Result = USB_HID_API_ACC4100.CloseHandle(HIDHandle)
        Result = USB_HID_API_ACC4100.CloseHandle(ReadHandle)
    End Sub
    ''' <summary>
    ''' Returns 255 when WriteFile succeeds, otherwise 0. Report ID 0 is placed in byte 0 and
    ''' OutData is copied after it, so OutData may hold at most OutputReportByteLength - 1 bytes;
    ''' for example, a length of 65 allows 64 data bytes.
    ''' </summary>
    Public Function WriteReport(ByVal OutData() As Byte) As Byte
        Dim OutputReport() As Byte
        Dim NumberOfBytesWritten As Integer

        If Not MyDeviceDetected And Not DeviceWasFound Then
            MyDeviceDetected = FindTheHid()
        ElseIf Not MyDeviceDetected And DeviceWasFound Then
            MyDeviceDetected = FindTheHid()
        End If

        ' If no device has ever matched, the function returns 0 without showing any message.
        If Not MyDeviceDetected And Not DeviceWasFound Then
            Return 0

        Else

            If Not MyDeviceDetected And DeviceWasFound Then
                MyDeviceDetected = FindTheHid()
            End If

            If MyDeviceDetected Then
                ReDim OutputReport(0 To Capabilities.OutputReportByteLength - 1)

                OutputReport(0) = 0
                System.Buffer.BlockCopy(OutData, 0, OutputReport, 1, OutData.Length)
                NumberOfBytesWritten = 0

                'If the Reports have PipeSize = 64, the array sizes
                'still must = 65 = (PipeSize + 1).


                Result = USB_HID_API_ACC4100.WriteFile(HIDHandle, OutputReport(0), _
                              Capabilities.OutputReportByteLength, NumberOfBytesWritten, _
                               0)

                ' Only a return value of exactly 1 counts as success here.
                If Result = 1 Then Return 255

                ' A failed write marks the device lost so the next call searches again.
                MyDeviceDetected = False

            End If
        End If


        Return 0

    End Function

End Module
