Imports STDLLCOMMON = NorleNix.Common

''' <summary>
''' 本控制器共用的函数：Modbus 读写、密码检查、提示文本、开关量与指示灯图片。
''' </summary>
Module Common_HEM4100EX
    Public Enum ReadPWResult
        通讯失败
        密码错误
        密码正确
    End Enum

    Public Enum Enum_Modbus_FunCode As Byte
        ReadHoldingRegisters = 3
        WriteSingleHoldingRegister = 6
    End Enum

    ''' <summary>
    ''' 按当前语言取提示文本
    ''' </summary>
    Public Function Info(ByVal inftxt As ParaSet_HEM4100EX.info_Text) As String
        Return SharedFun.GetLanString(inftxt, ParaSet_HEM4100EX.info_Text_C, ParaSet_HEM4100EX.info_Text_TW, ParaSet_HEM4100EX.info_Text_E)
    End Function

    Public Function ByteArray2HexString(ByVal data As Byte()) As String
        Return SharedFun.ByteArray2HexString(data)
    End Function

    Public Function GetDisplayStr(ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String, ByVal Index As UInt16) As String
        Return SharedFun.GetLanString(Index, Str_C, Str_TW, Str_E)
    End Function

    ''' <summary>
    ''' 一次 Modbus 请求(见 Common.ModbusRequest)，读到的数据放入 InData；
    ''' startProgressBar 到 endProgressBar 为分几次读时进度条的范围，-1 为不显示。
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt32, ByVal NumOrValue As UInt16, ByVal x As Integer,
                                  Optional ByVal startProgressBar As Integer = -1, Optional ByVal endProgressBar As Integer = -1) As Boolean
        Return STDLLCOMMON.ModbusRequest(Addr, FunNum, StartAddr, NumOrValue, Define_HEM4100EX.InData, startProgressBar, endProgressBar)
    End Function

    ''' <summary>
    ''' 读控制器密码(模块设置第 3 项)，与用户输入的密码比较。
    ''' </summary>
    Public Function ReadModulePassword() As ReadPWResult
        If Not ReadWriteData(STDLLCOMMON.ModAddr, 3, Mod_Enum_HEM4100EX.Addr_Config_Module + 3, 1, 0) Then Return ReadPWResult.通讯失败
        Define_HEM4100EX.ContrPassword = Define_HEM4100EX.InData(0)
        Dim typed As String = InputBox(GetDisplayStr({"密码设置"}, {"密碼設置"}, {"Password"}, 0), STDLLCOMMON.ModName)
        Define_HEM4100EX.SoftPassword = IIf(IsNumeric(typed) AndAlso Val(typed) >= 0 AndAlso Val(typed) <= 65535, Val(typed), 65535)
        If typed = "" OrElse Define_HEM4100EX.SoftPassword <> Define_HEM4100EX.ContrPassword Then
            MsgBox(Info(ParaSet_HEM4100EX.info_Text.密码错误或无权操作), MsgBoxStyle.Exclamation, STDLLCOMMON.ModName)
            Return ReadPWResult.密码错误
        End If
        Return ReadPWResult.密码正确
    End Function

    ''' <summary>
    ''' 开关量图片：位为 1 显示闭合，为 0 显示断开
    ''' </summary>
    Public Sub DigitalDisplayN(ByVal ctrl As PictureBox, ByVal D As UInt16, ByVal n As Integer)
        ctrl.Image = IIf(SharedFun.BitByteN(D, n), My.Resources.Resources.开关_合, My.Resources.Resources.开关_断)
    End Sub

    ''' <summary>
    ''' 指示灯图片：位为 1 点亮，为 0 熄灭
    ''' </summary>
    Public Sub LedDisplayN1(ByVal ctrl As PictureBox, ByVal D As UInt16, ByVal n As Integer)
        ctrl.Image = IIf(SharedFun.BitByteN(D, n), My.Resources.Resources.LED亮, My.Resources.Resources.Green_Ulight)
    End Sub

    ''' <summary>
    ''' 接收超时定时器到时，结束 RWWords 的等待
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Define_HEM4100EX.Tmr_Rxd_Flag = True
    End Sub

    ''' <summary>
    ''' 上传用户开机画面 PicDefine.PicData(8 页 × 132 列，按页依次)到闪存 &amp;H803F000：字库区
    ''' (&amp;H803C800-&amp;H803E7FF)与其他字库区(&amp;H803E800 起 2 KB)之后的一个 2 KB 扇区。
    ''' 与字库相同，先擦除(功能码 9，长度 0 后 1)，再写入(功能码 10)，最后结束(功能码 9，长度 2)。
    ''' </summary>
    Public Function WritePicture(ByVal startProgressBar As Integer, ByVal endProgressBar As Integer) As Boolean
        Const PictureAddr As ULong = &H803F000
        Dim bytes As New System.Text.StringBuilder
        For page As Integer = 0 To 7
            For col As Integer = 0 To 131
                bytes.Append(Hex(NorleNix.PicDefine.PicData(page, col)).PadLeft(2, "0"c))
            Next
        Next
        Return ReadWriteZiKu(STDLLCOMMON.ModAddr, 9, PictureAddr, 0) AndAlso ReadWriteZiKu(STDLLCOMMON.ModAddr, 9, PictureAddr, 1) AndAlso
            ReadWriteZiKu(STDLLCOMMON.ModAddr, 10, PictureAddr, bytes.Length, bytes.ToString, startProgressBar, endProgressBar) AndAlso
            ReadWriteZiKu(STDLLCOMMON.ModAddr, 9, PictureAddr, 2)
    End Function
End Module
