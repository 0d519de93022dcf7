Imports STDLLCOMMON = NorleNix.Common

''' <summary>
''' 本控制器共用的函数：Modbus 读写、密码检查、提示文本、事件记录。
''' </summary>
Module Common_ACC4100
    Public Enum ReadPWResult
        通讯失败
        密码错误
        密码正确
    End Enum

    ''' <summary>
    ''' 按当前语言取提示文本
    ''' </summary>
    Public Function Info(ByVal inftxt As ParaSet_ACC4100.info_Text) As String
        Return SharedFun.GetLanString(inftxt, ParaSet_ACC4100.info_Text_C, ParaSet_ACC4100.info_Text_TW, ParaSet_ACC4100.info_Text_E)
    End Function

    Public Sub AddComboItem(ByRef Combo As ComboBox, ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String)
        SharedFun.AddComboItem(Combo, Str_C, Str_TW, Str_E)
    End Sub

    Public Function ByteArray2HexString(ByVal data As Byte()) As String
        Return SharedFun.ByteArray2HexString(data)
    End Function

    Public Function GetDisplayStr(ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String, ByVal Index As UInt16) As String
        Return SharedFun.GetLanString(Index, Str_C, Str_TW, Str_E)
    End Function

    ''' <summary>
    ''' 按当前语言取三种文本之一
    ''' </summary>
    Public Function Lan(ByVal str_C As String, ByVal str_TW As String, ByVal str_E As String) As String
        Return GetDisplayStr({str_C}, {str_TW}, {str_E}, 0)
    End Function

    ''' <summary>
    ''' 把文本截到 MaxByte 个字节以内，字节数按 string_Conversion_A 计：ASCII 1 个，其它 2 个。
    ''' </summary>
    Public Sub ChkTxtMaxByte(ByVal txt As TextBox, ByVal MaxByte As Integer)
        Dim n As Integer = 0
        For K As Integer = 1 To Len(txt.Text)
            Dim LW As String = Mid$(txt.Text, K, 1)
            n += IIf(AscW(LW) >= 250 Or Asc(LW) < 0, 2, 1)
            If n > MaxByte Then
                txt.Text = Left(txt.Text, K - 1)
                txt.SelectionStart = txt.Text.Length
                Exit Sub
            End If
        Next
    End Sub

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
        ctrl.Image = IIf(SharedFun.BitByteN(D, n), My.Resources.Resources.Green_light, My.Resources.Resources.Green_Ulight)
    End Sub

    ''' <summary>
    ''' 接收超时定时器到时，结束 RWWords 与 ReadWriteData 的等待
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Define_ACC4100.Tmr_Rxd_Flag = True
    End Sub

    ''' <summary>
    ''' 读控制器密码(模块设置第 3 项)，与用户输入的密码比较。
    ''' </summary>
    Public Function ReadModulePassword() As ReadPWResult
        If Not ReadWriteData(STDLLCOMMON.ModAddr, 3, Mod_Enum_ACC4100.Addr_Config_Module + 3, 1, 0) Then Return ReadPWResult.通讯失败
        Define_ACC4100.ContrPassword = Define_ACC4100.InData(0)
        Dim typed As String = InputBox(Lan("密码设置", "密碼設置", "Password"), STDLLCOMMON.ModName)
        Define_ACC4100.SoftPassword = IIf(IsNumeric(typed) AndAlso Val(typed) >= 0 AndAlso Val(typed) <= 65535, Val(typed), 65535)
        If typed = "" OrElse Define_ACC4100.SoftPassword <> Define_ACC4100.ContrPassword Then
            MsgBox(Info(ParaSet_ACC4100.info_Text.密码错误或无权操作), MsgBoxStyle.Exclamation, STDLLCOMMON.ModName)
            Return ReadPWResult.密码错误
        End If
        Return ReadPWResult.密码正确
    End Function

    ''' <summary>
    ''' 一次 Modbus 请求(见 Common.ModbusRequest)，读到的数据放入 InData
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, ByVal NumOrValue As UInt16, ByVal x As Integer) As Boolean
        Return STDLLCOMMON.ModbusRequest(Addr, FunNum, StartAddr, NumOrValue, Define_ACC4100.InData)
    End Function

    ''' <summary>
    ''' 停机、警告、指示的显示表：复制 ParaSet 的表，用户标签代替默认名称。用户自定义的输入口 n
    ''' 在停机、警告表 63+n、指示表 31+n；维护 n 在停机、警告表 79+n、指示表 47+n；可编程传感器 k
    ''' 的开路、高、低报警在停机、警告表 36+4k 至 38+4k。
    ''' </summary>
    Public Sub InitUserCustomStringInArray()
        Dim tables()() As String = {ShutDown_C, ShutDown_TW, ShutDown_E, Warn_C, Warn_TW, Warn_E, Indicate_C, Indicate_TW, Indicate_E}
        Dim inputLabel() As String = {Monitor_string.开关量输入口1显示字符串, Monitor_string.开关量输入口2显示字符串, Monitor_string.开关量输入口3显示字符串, Monitor_string.开关量输入口4显示字符串, Monitor_string.开关量输入口5显示字符串}
        Dim maintainLabel() As String = {Monitor_string.维护1标签, Monitor_string.维护2标签, Monitor_string.维护3标签, Monitor_string.维护4标签, Monitor_string.维护5标签, Monitor_string.维护6标签, Monitor_string.维护7标签, Monitor_string.维护8标签, Monitor_string.维护9标签, Monitor_string.维护10标签}
        Dim sensorLabel() As String = {Monitor_string.传感器5字符串, Monitor_string.传感器6字符串, Monitor_string.传感器7字符串, Monitor_string.传感器8字符串}
        For t As Integer = 0 To 8
            tables(t) = tables(t).Clone
            Dim indicate As Boolean = t >= 6
            For n As Integer = 1 To 5
                If BigConfig_Input.ConfigList(15 * (n - 1)).ModValue = 0 AndAlso Trim(inputLabel(n - 1)) <> "" Then
                    tables(t)(IIf(indicate, 31, 63) + n) = inputLabel(n - 1)
                End If
            Next
            For n As Integer = 1 To 10
                If Trim(maintainLabel(n - 1)) <> "" Then tables(t)(IIf(indicate, 47, 79) + n) = maintainLabel(n - 1)
            Next
            If Not indicate Then
                For k As Integer = 1 To 4
                    If Trim(sensorLabel(k - 1)) <> "" Then
                        For i As Integer = 36 + 4 * k To 38 + 4 * k
                            For Each name As String In New String() {"可编程传感器" & k, "可编程" & k, "可編程傳感器" & k, "可編程" & k, "Flexible Sensor " & k}
                                tables(t)(i) = tables(t)(i).Replace(name, sensorLabel(k - 1))
                            Next
                        Next
                    End If
                Next
            End If
        Next
        ShutDown_C_real = tables(0)
        ShutDown_TW_real = tables(1)
        ShutDown_E_real = tables(2)
        Warn_C_real = tables(3)
        Warn_TW_real = tables(4)
        Warn_E_real = tables(5)
        Indicate_C_real = tables(6)
        Indicate_TW_real = tables(7)
        Indicate_E_real = tables(8)
    End Sub

    ''' <summary>
    ''' 读事件记录到 EventRecord，最新的在前。记录格式同 HEM4100EX 的 Mod_MoreEvent，只是没有快照：
    ''' EventAddr 为记录条数，EventAddr+1 为下一条的写入位置(环形)，第 k 条在 EventAddr+2+4k，
    ''' 共 4 个字：事件字(高字节 0 开停机事件、1 停机报警、2 警告，低字节为表中序号)、
    ''' 年|月&lt;&lt;8、日|时&lt;&lt;8、分|秒&lt;&lt;8。
    ''' </summary>
    Public Function ReadEventlog() As Boolean
        Dim addr As Byte = STDLLCOMMON.ModAddr
        STDLLCOMMON.ProgressBar.Value = 20
        If Not ReadWriteData(addr, 3, Define_ACC4100.EventAddr, 2, 0) Then Return False
        InitUserCustomStringInArray()
        Dim total As Integer = Define_ACC4100.InData(0)
        Dim loc_read As Integer = Define_ACC4100.InData(1)
        ReDim Define_ACC4100.EventRecord(total - 1)
        If total = 0 Then Return True
        STDLLCOMMON.ProgressBar.Value = 40
        If Not ReadWriteData(addr, 3, Define_ACC4100.EventAddr + 2, 4 * total, 0) Then Return False
        STDLLCOMMON.ProgressBar.Value = 80
        For k As Integer = 0 To total - 1
            Dim w() As UShort = Define_ACC4100.InData.Skip(4 * k).Take(4).ToArray()
            With Define_ACC4100.EventRecord(k)
                Select Case w(0) >> 8
                    Case 0
                        .EventType = Info(ParaSet_ACC4100.info_Text.开停机事件)
                        .EventItem = GetDisplayStr(StartEvent_C, StartEvent_TW, StartEvent_E, w(0) And &HFF)
                    Case 1
                        .EventType = Info(ParaSet_ACC4100.info_Text.停机报警事件)
                        .EventItem = GetDisplayStr(ShutDown_C_real, ShutDown_TW_real, ShutDown_E_real, w(0) And &HFF)
                    Case 2
                        .EventType = Trim(Info(ParaSet_ACC4100.info_Text.警告报警))
                        .EventItem = GetDisplayStr(Warn_C_real, Warn_TW_real, Warn_E_real, w(0) And &HFF)
                    Case Else
                        .EventType = " "
                        .EventItem = " "
                End Select
                .EventDate = "20" & Format(w(1) And &HFF, "00") & "-" & Format(w(1) >> 8, "00") & "-" & Format(w(2) And &HFF, "00")
                .EventTime = Format(w(2) >> 8, "00") & ":" & Format(w(3) And &HFF, "00") & ":" & Format(w(3) >> 8, "00")
                .EventValue = Hex(w(0)).PadLeft(4, "0"c)
            End With
        Next
        ' 环形记录：写入位置之前的为新记录
        If loc_read = 0 OrElse loc_read >= total Then
            Array.Reverse(Define_ACC4100.EventRecord)
        Else
            Array.Reverse(Define_ACC4100.EventRecord, 0, loc_read)
            Array.Reverse(Define_ACC4100.EventRecord, loc_read, total - loc_read)
        End If
        STDLLCOMMON.ProgressBar.Value = 100
        Return True
    End Function

    ''' <summary>
    ''' 清除事件记录：记录条数和写入位置写 0，成功后 EventRecord 为空
    ''' </summary>
    Public Function ClearEvent() As Boolean
        If Not (ReadWriteData(0, 6, Define_ACC4100.EventAddr, 0, 0) AndAlso ReadWriteData(0, 6, Define_ACC4100.EventAddr + 1, 0, 0)) Then Return False
        Define_ACC4100.EventRecord = Nothing
        Return True
    End Function
End Module
