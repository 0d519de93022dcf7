' Reads and clears a device event log kept in Modbus holding registers, turning raw register words
' into display strings in this module's public arrays. ReadMoreEventlog_Big reads a two-register
' header at MoreEventAddr (record count, then read position), then the first four registers of
' each fixed-stride record. It decodes type, date and time, keeps each record's base address and
' reorders the array. ReadMoreEventlog_Small takes a record base address, such as the stored
' MoreEvent_SmallAddr, and reads the 60 sample blocks after that record's four header registers.
' ClearMoreEvent zeroes both header registers; ProgressBar moves from 20 to 95 in the big read and
' is set to 100 by the small read.
Imports NorleNix.Common
Module Mod_MoreEvent

    Public Event ReadMoreOverEvent_Big()
    Public Event Clear_MoreEvent()
    Public selectID As Integer
    Public MoreEventRecord_SmallAddr As UInt32
    ''' <summary>
    ''' Base register of the log header; records start two registers after it.
    ''' </summary>
    Public Const MoreEventAddr As UInt32 = 30000
    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    Public MoreEventRecord_Small() As _MoreEventRecord_Small
    ''' <summary>
    ''' Indexed by the low byte of a record's type word when its high byte is 0, so entry 3 gives
    ''' the fourth label; the three arrays must stay the same length and order.
    ''' </summary>
    Public MoreEvent_C() As String = New String() {"手动开机", "手动停机", "自动停机", _
                                                   "远程开机", "调度开机", "保留", _
                                                   "远程停机", "保留", "保留"}
    Public MoreEvent_TW() As String = New String() {"手動開機", "手動停機", "自動停機", _
                                                    "遠程開機", "調度開機", "保留", _
                                                    "遠程停機", "保留", "保留"}
    Public MoreEvent_E() As String = New String() {"Manual Start", "Manual Stop", "Auto Stop", _
                                                   "Remote Start", "Scheduled Run", "Reserved", _
                                                   "Remote Stop", "Reserved", "Reserved"}

    ''' <summary>
    ''' Labels in the same order as the eight fields of _MoreEventRecord_Small.
    ''' </summary>
    Public Display_Item_C() As String = New String() {"转速", "水温", "排气压力", _
                                                      "排气温度", "油压", "燃油位", _
                                                      "电池电压", "加载"}
    Public Display_Item_TW() As String = New String() {"轉速", "水溫", "排氣壓力", _
                                                       "排氣溫度", "油壓", "燃油位", _
                                                       "電池電壓", "加載"}
    Public Display_Item_E() As String = New String() {"Speed", "Temp.", "Discharge Pressure", _
                                                       "Discharge Temp", "Oil Press", "Fuel Level", _
                                                       "Battery", "Load"}

#Region "----- 事件结构 -----"
    Structure _MoreEventRecord_Big
        ''' <summary>事件类型</summary>
        Public EventType As String
        ''' <summary>事件日期</summary>
        Public EventDate As String
        ''' <summary>事件时间</summary>
        Public EventTime As String
        ''' <summary>小事件地址</summary>
        Public MoreEvent_SmallAddr As UInt32
    End Structure
    ''' <summary>
    ''' Holds one sample block as already formatted text, one field per register 0 to 7 of the
    ''' block.
    ''' </summary>
    Structure _MoreEventRecord_Small
        Public 转速 As String
        Public 水温 As String
        Public 排压 As String
        Public 排温 As String
        Public 油压 As String
        Public 燃油位 As String
        Public 电池 As String
        Public 加载 As String
    End Structure
    ''' <summary>
    ''' 总数 equals 4, the number of registers read per record in ReadMoreEventlog_Big.
    ''' </summary>
    Enum enum_MoreEventRecord_Big
        事件
        年月
        日时
        分秒
        总数
    End Enum
#End Region

#Region "----- 小事件结构 -----"
    ''' <summary>
    ''' 总数 equals 11, the register count of one sample block including the three reserved ones.
    ''' </summary>
    Enum enum_MoreEventRecord_Small
        转速
        水温
        排压
        排温
        油压
        燃油位
        电池
        加载
        保留1
        保留2
        保留3
        总数
    End Enum
#End Region

#Region "----- 读取大事件信息 -----"
    Public Function ReadMoreEventlog_Big() As Boolean
        Dim table As UInt16
        Dim entry As UInt16
        Dim value As UInt16
        ' Stride in registers between records: 4 header registers plus 60 sample blocks of 11
        ' registers gives 4 + 660 = 664.
        Dim BytesOfBigRecord As Integer = 664
        Try
            ProgressBar.Value = 20
            '先读事件总数
            If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, MoreEventAddr, _
                             2, 0, -1, 100) = False Then '不要过大
                Return False
            End If
            ProgressBar.Value = 40
            Dim total As Int16 = InData(0) '总数
            Dim loc_read As Int16 = InData(1) '读取位置
            If total = 0 Then
                ' An empty array rather than Nothing, so callers can rely on Length being 0.
                ReDim MoreEventRecord_Big(-1)
                Return True
            End If
            ReDim MoreEventRecord_Big(total - 1)
            For k As Int16 = 0 To total - 1
                ' Records follow the 2 header registers at a stride of 664 registers. Only the
                ' first 4 registers of each record are read here. Register addresses are 16 bits,
                ' so from record 53 on the address wraps past 65535.
                If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, (MoreEventAddr _
                                 + 2 + BytesOfBigRecord * k) And &HFFFF, 4, 0, -1, 100) = False Then
                    Return False
                End If
                ' Example with total 10 after record k = 4: 40 + 55 * 5 \ 10 = 40 + 27 = 67.
                ProgressBar.Value = 40 + 55 * (k + 1) \ total
                value = InData(0)
                ' High byte picks the label table, low byte the entry: a word of &H0103 gives
                ' table 1, entry 3 from the shutdown lists.
                table = value >> 8
                entry = value Mod 256
                Select Case table
                    Case 0
                        MoreEventRecord_Big(k).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, entry) ''事件
                    Case 1
                        MoreEventRecord_Big(k).EventType = GetDisplayStr(ShutDown_C_real, ShutDown_TW_real, ShutDown_E_real, entry)
                        ''停机
                    Case Else
                        ' Unknown tables get a single space.
                        MoreEventRecord_Big(k).EventType = " "
                End Select
                ' Low byte of word 1 is the two-digit year, its high byte the month, and the low
                ' byte of word 2 the day; Right keeps two digits, so a byte of 123 shows as "23".
                MoreEventRecord_Big(k).EventDate = "20" & Right(Format(InData(1) Mod 256, "00"), 2) & "-" & _
                    Right(Format(CUShort(InData(1) >> 8), "00"), 2) & "-" & Right(Format(InData(2) Mod 256, "00"), 2) '年月日        
                ' Hour is the high byte of word 2, minute and second the low and high bytes of
                ' word 3: &H1E0F in word 3 gives minute 15, second 30.
                MoreEventRecord_Big(k).EventTime = Format(CUShort(InData(2) >> 8), "00") & ":" & _
                                            Format(InData(3) Mod 256, "00") & ":" & _
                                            Format(CUShort(InData(3) >> 8), "00") '时分秒  
                ' Stored without the 16-bit mask; ReadMoreEventlog_Small applies the mask when it
                ' adds the 4-register offset.
                MoreEventRecord_Big(k).MoreEvent_SmallAddr = CUInt(MoreEventAddr + 2 + BytesOfBigRecord * k)
            Next
            ProgressBar.Value = 95
            ' Logs with under 5 records are always fully reversed, whatever the read position.
            If total < 5 Then
                Array.Reverse(MoreEventRecord_Big)
            Else
                If loc_read = 0 Then
                    Array.Reverse(MoreEventRecord_Big)
                Else
                    ' Reverses the two parts on either side of loc_read: with 8 records and
                    ' loc_read 3 the order becomes 2,1,0,7,6,5,4,3. A loc_read above total makes
                    ' Reverse throw, which the Catch turns into False.
                    Array.Reverse(MoreEventRecord_Big, 0, loc_read)
                    Array.Reverse(MoreEventRecord_Big, loc_read, total - loc_read)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' The event fires on success and failure alike, so handlers must not treat it as proof
            ' of a full read.
            RaiseEvent ReadMoreOverEvent_Big()  ' 发生异常时，如果不触发窗体的ReadOverEvent事件，
            ' 将导致窗体始终处于禁止状态，故在finally中触发。
        End Try
    End Function

#End Region

#Region "----- 读取小事件信息 -----"
    ''' <summary>
    ''' Overwrites MoreEventRecord_Small with exactly 60 entries on success; on a failed read the
    ''' previous array is left unchanged.
    ''' </summary>
    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean
        Dim regCount As Integer = enum_MoreEventRecord_Small.总数
        Dim i As Int16
        Try
            '可以一次性把这60条小事件都读进来！
            If Not (ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, (startAddr + 4) And &HFFFF, regCount * 60, 0, 0, 90)) Then
                Return False
            End If
            ReDim MoreEventRecord_Small(59)
            For i = 0 To 59
                ' Each block starts 11 words further on (block 2 starts at index 22); words 8 to
                ' 10 of a block are never read out.
                Dim j As Integer = i * regCount
                MoreEventRecord_Small(i).转速 = IIf(InData(j + 0) <> &HFFFF, InData(j + 0), 0)
                ' Water and exhaust temperature go through Cint16, while the other fields keep the
                ' raw word; &HFFFF always shows as 0.
                MoreEventRecord_Small(i).水温 = IIf(InData(j + 1) <> &HFFFF, Cint16(InData(j + 1)), 0)
                MoreEventRecord_Small(i).排压 = IIf(InData(j + 2) <> &HFFFF, InData(j + 2), 0)
                MoreEventRecord_Small(i).排温 = IIf(InData(j + 3) <> &HFFFF, Cint16(InData(j + 3)), 0)
                MoreEventRecord_Small(i).油压 = IIf(InData(j + 4) <> &HFFFF, InData(j + 4), 0)
                MoreEventRecord_Small(i).燃油位 = IIf(InData(j + 5) <> &HFFFF, InData(j + 5), 0)
                ' Battery is in tenths: a raw 245 becomes "24.5".
                MoreEventRecord_Small(i).电池 = Format(IIf(InData(j + 6) <> &HFFFF, InData(j + 6), 0) / 10, "0.0")   '无符号
                MoreEventRecord_Small(i).加载 = Format(IIf(InData(j + 7) <> &HFFFF, InData(j + 7), 0), "0")
                ' The values &H7FFF and &H7FFE are shown as 0 too; the other values keep the first pass.
                MoreEventRecord_Small(i).转速 = IIf(InData(j + 0) = &H7FFFS Or InData(j + 0) = &H7FFES, 0, MoreEventRecord_Small(i).转速)
                ' Val turns the text from the first pass back into a number so it can be
                ' reformatted with "0".
                MoreEventRecord_Small(i).水温 = Format(IIf(InData(j + 1) = &H7FFFS Or InData(j + 1) = &H7FFES, 0, Val(MoreEventRecord_Small(i).水温)), "0")
                MoreEventRecord_Small(i).排压 = IIf(InData(j + 2) = &H7FFFS Or InData(j + 2) = &H7FFES, 0, MoreEventRecord_Small(i).排压)
                MoreEventRecord_Small(i).排温 = Format(IIf(InData(j + 3) = &H7FFFS Or InData(j + 3) = &H7FFES, 0, Val(MoreEventRecord_Small(i).排温)), "0")
                MoreEventRecord_Small(i).油压 = IIf(InData(j + 4) = &H7FFFS Or InData(j + 4) = &H7FFES, 0, MoreEventRecord_Small(i).油压)
                MoreEventRecord_Small(i).燃油位 = IIf(InData(j + 5) = &H7FFFS Or InData(j + 5) = &H7FFES, 0, MoreEventRecord_Small(i).燃油位)
                MoreEventRecord_Small(i).电池 = Format(IIf(InData(j + 6) = &H7FFFS Or InData(j + 6) = &H7FFES, 0, Val(MoreEventRecord_Small(i).电池)), "0.0")
                MoreEventRecord_Small(i).加载 = Format(IIf(InData(j + 7) = &H7FFFS Or InData(j + 7) = &H7FFES, 0, Val(MoreEventRecord_Small(i).加载)), "0")
            Next i
            ProgressBar.Value = 100
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
    Public Function ClearMoreEvent() As Boolean
        ' Writes 0 to the count register and then to the read-position register, the same two
        ' words ReadMoreEventlog_Big reads first.
        If Not (ReadWriteData(0, Enum_Modbus_FunCode.WriteSingleHoldingRegister, MoreEventAddr, 0, 0, -1, 100)) Then
            Return False
        End If
        If Not (ReadWriteData(0, Enum_Modbus_FunCode.WriteSingleHoldingRegister, MoreEventAddr + 1, 0, 0, -1, 100)) Then
            Return False
        End If
        ' Raised only when both writes succeed; if either write fails the method returns False
        ' with no event.
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function
End Module
