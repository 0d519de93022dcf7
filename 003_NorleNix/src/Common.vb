''' <summary>
''' 控制器插件的基类与各部分共用的状态：主窗口把串口、进度条、取消按钮和当前页面交给这里，
''' 各控制器的周期(WorkMain)和页面通过 ComCmd 交换命令。
''' </summary>
Public Class Common
    Inherits SharedFun

#Region "枚举"
    ''' <summary>
    ''' 界面语言。各部分用的不同写法都是同一个值的别名：简体 0，英文 1，繁体 2。
    ''' </summary>
    Public Enum _Language
        简体中文 = 0
        中文 = 0
        Chinese = 0
        SimpleChinese = 0
        Simplified_Chinese = 0
        CN = 0
        Chinese_S = 0
        ''' <summary>
        ''' English is the only value 1. Frm_Main.Linguister treats any value that is neither 0 nor
        ''' 2 as English.
        ''' </summary>
        English = 1
        繁体中文 = 2
        繁体 = 2
        TraditionalChinese = 2
        Traditional_Chinese = 2
        TW = 2
        Chinese_T = 2
    End Enum

    ''' <summary>
    ''' 当前报警状态，正常与 OtherAlarm 相同。
    ''' </summary>
    Public Enum _AlarmType
        ''' <summary>
        ''' OtherAlarm and 正常 share the value 0, so a comparison against either one matches both.
        ''' </summary>
        OtherAlarm = 0
        正常 = 0
        WarningAlarm = 1
        ShutdownAlarm = 2
        TripAlarm = 3
        TripAndStopAlarm = 4
        紧急停机 = 5
    End Enum

    ''' <summary>
    ''' 通讯方式：串口或 USB HID(SelectUSB 与 HIDUSB 相同)。
    ''' </summary>
    Public Enum _ComType
        SerialPort = 0
        HIDUSB = 1
        ''' <summary>
        ''' SelectUSB equals HIDUSB, so the ComStyle = HIDUSB test in SendAndReceive also takes the
        ''' HID path when SelectUSB is set.
        ''' </summary>
        SelectUSB = 1
    End Enum

    ''' <summary>
    ''' 页面和主窗口向通讯周期发出的命令，周期执行后清除。
    ''' </summary>
    Public Structure _ComCmd
        Public RConfig As Boolean
        Public WConfig As Boolean
        Public RData As Integer
        Public WriteClearFlash As Boolean
        Public WriteChars As Boolean
        Public WriteLangString As Boolean
        Public RLCDDisPlay As Boolean
        Public RModeConfig As Boolean
        Public ReadUcode As Boolean
        Public ClearLabelStrWord As Boolean
        ''' <summary>非0时写校准数据，低16位为首个寄存器地址</summary>
        Public WriteJZData As ULong
        Public ReadJZData As Boolean
        ''' <summary>遥控命令：线圈号+1，0 表示无命令</summary>
        Public RemoteControl As Integer
        Public ReadEventLog As Boolean
        Public ClrEventLog As Boolean
        Public WritePicture As Boolean
        Public ReadMonitorData As Boolean
        Public ReadCommConfig As Boolean
    End Structure
#End Region

#Region "共用状态"
    ''' <summary>
    ''' It is shared, so every plugin instance and page sees one command set. Because it is a
    ''' Structure, fields must be set through Common.ComCmd itself; assigning it to a local makes a
    ''' copy.
    ''' </summary>
    Public Shared ComCmd As _ComCmd
    ''' <summary>
    ''' Frm_Main_Load shows this in NumAddr, and the control's value is copied back here on each
    ''' connect.
    ''' </summary>
    Public Shared ModAddr As Byte = 1
    ''' <summary>
    ''' SendAndReceive fails at once on the serial path while this is Nothing or closed.
    ''' </summary>
    Public Shared COM As System.IO.Ports.SerialPort
    ''' <summary>
    ''' _Parity and _BaudRate are the wanted settings. Main_Cycle copies them onto the open port
    ''' whenever they differ from its current ones.
    ''' </summary>
    Public Shared _Parity As System.IO.Ports.Parity = System.IO.Ports.Parity.None
    Public Shared _BaudRate As Integer = 9600
    Public Shared ComStyle As _ComType = _ComType.SerialPort
    ''' <summary>
    ''' This is set together with ComStyle on connect, and Frm_Main uses it to decide whether to
    ''' close the HID device on disconnect.
    ''' </summary>
    Public Shared USB_Com As Boolean
    ''' <summary>USB HID 帧序号 1-255</summary>
    Public Shared YzCode As Byte
    ''' <summary>接收超时定时器，由插件把 Tick 接到本部分的 Tmr_Rxd_Flag</summary>
    Public Shared Tmr_Rxd As New System.Windows.Forms.Timer
    ''' <summary>
    ''' This is the running CRC state for every Calc_CRC caller. SendAndReceive resets both bytes to
    ''' &amp;HFF before each frame and each reply check, so two CRCs cannot be built interleaved.
    ''' </summary>
    Public Shared CRCH As Byte = &HFF
    Public Shared CRCL As Byte = &HFF

    ''' <summary>
    ''' ReadRegisters writes Value without clamping, so a StartBar..EndBar range must lie inside the
    ''' bar's Minimum..Maximum.
    ''' </summary>
    Public Shared ProgressBar As System.Windows.Forms.ProgressBar
    Public Shared BtnCancel As Button
    ''' <summary>
    ''' The cancel button sets this and MenuWrite_Click clears it. The Modbus routines here do not
    ''' read it.
    ''' </summary>
    Public Shared CancelFlag As Boolean
    ''' <summary>当前打开的页面</summary>
    Public Shared fr As Form
    ''' <summary>
    ''' After the Frm_Main constructor runs, frmMain and Frm_MDI both refer to the same main window.
    ''' </summary>
    Public Shared frmMain As Form
    Public Shared Frm_MDI As Form
    Public Shared TopLabel As System.Windows.Forms.Label

    Public Shared ModName As String = ""
    Public Shared ContrConfigName As String = ""
    Public Shared ContrMonitorName As String = ""
    Public Shared MonitorVersion As UInt16

    ''' <summary>
    ''' Com_Err means no reply arrived. ComData_Err means the last transfer failed for any reason,
    ''' including no reply.
    ''' </summary>
    Public Shared Com_Err As Boolean
    Public Shared ComData_Err As Boolean
    Public Shared Com_Hold As Boolean
    Public Shared Com_Refresh As Boolean
    Public Shared ReadOrNot As Boolean
    Public Shared WriteZKFlag As Boolean
    Public Shared AlarmType As _AlarmType
    ''' <summary>
    ''' Only the language menu changes this; it then re-runs Linguister and LoadTree.
    ''' </summary>
    Public Shared Language As _Language = _Language.简体中文
    ''' <summary>
    ''' frm_ModifyCurve edits the XML nodes held here in place.
    ''' </summary>
    Public Shared selectCurve As CurveInfo
#End Region

    ''' <summary>
    ''' CRC-16/Modbus 累加一个字节，调用前 CRCH、CRCL 置 &amp;HFF，发送时低位(CRCL)在前。
    ''' </summary>
    Public Shared Sub Calc_CRC(ByVal data As Byte)
        ' Calc_CRC folds the byte into the low half of the 16-bit register, then shifts right
        ' eight times with the reflected polynomial &HA001. For example, starting from &HFFFF, the
        ' byte &H01 gives &HFFFE before the shifts.
        Dim crc As Integer = ((CInt(CRCH) << 8) Or CRCL) Xor data
        For i As Integer = 0 To 7
            If (crc And 1) = 1 Then
                crc = (crc >> 1) Xor &HA001
            Else
                crc >>= 1
            End If
        Next
        ' The result is split back into the two shared bytes, so the next call continues from this
        ' state.
        CRCH = (crc >> 8) And &HFF
        CRCL = crc And &HFF
    End Sub

    ''' <summary>
    ''' 调试输出
    ''' </summary>
    Public Shared Sub debugPrint(ByVal s As String, Optional ByVal flag As Boolean = False)
        Debug.Print(s)
    End Sub

    ''' <summary>
    ''' 判断某位是0或者1，同 BitByteN
    ''' </summary>
    Public Shared Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        Return BitByteN(D, d1)
    End Function

    ''' <summary>
    ''' 记录控制器报告的型号代码
    ''' </summary>
    Public Shared Sub SetMonitorName(ByVal code As UInt16)
        ' The code is stored as decimal text, for example 4100 becomes "4100".
        ContrMonitorName = CStr(code)
    End Sub

#Region "Modbus"
    ''' <summary>一次 Modbus 请求进行中(其间会处理消息)</summary>
    Public Shared InTransfer As Boolean
    ''' <summary>接收超时，Tmr_Rxd 到时置位</summary>
    Private Shared RxdTimeout As Boolean

    Shared Sub New()
        ' A shared constructor runs before any shared member is first used, so this handler is
        ' attached once. It only raises RxdTimeout, which the wait loops poll.
        AddHandler Tmr_Rxd.Tick, Sub() RxdTimeout = True
    End Sub

    ''' <summary>
    ''' 一次 Modbus 请求：功能码 3 读 NumOrValue 个寄存器到 Data(超过 125 个时分几次读，
    ''' StartBar 到 EndBar 为这期间进度条的范围，-1 为不显示)，功能码 5/6 写一个线圈/寄存器。
    ''' 串口或 USB HID 按 ComStyle；没有回复或回复不对都算失败。寄存器地址为 16 位，超过 65535 时回绕。
    ''' 传输期间 InTransfer 为 True。
    ''' </summary>
    Public Shared Function ModbusRequest(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt32, ByVal NumOrValue As UInt16, ByRef Data() As UShort,
                                         Optional ByVal StartBar As Integer = -1, Optional ByVal EndBar As Integer = -1) As Boolean
        ' InTransfer is set before any frame goes out, because DoEvents in the wait loops lets
        ' Frm_Main's Timer1 tick. The Finally clears it even on an early return or an exception.
        InTransfer = True
        Try
            ' Any function other than 3 expects an 8-byte echo, and Data is left untouched. The
            ' address is cut to 16 bits, so 65537 goes out as 1.
            If FunNum <> 3 Then Return Transfer(Addr, FunNum, StartAddr And &HFFFF, NumOrValue, 8) IsNot Nothing
            Return ReadRegisters(Addr, FunNum, StartAddr, NumOrValue, Data, StartBar, EndBar)
        Finally
            InTransfer = False
        End Try
    End Function

    Private Shared Function ReadRegisters(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt32, ByVal NumOrValue As UInt16, ByRef Data() As UShort,
                                          ByVal StartBar As Integer, ByVal EndBar As Integer) As Boolean
        ' Data is always reallocated with at least one element. A count of 0 therefore skips the
        ' loop and returns True with Data(0) = 0.
        ReDim Data(Math.Max(CInt(NumOrValue), 1) - 1)
        Dim done As Integer = 0
        Do While done < NumOrValue
            ' Reads go in chunks of at most 125 registers. For example, 300 registers go as 125,
            ' 125 and 50 at offsets 0, 125 and 250.
            Dim n As Integer = Math.Min(125, NumOrValue - done)
            ' A reply is the address, function, byte count, 2n data bytes and 2 CRC bytes, hence 5
            ' + 2n. The address wraps per chunk, so a block crossing 65535 continues at 0.
            Dim reply() As Byte = Transfer(Addr, FunNum, (StartAddr + done) And &HFFFF, n, 5 + 2 * n)
            ' The byte-count field must equal 2n. Any failed chunk ends the read, keeping the
            ' registers already stored in Data.
            If reply Is Nothing OrElse reply(2) <> 2 * n Then Return False
            For i As Integer = 0 To n - 1
                Data(done + i) = (CUShort(reply(3 + 2 * i)) << 8) Or reply(4 + 2 * i)
            Next
            done += n
            ' With StartBar 20, EndBar 60 and 300 registers, the first chunk sets Value to 20 +
            ' 40*125\300 = 36. The multiplication binds before the integer division.
            If StartBar >= 0 AndAlso EndBar > StartBar Then ProgressBar.Value = StartBar + (EndBar - StartBar) * done \ NumOrValue
        Loop
        Return True
    End Function

    ''' <summary>
    ''' 发送一帧并等待 ReplyLen 字节的回复，校验地址、功能码与 CRC；失败返回 Nothing。
    ''' 结束时才设置 Com_Err(没有回复)和 ComData_Err(失败)，页面在等待期间看到的是上一次的结果。
    ''' </summary>
    Private Shared Function Transfer(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal Start As UInt16, ByVal Value As UInt16, ByVal ReplyLen As Integer) As Byte()
        ' answered comes back ByRef, so a reply that arrived but was rejected gives Com_Err False
        ' and ComData_Err True, while silence gives True for both.
        Dim answered As Boolean = False
        Dim reply() As Byte = Nothing
        Try
            reply = SendAndReceive(Addr, FunNum, Start, Value, ReplyLen, answered)
        Catch ex As Exception
            ' This stops the receive timer so it does not keep ticking after a send or read that
            ' threw.
            Tmr_Rxd.Enabled = False
            debugPrint("ReadWriteData " & ex.Message)
        End Try
        Com_Err = Not answered
        ComData_Err = reply Is Nothing
        Return reply
    End Function

    Private Shared Function SendAndReceive(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal Start As UInt16, ByVal Value As UInt16, ByVal ReplyLen As Integer, ByRef answered As Boolean) As Byte()
        ' Every request is 8 bytes: address, function, two big-endian 16-bit fields, then the CRC
        ' low byte and high byte.
        Dim R_Data(7) As Byte
        If ComStyle = _ComType.HIDUSB Then
            ' Over HID the address byte carries a sequence number from 1 to 255 instead of the
            ' slave address, and the reply is matched against it. After 255 the number restarts at
            ' 1.
            If YzCode = 255 Then YzCode = 0
            YzCode += 1
            Addr = YzCode
        ElseIf COM Is Nothing OrElse Not COM.IsOpen Then
            Return Nothing
        End If
        R_Data(0) = Addr
        R_Data(1) = FunNum
        R_Data(2) = Start >> 8
        R_Data(3) = Start And &HFF
        R_Data(4) = Value >> 8
        R_Data(5) = Value And &HFF
        CRCH = &HFF
        CRCL = &HFF
        For i As Integer = 0 To 5
            Calc_CRC(R_Data(i))
        Next
        R_Data(6) = CRCL
        R_Data(7) = CRCH
        Dim reply(ReplyLen - 1) As Byte
        ' RxdTimeout is cleared before the timer starts, so a tick left from an earlier wait
        ' cannot end this one at once.
        RxdTimeout = False
        If ComStyle = _ComType.HIDUSB Then
            If USB_HID_ACC4100.WriteReport(R_Data) = 0 Then Return Nothing
            ' The wait lasts until the first Tmr_Rxd tick: 300 ms for HID, 1000 ms for serial.
            Tmr_Rxd.Interval = 300
            Tmr_Rxd.Enabled = True
            Do
                If USB_HID_ACC4100.ReadReport(reply) Then
                    answered = True
                    Exit Do
                End If
                If RxdTimeout Then Exit Do
                ' DoEvents lets the Tick event and the rest of the UI run while waiting.
                Application.DoEvents()
            Loop
        Else
            ' Stale bytes from an earlier timed-out exchange are dropped so they cannot pass as
            ' this reply.
            COM.DiscardInBuffer()
            COM.Write(R_Data, 0, R_Data.Length)
            Tmr_Rxd.Interval = 1000
            Tmr_Rxd.Enabled = True
            Do
                ' The loop waits until the whole reply is buffered, then reads exactly ReplyLen
                ' bytes. Extra bytes stay until the next DiscardInBuffer.
                If COM.BytesToRead >= ReplyLen Then
                    COM.Read(reply, 0, ReplyLen)
                    answered = True
                    Exit Do
                End If
                If RxdTimeout Then Exit Do
                Application.DoEvents()
            Loop
        End If
        Tmr_Rxd.Enabled = False
        ' The reply must echo the address (the sequence number over HID) and the function. A
        ' Modbus exception reply carries the function with its high bit set, so it fails here.
        If Not answered OrElse reply(0) <> Addr OrElse reply(1) <> FunNum Then Return Nothing
        CRCH = &HFF
        CRCL = &HFF
        ' The CRC covers all but the last two bytes and is compared low byte first, the same way
        ' the request was built.
        For i As Integer = 0 To ReplyLen - 3
            Calc_CRC(reply(i))
        Next
        If reply(ReplyLen - 2) <> CRCL OrElse reply(ReplyLen - 1) <> CRCH Then Return Nothing
        Return reply
    End Function
#End Region

#Region "插件"
    ''' <summary>
    ''' Frm_Main calls this on load and after each language change.
    ''' </summary>
    Public Overridable Sub LoadTree(ByRef TV As TreeView)
    End Sub

    Public Overridable Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
    End Sub

    ''' <summary>
    ''' A False result from SaveFile or LoadFile makes Frm_Main show the wrong-file-type message.
    ''' </summary>
    Public Overridable Function SaveFile(ByVal FileName As String) As Boolean
        Return False
    End Function

    Public Overridable Function LoadFile(ByVal FileName As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' 每个周期共用的部分：把设定的波特率和校验位用到已打开的串口上。
    ''' </summary>
    Public Overridable Sub Main_Cycle()
        ' Settings in _Parity and _BaudRate reach an already open port on the next cycle without
        ' reconnecting.
        If COM IsNot Nothing AndAlso COM.IsOpen Then
            If _Parity <> COM.Parity Then COM.Parity = _Parity
            If _BaudRate <> COM.BaudRate Then COM.BaudRate = _BaudRate
        End If
    End Sub
#End Region
End Class

''' <summary>
''' 曲线类型，顺序与 Mod_Curve 的 CurveType_C/TW/E 相同
''' </summary>
Public Enum CurveType
    温度 = 0
    压力 = 1
    液位 = 2
End Enum

''' <summary>
''' 曲线库中的一条曲线及其 XML 节点
''' </summary>
Public Structure CurveInfo
    ''' <summary>
    ''' CurveTypeNode is the group containing CurveNode, and frm_ModifyCurve relies on this to move
    ''' a curve between groups.
    ''' </summary>
    Public CurveTypeNode As System.Xml.XmlNode
    Public CurveNode As System.Xml.XmlNode
    Public CurveNameNode As System.Xml.XmlNode
    Public CurvePointNode As System.Xml.XmlNode
    Public PointXY() As Point
    ''' <summary>
    ''' frm_ModifyCurve compares this value with its type combo's index to detect a type change.
    ''' </summary>
    Public CurveType As CurveType
End Structure
