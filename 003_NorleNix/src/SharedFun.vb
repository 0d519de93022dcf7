Option Strict Off
Option Explicit On

Public Class SharedFun

    ''' <summary>
    ''' 设定下拉框宽度
    ''' </summary>
    ''' <param name="Com"></param>
    ''' <remarks></remarks>
    Public Shared Sub SetCombobox_DroplistWidth(ByVal Com As ComboBox)
        Dim g As Graphics
        Dim fo As Font
        Dim q As Short
        Dim s As String
        Dim scrollBarWidth As Integer
        Dim max As Short
        ' The width starts from the current DropDownWidth, so it only ever grows.
        max = Com.DropDownWidth
        q = 0
        fo = Com.Font
        g = Com.CreateGraphics()
        ' The scroll-bar width is added only when there are more items than MaxDropDownItems,
        ' because only then is a scroll bar shown.
        scrollBarWidth = IIf(Com.Items.Count > Com.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0)
        Try
            For Each s In Com.Items
                If Not s Is Nothing Then
                    q = CShort(g.MeasureString(s.ToString.Trim, fo).Width + scrollBarWidth)
                    If max < q Then max = q
                End If
            Next
            Com.DropDownWidth = CInt(max)
        Catch ex As Exception
            ' On failure, the widest width measured so far is still applied.
            Com.DropDownWidth = CInt(max)
        End Try
        g.Dispose()
    End Sub


    ''' <summary>
    ''' 根据语言环境加载ComBox组件
    ''' </summary>
    ''' <param name="Combo"></param>
    ''' <param name="Str_C">中文</param>
    ''' <param name="Str_TW">繁体</param>
    ''' <param name="Str_E">英文</param>
    ''' <remarks></remarks>
    Public Shared Sub AddComboItem(ByRef Combo As ComboBox, ByVal Str_C() As String,
                            ByVal Str_TW() As String, ByVal Str_E() As String)
        Combo.Items.Clear()
        ' Any language other than the two Chinese ones falls back to the English texts.
        If Common.Language = Common._Language.简体中文 Then
            Combo.Items.AddRange(Str_C)
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Combo.Items.AddRange(Str_TW)
        Else
            Combo.Items.AddRange(Str_E)
        End If
    End Sub

    ''' <summary>
    ''' 获取监控数值
    ''' </summary>
    ''' <param name="monitorValue"></param>
    ''' <param name="Point">小数点 0:整数值 1:小数点后1位 2:小数点后2位</param>
    ''' <returns></returns>
    ''' <remarks>20160115</remarks>
    Public Shared Function GetMonitorValue(ByVal monitorValue As UInt16, Optional ByVal Point As Integer = -1) As String
        ' 32767 and 32766 are tested on the raw register before any sign conversion or scaling, so
        ' they always come back as "++++" or "####" and never as 3276.7 or similar.
        If monitorValue = 32767 Then
            Return "++++"
        ElseIf monitorValue = 32766 Then
            Return "####"
        Else
            If Point = 1 Then
                ' Cint16 reads the register as signed, so raw 65526 with Point 1 gives "-1.0".
                Return Format(SharedFun.Cint16(monitorValue) / 10, "0.0")
            ElseIf Point = 2 Then
                Return Format(SharedFun.Cint16(monitorValue) / 100, "0.00")
            Else
                ' Any other Point, including the default -1, gives the signed whole number.
                Return SharedFun.Cint16(monitorValue)
            End If
        End If
    End Function
    ''' <summary>
    ''' 获取温度值 摄氏度/华氏度
    ''' </summary>
    ''' <param name="TempValue"></param>
    ''' <param name="Flag"></param>
    ''' <returns></returns>
    ''' <remarks>20160115</remarks>
    Public Shared Function GetTempValue(ByVal TempValue As UInt16, Optional ByVal Flag As Byte = 0) As String
        If Flag = 1 Then
            Return SharedFun.GetMonitorValue(TempValue) & " °C"
        Else
            ' The marker texts are repeated in the °F slot instead of being converted.
            If SharedFun.GetMonitorValue(TempValue) = "++++" Or SharedFun.GetMonitorValue(TempValue) = "####" Then
                Return SharedFun.GetMonitorValue(TempValue) & "°C" & " , " & SharedFun.GetMonitorValue(TempValue) & "°F"
            Else
                ' Fahrenheit is computed from the unscaled signed register: 25 gives "77" (32 + 25
                ' × 1.8).
                Return SharedFun.GetMonitorValue(TempValue) & "°C" & " , " & Format((32 + SharedFun.Cint16(TempValue) * 1.8), "###") & "°F"
            End If
        End If
    End Function
    ''' <summary>
    ''' 获取压力值 kPa/bar/psi
    ''' </summary>
    ''' <param name="PressValue"></param>
    ''' <param name="Flag"></param>
    ''' <returns></returns>
    ''' <remarks>20160112</remarks>
    Public Shared Function GetPressValue(ByVal PressValue As UInt16, Optional ByVal Flag As Byte = 0, Optional ByVal ShortFlag As Boolean = False) As String
        If Flag = 1 Then
            Return SharedFun.GetMonitorValue(PressValue) & " kPa"
        Else
            If SharedFun.GetMonitorValue(PressValue) = "++++" Or SharedFun.GetMonitorValue(PressValue) = "####" Then
                Return SharedFun.GetMonitorValue(PressValue) & "kPa" & " , " & SharedFun.GetMonitorValue(PressValue) & " bar" & " , " & SharedFun.GetMonitorValue(PressValue) & " Psi"
            Else
                If ShortFlag = True Then
                    ' bar is kPa / 100 and psi is kPa × 0.145, both taken from the signed
                    ' register like kPa. 100 kPa gives "1.0 bar , 14.5 Psi" here and
                    ' "1.00 bar , 14.50 Psi" below.
                    Return SharedFun.GetMonitorValue(PressValue) & "kPa" & " , " & Format((SharedFun.Cint16(PressValue) / 100), "0.0") & " bar" & " , " & Format((SharedFun.Cint16(PressValue) * 0.145), "0.0") & " Psi"
                End If
                Return SharedFun.GetMonitorValue(PressValue) & "kPa" & " , " & Format((SharedFun.Cint16(PressValue) / 100), "0.00") & " bar" & " , " & Format((SharedFun.Cint16(PressValue) * 0.145), "0.00") & " Psi"
            End If
        End If
    End Function
    ''' <summary>
    ''' 获取油箱油位值 %
    ''' </summary>
    ''' <param name="LevelValue"></param>
    ''' <returns></returns>
    ''' <remarks>20160115</remarks>
    Public Shared Function GetLevelValue(ByVal LevelValue As UInt16) As String
        Return SharedFun.GetMonitorValue(LevelValue) & " %"
    End Function
    ''' <summary>
    ''' CInt16 无符号16位整数转有符号16位整数
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns>有符号16位整数</returns>
    ''' <remarks>20160106</remarks>
    Public Shared Function Cint16(ByVal Data As UInt16) As Int16
        If Data >= 32768 Then
            ' Two's-complement reading: 65535 gives -1, 32768 gives -32768.
            Return (Data - 65536)
        Else
            Return Data
        End If

    End Function
    ''' <summary>
    ''' Cuint16 有符号16位整数转无符号16位整数
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns></returns>
    ''' <remarks>20160107</remarks>
    Public Shared Function Cuint16(ByVal Data As Int16) As UInt16
        If Data < 0 Then
            Return (Data + 65536)
        Else
            Return Data
        End If

    End Function
    ''' <summary>
    ''' Cint32 无符号32位整数转有符号32位整数
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Cint32(ByVal Data As UInt32) As Int32
        If Data >= 2147483648 Then
            ' 4294967295 gives -1.
            Return (Data - 4294967296)
        Else
            Return Data
        End If

    End Function
    ''' <summary>
    ''' CUint32 有符号32位整数转无符号32位整数
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CUint32(ByVal Data As Int32) As UInt32
        If Data < 0 Then
            ' -1 gives 4294967295.
            Return (4294967296.0 + Data)
        Else
            Return Data
        End If

    End Function
    ''' <summary>
    '''  高16位og 低16位ol 转为 32位整形
    ''' </summary>
    ''' <param name="H16">高16位</param>
    ''' <param name="L16">低16位</param>
    ''' <returns></returns>
    ''' <remarks>20160623</remarks>
    Public Shared Function CU16toInt32(ByVal H16 As UInt16, ByVal L16 As UInt16, Optional ByVal OnlyValue As Boolean = False) As String
        ' Int32.MaxValue and 2147483646 are returned as "++++" and "####". OnlyValue = True skips
        ' this check and returns the plain number.
        If (CInt(H16) << 16) + L16 = Int32.MaxValue And OnlyValue = False Then
            Return "++++"
        ElseIf (CInt(H16) << 16) + L16 = 2147483646 And OnlyValue = False Then
            Return "####"
        Else
            ' H16 is shifted as a signed Int32, so a high word of &H8000 or more gives a negative
            ' result: &HFFFF with &HFFFF gives -1.
            Return (CInt(H16) << 16) + L16
        End If
    End Function
    ''' <summary>
    '''  高16位og 低16位ol 转为 32位无符号整形
    ''' </summary>
    ''' <param name="H16">高16位</param>
    ''' <param name="L16">低16位</param>
    ''' <returns></returns>
    ''' <remarks>20160926</remarks>
    Public Shared Function CU16toU32(ByVal H16 As UInt16, ByVal L16 As UInt16) As UInt32
        ' H16 = 1 with L16 = 2 gives 65538.
        Return (CUInt(H16) << 16) + L16
    End Function
    ''' <summary>
    ''' 获取语言文本
    ''' </summary>
    ''' <param name="Str_C">中文</param>
    ''' <param name="Str_TW">繁体</param>
    ''' <param name="Str_E">英文</param>
    ''' <returns></returns>
    ''' <remarks>20160111</remarks>
    Public Shared Function GetLanString(ByVal Index As UInt16, ByVal Str_C As String(), ByVal Str_TW As String(), ByVal Str_E As String()) As String
        Try
            If Common.Language = Common._Language.简体中文 Then
                Return Str_C(Index)
            ElseIf Common.Language = Common._Language.繁体中文 Then
                Return Str_TW(Index)
            Else
                Return Str_E(Index)
            End If
        Catch ex As Exception
            ' An index outside the selected array, or a Nothing array, yields "******" instead of
            ' an exception.
            Return "******"
        End Try
    End Function
    ''' <summary>
    ''' 判断某位(从右边开始计数)是0或者1
    '''  d1取值0-15
    ''' </summary>
    ''' <param name="D">取值全部Uint16类型</param>
    ''' <param name="d1"></param>
    ''' <returns></returns>
    ''' <remarks>20160323</remarks>
    Public Shared Function BitByteN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        ' VB masks a UInt16 shift count to 0–15, so d1 = 16 tests bit 0. D = 5 with d1 = 2 gives
        ' True.
        Return IIf(((D >> d1) And &H1) = 1, True, False)
    End Function
    Public Shared Function BitUshortN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        Return IIf(((D >> d1) And &H1) = 1, True, False)
    End Function
    ''' <summary>
    ''' 字节数组转十六进制字符串
    ''' </summary>
    ''' <param name="data">字节数组</param>
    ''' <returns>字符串</returns>
    ''' <remarks>20160328</remarks>
    Public Shared Function ByteArray2HexString(ByVal data As Byte()) As String
        Dim str As String = ""
        Dim byteStr As String = ""
        If Not data Is Nothing AndAlso data.Length > 0 Then
            For Each bytedata As Byte In data
                ' Hex drops leading zeros, so a single digit is padded to keep two digits per
                ' byte.
                byteStr = Hex(bytedata)
                If byteStr.Length = 1 Then
                    byteStr = "0" & byteStr
                End If
                ' Every byte, the first one too, is preceded by a space: {&H0A, &HFF} gives " 0A
                ' FF". Nothing or an empty array gives "".
                str += " " & byteStr
            Next
        End If
        Return str
    End Function
    ''' <summary>
    ''' 获取指定小数位数的数据
    ''' </summary>
    ''' <param name="SourceNum">需要转换的双精度型数据</param>
    ''' <param name="point">保留的小数点后位数 0-2</param>
    ''' <param name="Flag">进位或截取</param>
    ''' <returns>字符串</returns>
    ''' <remarks>20160405</remarks>
    Public Shared Function GetDoubleNum(ByVal SourceNum As Double, Optional ByVal point As Byte = 1, _
                                        Optional ByVal Flag As Add_Cut = Add_Cut.进位) As String
        Dim decimalNum As Decimal

        ' Each branch first cuts the value to the target precision with Fix on its Decimal value, so
        ' no digit is rounded up. Rounding up then adds one unit if anything was cut off. Point 0
        ' yields a whole number: 2.3 gives 3 when rounding up and "2.0" when truncating.
        If point = 0 Then
            '保留小数点后1位
            decimalNum = Fix(CDec(SourceNum))
            If Flag = Add_Cut.进位 Then
                Return IIf(CDec(SourceNum) - decimalNum > 0, decimalNum + 1, decimalNum)
            Else
                Return Format(decimalNum, "0.0")
            End If

        ElseIf point = 1 Then
            '保留小数点后1位
            decimalNum = Fix(CDec(SourceNum) * 10) / 10
            If Flag = Add_Cut.进位 Then
                ' 2.34 gives "2.4" when rounding up and "2.3" when truncating.
                Return IIf(CDec(SourceNum) - decimalNum > 0, Format(decimalNum + 0.1, "0.0"), Format(decimalNum, "0.0"))
            Else
                Return Format(decimalNum, "0.0")
            End If

        ElseIf point = 2 Then
            '保留小数点2位
            decimalNum = Fix(CDec(SourceNum) * 100) / 100
            If Flag = Add_Cut.进位 Then
                ' 1.234 gives "1.24" when rounding up and "1.23" when truncating.
                Return IIf(CDec(SourceNum) - decimalNum > 0, Format(decimalNum + 0.01, "0.00"), Format(decimalNum, "0.00"))
            Else
                Return Format(decimalNum, "0.00")
            End If
        End If
        ' A point above 2 returns the input unformatted.
        Return SourceNum
    End Function

    ''' <summary>
    ''' 显示时间(min)
    ''' </summary>
    ''' <param name="mins">时间(min)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayTime_min(ByVal mins As Integer) As String
        Dim Fmins, FHours, FDays As Integer
        If mins = 0 Then Return "0min"
        Fmins = mins Mod 60
        FHours = (mins \ 60) Mod 24
        ' 1500 gives "1d 1h ". Zero parts are left out and a trailing space remains. A negative
        ' input gives "", because Mod and \ keep the sign.
        FDays = mins \ 1440
        Dim s As String = ""
        If FDays > 0 Then s = CStr(FDays) + "d "
        If FHours > 0 Then s = s + CStr(FHours) + "h "
        If Fmins > 0 Then s = s + CStr(Fmins) + "min "
        Return s
    End Function
    ''' <summary>
    ''' 显示时间(s)
    ''' </summary>
    ''' <param name="secs">时间（s）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DisplayTime_sec(ByVal secs As Integer) As String
        Dim Fsecs, Fmins, FHours, FDays As Integer
        If secs = 0 Then Return "0s"
        Fsecs = secs Mod 60
        Fmins = (secs \ 60) Mod 60
        FHours = (secs \ 3600) Mod 24
        ' 90061 gives "1d 1h 1min 1s ".
        FDays = secs \ 86400
        Dim s As String = ""
        If FDays > 0 Then s = CStr(FDays) + "d "
        If FHours > 0 Then s = s + CStr(FHours) + "h "
        If Fmins > 0 Then s = s + CStr(Fmins) + "min "
        If Fsecs > 0 Then s = s + CStr(Fsecs) + "s "
        Return s
    End Function
    ''' <summary>
    ''' 进位 截取 枚举
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Add_Cut
        进位 = 0
        截取 = 1
    End Enum
End Class
