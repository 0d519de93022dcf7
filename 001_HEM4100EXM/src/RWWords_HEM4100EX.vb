' Converts sensor name strings to and from the ten 16-bit registers per sensor held in
' BigConfig_Sensor. It also keeps the ZK character tables, whose positions give wide characters
' their two-byte codes. Set_Config_string_Position sends text toward the device: WriteZiKu first
' adds new characters to the tables, then string_Conversion_A packs the string.
' string_Conversion_B reverses that packing with the same table order, so both sides need the same
' table contents. WriteFlashZK, WriteUcode and WriteFlashString send the glyphs from GetZiku, the
' Unicode values and the menu codes, each through ReadWriteZiKu, which splits a hex string into
' CRC-checked frames over USB reports or the serial port. Under Option Compare Text, every InStr
' lookup here compares characters as text, not as binary.
Option Compare Text
Imports NorleNix.Common
Imports System.IO
Imports System.Text
Module RWWords_HEM4100EX

    ''' <summary>
    ''' Decodes the six sensor strings. Each block is ten registers, and blocks start 43 registers
    ''' apart (33, 76, up to 248). fromIndata reads the IndataValue copies that string_Conversion_A
    ''' writes instead of the ModValue copies.
    ''' </summary>
    Public Sub Get_Config_string(Optional ByVal fromIndata As Boolean = False)
        Config_string.传感器1字符串 = string_Conversion_B(BigConfig_Sensor, 33, fromIndata)
        Config_string.传感器2字符串 = string_Conversion_B(BigConfig_Sensor, 76, fromIndata)
        Config_string.传感器3字符串 = string_Conversion_B(BigConfig_Sensor, 119, fromIndata)
        Config_string.传感器4字符串 = string_Conversion_B(BigConfig_Sensor, 162, fromIndata)
        Config_string.传感器5字符串 = string_Conversion_B(BigConfig_Sensor, 205, fromIndata)
        Config_string.传感器6字符串 = string_Conversion_B(BigConfig_Sensor, 248, fromIndata)
    End Sub

    ''' <summary>
    ''' Same decoding as Get_Config_string, but only for the first five blocks and always from
    ''' ModValue.
    ''' </summary>
    Public Sub Get_Monitor_string()
        Monitor_string.传感器1字符串 = string_Conversion_B(BigConfig_Sensor, 33, False)
        Monitor_string.传感器2字符串 = string_Conversion_B(BigConfig_Sensor, 76, False)
        Monitor_string.传感器3字符串 = string_Conversion_B(BigConfig_Sensor, 119, False)
        Monitor_string.传感器4字符串 = string_Conversion_B(BigConfig_Sensor, 162, False)
        Monitor_string.传感器5字符串 = string_Conversion_B(BigConfig_Sensor, 205, False)
    End Sub

    ''' <summary>
    ''' Rebuilds a string from the ten registers starting at N, two bytes per register, with the
    ''' first character in the low byte. A byte of 250 or more starts a wide character: its index is
    ''' (byte - 250) * 256 plus the following byte, looked up across StrWord, OtherStrWord and
    ''' LabelStrWord in that order. A plain byte goes through Chr.
    ''' </summary>
    Public Function string_Conversion_B(ByVal RWcon As BigConfig, ByVal N As Short, Optional ByVal FromIndataValue As Boolean = False) As String
        Dim i As Byte
        Dim Word As UShort
        Dim Prefix As UShort
        Dim TmpStr As String
        Dim Value As UShort
        TmpStr = ""
        i = 0
        Do
            If FromIndataValue Then
                Value = RWcon.ConfigList(N + i).IndataValue
            Else
                Value = RWcon.ConfigList(N + i).ModValue
            End If
            ' Swaps the two bytes so the first character sits in the high byte. For example, Value
            ' &H4241 gives Word &H4142, which reads as "A" then "B".
            Word = (Value And &HFF) * 256 + (Value >> 8)
            If Prefix = 0 Then
                ' 64000 is &HFA00, so this tests whether the first byte is 250 or more, which puts
                ' the whole wide character in this register. Example: Value &H03FA gives Word
                ' &HFA03 and index 3, the fourth character of StrWord.
                If Word >= 64000 Then
                    Value = ((Word >> 8) - 250) * 256 + (Word And &HFF)
                    ' An index past all three tables is shown as two spaces.
                    If Value >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) + Len(ZK.LabelStrWord) Then
                        TmpStr &= "  "
                    ElseIf Value >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                        Value = Value - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                        TmpStr &= Mid(ZK.LabelStrWord, Value + 1, 1)
                    ElseIf Value >= Len(ZK.StrWord) Then
                        Value = Value - Len(ZK.StrWord)
                        TmpStr &= Mid(ZK.OtherStrWord, Value + 1, 1)
                    Else
                        TmpStr &= Mid(ZK.StrWord, Value + 1, 1)
                    End If
                Else
                    TmpStr &= Chr(Word >> 8)
                    ' A second byte of 250 or more is a lead byte. It is held in Prefix, and the
                    ' first byte of the next register supplies its trailing byte.
                    If (Word And &HFF) >= 250 Then
                        Prefix = Word And &HFF
                    Else
                        TmpStr &= Chr(Word And &HFF)
                        Prefix = 0
                    End If
                End If
            Else
                ' Completes a wide character split across two registers: the held lead byte gives
                ' the high part and this register's first byte the low part. Here an index past
                ' LabelStrWord makes Mid return an empty string.
                Value = (Prefix - 250) * 256 + (Word >> 8)
                If Value >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                    Value = Value - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                    TmpStr &= Mid(ZK.LabelStrWord, Value + 1, 1)
                ElseIf Value >= Len(ZK.StrWord) Then
                    Value = Value - Len(ZK.StrWord)
                    TmpStr &= Mid(ZK.OtherStrWord, Value + 1, 1)
                Else
                    TmpStr &= Mid(ZK.StrWord, Value + 1, 1)
                End If
                If (Word And &HFF) >= 250 Then
                    Prefix = Word And &HFF
                Else
                    TmpStr &= Chr(Word And &HFF)
                    Prefix = 0
                End If
            End If
            i += 1
        Loop Until i > 9
        ' Prefix is a local that starts at 0 on each call, so a lead byte left in the last
        ' register adds nothing. Trim removes the padding spaces.
        string_Conversion_B = Trim(TmpStr)
    End Function

    ''' <summary>
    ''' For each of the six sensor blocks, adds the string's new wide characters to the tables as
    ''' label characters before packing it. string_Conversion_A can only find a character's code
    ''' once the character is in a table, and writes one it cannot find as two spaces.
    ''' </summary>
    Public Sub Set_Config_string_Position()
        ZK.ByteNum = ""
        WriteZiKu(Config_string.传感器1字符串, True)
        string_Conversion_A(Config_string.传感器1字符串, BigConfig_Sensor, 33)
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, BigConfig_Sensor, 76)
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, BigConfig_Sensor, 119)
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, BigConfig_Sensor, 162)
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, BigConfig_Sensor, 205)
        WriteZiKu(Config_string.传感器6字符串, True)
        string_Conversion_A(Config_string.传感器6字符串, BigConfig_Sensor, 248)
    End Sub

    ''' <summary>
    ''' Walks DataGridstr as 22 byte cells, padding with spaces past its end. A new wide character
    ''' goes into OtherStrWord, or into LabelStrWord when LabelStr is set; its four-digit Unicode
    ''' hex goes into the matching Ucode string, and the character is recorded in ByteNum, counted,
    ''' and WriteChinese is set. Unless LabelStr is set, each cell's code is also appended to
    ''' ZK.MenuString.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim Pos As Integer = 1
        Dim Count As Integer = 1
        Do
            Dim Ch As String
            If Len(DataGridstr) < Pos Then
                Ch = " "
            Else
                Ch = Mid(DataGridstr, Pos, 1)
                Pos += 1
            End If
            ' A character counts as wide when Asc is negative or AscW is 128 or more. Only those
            ' with AscW 247 or more, and Asc other than 128, take two cells and can join a table.
            If Asc(Ch) < 0 Or AscW(Ch) >= 128 Then
                If Asc(Ch) <> 128 And AscW(Ch) >= 247 Then
                    ' Count is 22 only in the last cell, which has no room for the second byte, so
                    ' the character becomes a space.
                    If Count = 22 Then
                        Ch = " "
                    End If
                    Count += 1
                    ' Once the four tables together pass 681 characters the whole call ends here,
                    ' so the remaining cells add nothing to MenuString.
                    If Len(ZK.StrWord) + Len(ZK.OtherStrWord) + Len(ZK.OtherStrAsc) + Len(ZK.LabelStrWord) > 681 Then
                        Exit Sub
                    End If
                    If Ch <> " " And InStr(ZK.StrWord, Ch) = 0 And InStr(ZK.OtherStrWord, Ch) = 0 And InStr(ZK.OtherStrAsc, Ch) = 0 And InStr(ZK.LabelStrWord, Ch) = 0 Then
                        If Not LabelStr Then
                            ZK.OtherStrWord &= Ch
                            ' Adding 65536 forces five hex digits, and Mid keeps the last four,
                            ' zero-padded: AscW &H5A3 gives "105A3", stored as "05A3".
                            ZK.OtherStrWordUcode &= Mid(Hex(AscW(Ch) + 65536), 2, 4)
                            ZK.ByteNum &= Ch
                            ZK.ZK_Num_OHZ += 1
                        ElseIf InStr(ZK.LabelStrWord, Ch) = 0 Then
                            ZK.LabelStrWord &= Ch
                            ZK.LabelStrWordUcode &= Mid(Hex(AscW(Ch) + 65536), 2, 4)
                            ZK.ByteNum &= Ch
                            ZK.ZK_Num_Label += 1
                        End If
                        ZK.WriteChinese = True
                    End If
                End If
            End If
            ' Codes from 64000 (&HFA00) upward number the tables in the order StrWord,
            ' OtherStrWord, OtherStrAsc, LabelStrWord, using each 1-based InStr position minus
            ' one. For example, the third StrWord character gives 64002, written "FA02". Other
            ' characters give Hex(Asc), so entries are two or four hex digits.
            If Not LabelStr Then
                If InStr(ZK.StrWord, Ch) > 0 Then
                    ZK.MenuString &= Hex(InStr(ZK.StrWord, Ch) + 64000 - 1)
                ElseIf InStr(ZK.OtherStrWord, Ch) > 0 Then
                    ZK.MenuString &= Hex(InStr(ZK.OtherStrWord, Ch) + 64000 + Len(ZK.StrWord) - 1)
                ElseIf InStr(ZK.OtherStrAsc, Ch) > 0 Then
                    ZK.MenuString &= Hex(InStr(ZK.OtherStrAsc, Ch) + 64000 + Len(ZK.StrWord) + Len(ZK.OtherStrWord) - 1)
                ElseIf InStr(ZK.LabelStrWord, Ch) > 0 Then
                    ZK.MenuString &= Hex(InStr(ZK.LabelStrWord, Ch) + 64000 + Len(ZK.StrWord) + Len(ZK.OtherStrWord) + Len(ZK.OtherStrAsc) - 1)
                Else
                    ZK.MenuString &= Hex(Asc(Ch))
                End If
            End If
            Count += 1
        Loop Until Count > 22
    End Sub

    ''' <summary>
    ''' Packs inString into the ten IndataValue registers starting at N, low byte first, as the
    ''' inverse of string_Conversion_B. A wide character found in StrWord, OtherStrWord or
    ''' LabelStrWord becomes the byte pair 250 + index \ 256 and index Mod 256, with a zero-based
    ''' index. One found in no table becomes two spaces, and any other character is the single byte
    ''' Asc(Ch).
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByVal RWcon As BigConfig, ByVal N As UShort)
        Dim WideCount As Short
        Dim i, j As Short
        Dim Ch As String
        Dim WordIndex As UShort
        ' 511 cannot be a byte value, so it marks an empty slot. ByteL is the pending low byte of
        ' the current register, ByteH its high byte, and ByteNext a trailing byte waiting for the
        ' following register.
        Dim ByteL As UShort = 511
        Dim ByteH As UShort = 511
        Dim ByteNext As UShort = 511
        ' Always yields exactly 20 characters, truncating or padding with spaces.
        inString = Mid(inString & "                     ", 1, 20)
        If Len(inString) > 0 Then
            For i = 1 To Len(inString)
                Ch = Mid(inString, i, 1)
                If AscW(Ch) >= 250 Or Asc(Ch) < 0 Then
                    WideCount += 1
                    ByteH = InStr(ZK.StrWord, Ch)
                    If ByteH = 0 Then
                        ByteH = InStr(ZK.OtherStrWord, Ch) + Len(ZK.StrWord)
                        If ByteH = Len(ZK.StrWord) Then
                            ByteH = InStr(ZK.LabelStrWord, Ch) + Len(ZK.StrWord) + Len(ZK.OtherStrWord)
                            If ByteH = Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                                ByteH = 0
                            End If
                        End If
                    End If
                    If ByteH = 0 Then
                        ByteH = 32
                        ByteNext = 32
                    Else
                        ' Example: 1-based index 300 becomes 299, giving ByteNext 43 and ByteH
                        ' 251. string_Conversion_B reads (251-250)*256+43 = 299 back.
                        ByteH = ByteH - 1
                        ByteNext = ByteH Mod 256
                        ByteH = 250 + ByteH \ 256
                    End If
                Else
                    ByteH = Asc(Ch)
                    ByteNext = 511
                End If
                ' With no pending low byte, the character's first byte takes the low slot and its
                ' second byte, if any, moves up. A wide character that starts a register therefore
                ' fills it alone.
                If ByteL = 511 Then
                    ByteL = ByteH
                    ByteH = ByteNext
                    ByteNext = 511
                End If
                ' A register is complete once its high byte is set. Example: "AB" gives 66*256+65
                ' = &H4241.
                If ByteH <> 511 Then
                    ' In the last register, a wide character whose trailing byte would fall beyond
                    ' it is replaced by a space.
                    If WordIndex = 9 AndAlso ByteH >= 250 AndAlso ByteNext <> 511 Then
                        ByteH = 32
                    End If
                    RWcon.ConfigList(N + WordIndex).IndataValue = (ByteH << 8) + ByteL
                    ' Writing register 9 ends the call, so at most ten registers are written.
                    If WordIndex >= 9 Then
                        Exit Sub
                    End If
                    ByteL = ByteNext
                    ByteH = 511
                    ByteNext = 511
                    WordIndex += 1
                End If
            Next
            If ByteL = 511 Then
                ByteL = 32
            End If
            ByteH = 32
            ByteNext = 32
            For j = i + WideCount To 20
                If (j + WideCount - 1) Mod 2 = 1 Then
                    RWcon.ConfigList(N + WordIndex).IndataValue = (ByteH << 8) + ByteL
                    WordIndex += 1
                    ByteL = 32
                End If
            Next
        Else
            i = 0
            Do
                RWcon.ConfigList(N + i).IndataValue = 8224
                i += 1
            Loop Until i > 9
        End If
    End Sub

    '******字库操作
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal DataLeng As UShort, Optional ByVal ByteNum As String = "0", Optional startProgressBar As Integer = -1, Optional endProgressBar As Integer = -1) As Boolean
        ' DataLeng and DataPointer count hex characters of ByteNum, two per byte. Each frame
        ' carries FrameLength characters: 104 (52 bytes) over USB, 52 (26 bytes) over serial.
        Dim i, DataNum, DataPointer As UShort
        Dim FrameLength As UShort
        Dim ErrFlag As Boolean
        Dim ProgressNum As Short
        Dim DataByte() As Byte

        ' Sends the data in frames and waits for a fixed-length reply after each one, returning
        ' True only when every frame is answered. A runtime error, a failed send, a missing reply
        ' or Com_Err set before a frame jumps to LocalErr with ErrFlag still False. LocalErr then
        ' sets ComData_Err and returns False. Com_Hold stays True for the whole transfer.
        debugPrint("#######" & "字库操作")
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") &
                       "ReadWriteZiKu" & "功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & DataLeng & "内容" & ByteNum)
        ReDim DataByte(0)
        DataPointer = 0
        On Error GoTo LocalErr
        Com_Hold = True
        If ComStyle = _ComType.SelectUSB Then
            FrameLength = 104
        Else
            FrameLength = 52
        End If

        If startProgressBar <> -1 Then
            ' ProgressNum is the frame count. For example, DataLeng 300 over USB gives
            ' Ceiling(300/104) = 3.
            ProgressNum = IIf(DataLeng <= FrameLength, 1, Math.Ceiling(DataLeng / FrameLength))
        End If

        Do
            If ComStyle = _ComType.SelectUSB Then
                ' Over USB, the address byte is replaced by a new sequence number for each frame,
                ' running 1 to 255 and wrapping back to 1.
                If YzCode = &HFF Then
                    YzCode = 0
                End If
                YzCode += 1
                Addr = YzCode
            End If
            If DataLeng > FrameLength Then
                DataNum = FrameLength
            Else
                DataNum = DataLeng
            End If
            ErrFlag = False

            If Com_Err = True Then GoTo LocalErr
            ' Function 9 frame, 10 bytes: address, function, the 32-bit StartAddr high byte first,
            ' the 16-bit DataNum, then the CRC low byte first. CRCH and CRCL are preset to &HFF
            ' before Calc_CRC runs over bytes 0 to 7.
            If FunNum = 9 Then
                ReDim DataByte(9)
                DataByte(0) = Addr
                DataByte(1) = FunNum
                DataByte(2) = StartAddr >> 24
                DataByte(3) = (StartAddr >> 16) And &HFF
                DataByte(4) = (StartAddr >> 8) And &HFF
                DataByte(5) = StartAddr And &HFF
                DataByte(6) = DataNum >> 8
                DataByte(7) = DataNum And &HFF
                CRCH = &HFF
                CRCL = &HFF
                i = 0
                Do
                    Calc_CRC(DataByte(i))
                    i += 1
                Loop Until i > 7
                DataByte(8) = CRCL
                DataByte(9) = CRCH
            ElseIf FunNum = 10 Then
                ' Function 10 frame: address, function, the 32-bit target address moved on by the
                ' bytes already sent (DataPointer counts hex characters, hence the halving), a
                ' byte count, the data bytes, then the CRC. A full 104-character USB frame carries
                ' 52 data bytes, so the array runs 0 to 60 with the CRC at 59 and 60.
                ReDim DataByte(7 + DataNum / 2 + 1) '最后一位未抛弃
                DataByte(0) = Addr
                DataByte(1) = FunNum
                DataByte(2) = Fix(StartAddr + DataPointer / 2) >> 24
                DataByte(3) = Fix(StartAddr + DataPointer / 2) >> 16 And &HFF
                DataByte(4) = Fix(StartAddr + DataPointer / 2) >> 8 And &HFF
                DataByte(5) = Fix(StartAddr + DataPointer / 2) And &HFF
                DataByte(6) = Fix(DataNum / 2)
                If DataNum = 0 Then
                    DataByte(7) = CByte("&h" & ByteNum.Substring(2 * DataPointer, 2))
                Else
                    If DataNum / 2 >= 1 Then
                        For i = 0 To DataNum / 2 - 1
                            ' Substring counts hex characters, so data byte i comes from
                            ' characters 2*i + DataPointer and the one after it in ByteNum.
                            DataByte(7 + i) = CByte("&h" & ByteNum.Substring(2 * i + DataPointer, 2))
                        Next
                    End If
                End If

                CRCH = &HFF
                CRCL = &HFF
                For i = 0 To 6 + DataNum / 2
                    Calc_CRC(DataByte(i))
                Next
                DataByte(7 + CInt(DataNum / 2)) = CRCL
                DataByte(8 + CInt(DataNum / 2)) = CRCH
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") &
                       "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") & "发送数据" & vbTab & ByteArray2HexString(DataByte))

            If ComStyle = _ComType.SelectUSB Then
                If WriteReport(DataByte) = 0 Then
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") &
                       "ReadWriteZiKuUSB" & "发送数据失败")
                    GoTo LocalErr
                End If
            Else
                ' Both buffers are emptied before writing, so only the reply to this frame is
                ' counted below.
                COM.WriteTimeout = 2000
                COM.ReadTimeout = 2000
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(DataByte, 0, DataByte.Length)
            End If

            '---------接受数据 
            ReDim DataByte(9)
            ' The expected reply is 10 bytes after function 9 and 9 bytes after function 10.
            If FunNum = 10 Then
                ReDim DataByte(8)
            End If
            If (ComStyle = _ComType.SelectUSB) Then
                ' The loop ends when ReadReport fills DataByte or Tmr_Rxd_Flag turns True.
                ' DoEvents keeps window messages running, so the timer can be handled while
                ' polling. The wait is 300 ms over USB and 1000 ms over serial.
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 300
                Tmr_Rxd.Enabled = True
                Do Until Tmr_Rxd_Flag
                    If ReadReport(DataByte) Then Exit Do
                    If Tmr_Rxd_Flag Then Exit Do
                    System.Windows.Forms.Application.DoEvents()
                Loop
                Tmr_Rxd.Enabled = False
                If Tmr_Rxd_Flag Then GoTo LocalErr
            Else
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 1000
                Tmr_Rxd.Enabled = True
                Do Until Tmr_Rxd_Flag
                    ' Waits for exactly the expected byte count; any other count at timeout is a
                    ' failure.
                    If COM.BytesToRead = DataByte.Length Then Exit Do
                    System.Windows.Forms.Application.DoEvents()
                Loop
                Tmr_Rxd.Enabled = False
                If COM.BytesToRead = DataByte.Length Then
                    COM.Read(DataByte, 0, DataByte.Length)
                    COM.DiscardInBuffer()
                Else
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") &
                   "数据失败Com口没有回数据")
                    GoTo LocalErr
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") &
               "ReadWriteZiKu" & "收到数据" & vbTab & ByteArray2HexString(DataByte))
            End If

            If startProgressBar <> -1 Then
                ' DataPointer \ FrameLength is the zero-based frame index. Example: start 0, end
                ' 90 and three frames show 30, 60, then 90.
                ProgressBar.Value = startProgressBar + Math.Floor(((DataPointer \ FrameLength) + 1) * (endProgressBar - startProgressBar) / ProgressNum)
            End If
            ' Moves DataPointer on and shrinks DataLeng by one frame. The last, shorter frame ends
            ' the loop.
            If DataLeng > FrameLength Then
                DataPointer = DataPointer + FrameLength
                DataLeng = DataLeng - FrameLength
            Else
                Exit Do
            End If
        Loop
        ' Reached only after every frame has been answered.
        ErrFlag = True
LocalErr:
        If ErrFlag = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        ReadWriteZiKu = ErrFlag
    End Function


    ''' <summary>
    ''' Sends function 9 twice, with length 0 then 1, at each of four 2048-unit steps from
    ''' ZK.Chinese_Addr (K = 0 to 3). The first failure sets WorkNum to 0 and leaves before the
    ''' progress bar is shown.
    ''' </summary>
    Public Sub ClrFlashZK()
        Dim K As Int32
        Const MaxK As Byte = &H3
        K = 0
        Do Until K > MaxK
            '*****清除1020字库
            If ReadWriteZiKu(ModAddr, &H9, ZK.Chinese_Addr + (2048 * K), 0) = False Then
                WorkNum = 0
                Exit Sub
            End If
            If ReadWriteZiKu(ModAddr, &H9, ZK.Chinese_Addr + (2048 * K), 1) = False Then
                WorkNum = 0
                Exit Sub
            End If
            K += 1
        Loop
        ProgressBar.Visible = True
        ProgressBar.Value = 5
    End Sub

    ''' <summary>
    ''' With WriteChinese set, builds ByteNum from one 48-hex-character glyph per character of
    ''' StrWord, OtherStrWord and LabelStrWord, in the index order string_Conversion_A and B use. It
    ''' writes this at Chinese_Addr with function 10, then sends function 9 with length 2. Three
    ''' characters give 144 hex characters (72 bytes), sent over USB as frames of 104 and 40. With
    ''' only WriteOther set, ByteNum as already built goes to Other_Addr.
    ''' </summary>
    Public Sub WriteFlashZK(Optional startProgressBar As Integer = -1, Optional endProgressBar As Integer = -1)
        Dim i As UShort

        If ZK.WriteChinese Then
            ZK.ByteNum = ""
            For i = 1 To Len(ZK.StrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
            Next
            For i = 1 To Len(ZK.OtherStrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.OtherStrWord, i, 1)))
            Next
            For i = 1 To Len(ZK.LabelStrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.LabelStrWord, i, 1)))
            Next
            ZK.WritingZK = True
            If ReadWriteZiKu(ModAddr, &HA, ZK.Chinese_Addr, Len(ZK.ByteNum), ZK.ByteNum, startProgressBar, endProgressBar) = False Then
                MsgBox(Info(ParaSet_HEM4100EX.info_Text.写入数据失败), vbInformation, ModName)
                ZK.WriteChineseFail = True
                ZK.WritingZK = False
                WorkNum = 0
                Exit Sub
            End If
            ZK.WritingZK = False
            If ReadWriteZiKu(ModAddr, &H9, ZK.Chinese_Addr, &H2) = False Then
                WorkNum = 0
                Exit Sub
            End If
        ElseIf ZK.WriteOther Then
            If ReadWriteZiKu(ModAddr, &HA, ZK.Other_Addr, Len(ZK.ByteNum), ZK.ByteNum, startProgressBar, endProgressBar) = False Then
                MsgBox(Info(ParaSet_HEM4100EX.info_Text.写入数据失败), vbInformation, ModName)
                WorkNum = 0
                Exit Sub
            End If
            If ReadWriteZiKu(ModAddr, &H9, ZK.Other_Addr, &H2) = False Then
                WorkNum = 0
                Exit Sub
            End If
        End If
        ' ByteNum is cleared only on success; each failure path leaves it as built.
        ZK.ByteNum = ""
    End Sub

    ''' <summary>
    ''' By the offsets used, ChineseUcode_Addr holds the StrWord count at offset 0 and three 16-bit
    ''' counts for OtherStrWord, OtherStrAsc and LabelStrWord at offsets 2 to 7. From offset 8 come
    ''' two Unicode bytes per character, StrWord first. Each count is made four hex digits by the
    ''' same +&amp;H10000 step as in WriteZiKu.
    ''' </summary>
    Public Sub WriteUcode(Optional startProgressBar As Integer = -1, Optional endProgressBar As Integer = -1)
        Dim StartAddrOffset As UShort

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "StrWordWriteUcode: " & ZK.StrWord.Length & vbTab & ZK.StrWord)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "LabelStrWordWriteUcode: " & ZK.LabelStrWord.Length & vbTab & ZK.LabelStrWord)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "OtherStrWordWriteUcode: " & ZK.OtherStrWord.Length & vbTab & ZK.OtherStrWord)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "OtherStrAscWriteUcode: " & ZK.OtherStrAsc.Length & vbTab & ZK.OtherStrAsc)

        ZK.ByteNum = Mid(Hex(Len(ZK.OtherStrWord) + &H10000), 2, 4) & Mid(Hex(Len(ZK.OtherStrAsc) + &H10000), 2, 4) & Mid(Hex(Len(ZK.LabelStrWord) + &H10000), 2, 4)
        ' Only with WStrWordUcodeFlag is the StrWord count written, as one holding register
        ' through ReadWriteData. Both branches start the count header at offset 2.
        If ZK.WStrWordUcodeFlag = True Then
            StartAddrOffset = 2
            ReadWriteData(0, Enum_Modbus_FunCode.WriteSingleHoldingRegister, ZK.ChineseUcode_Addr, Len(ZK.StrWord), 0, -1, 100)
        Else
            StartAddrOffset = 2
        End If
        '----------值、单位、标签
        If ReadWriteZiKu(ModAddr, &HA, ZK.ChineseUcode_Addr + StartAddrOffset, Len(ZK.ByteNum), ZK.ByteNum) = False Then
            MsgBox(Info(ParaSet_HEM4100EX.info_Text.写入数据失败), vbInformation, ModName)
            WorkNum = 0
            Exit Sub
        End If
        ' Without the flag, the StrWord codes already stored stay in place and writing starts
        ' after them. For example, a 10-character StrWord puts OtherStrWord's codes at offset
        ' 10*2+8 = 28.
        If ZK.WStrWordUcodeFlag Then
            ZK.ByteNum = ZK.StrWordUcode + ZK.OtherStrWordUcode + ZK.LabelStrWordUcode
            StartAddrOffset = 8
        Else
            ZK.ByteNum = ZK.OtherStrWordUcode + ZK.LabelStrWordUcode
            StartAddrOffset = Len(ZK.StrWord) * 2 + 8
        End If

        If Len(ZK.ByteNum) > 0 Then
            If ReadWriteZiKu(ModAddr, &HA, ZK.ChineseUcode_Addr + StartAddrOffset, Len(ZK.ByteNum), ZK.ByteNum) = False Then
                MsgBox(Info(ParaSet_HEM4100EX.info_Text.写入数据失败), vbInformation, ModName)
                WorkNum = 0
                Exit Sub
            End If
        End If
        ' The flag is cleared and ComCmd.ReadUcode set only when every write succeeded.
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub

    ''' <summary>
    ''' Sends function 9 with lengths 0 and 1 at MainotherString_Addr, the pair ClrFlashZK sends per
    ''' block, then writes ZK.MenuString there with function 10. ReadWriteZiKu decodes hex two
    ''' characters at a time, so a two-digit entry becomes one byte and a four-digit entry two bytes
    ''' in written order.
    ''' </summary>
    Public Sub WriteFlashString(Optional startProgressBar As Integer = -1, Optional endProgressBar As Integer = -1)
        ProgressBar.Visible = True
        '----------值、单位、标签
        ZK.ByteNum = ZK.MenuString
        If ReadWriteZiKu(ModAddr, &H9, ZK.MainotherString_Addr, &H0) = False Then
            WorkNum = 0
            Exit Sub
        End If
        If ReadWriteZiKu(ModAddr, &H9, ZK.MainotherString_Addr, &H1) = False Then
            WorkNum = 0
            Exit Sub
        End If
        ProgressBar.Value = 50
        If ReadWriteZiKu(ModAddr, &HA, ZK.MainotherString_Addr, Len(ZK.ByteNum), ZK.ByteNum, startProgressBar, endProgressBar) = False Then
            MsgBox(Info(ParaSet_HEM4100EX.info_Text.写入数据失败), vbInformation, ModName)
            WorkNum = 0
            Exit Sub
        End If
        ProgressBar.Value = 100
        ProgressBar.Visible = False

        ' The completion message appears only when WritingLang was set; on this success path the
        ' flag ends cleared either way.
        If ZK.WritingLang Then
            ProgressBar.Value = 100
            MsgBox(Info(ParaSet_HEM4100EX.info_Text.模块配置写入完成), vbInformation, ModName)
            ZK.WritingLang = False
        End If
        ZK.WritingLang = False
        ZK.ByteNum = ""
    End Sub

    ''' <summary>
    ''' Returns a 24-byte glyph as 48 hex digits for the UTF-16 code StrUcode, read from (code -
    ''' base) * 24 in one of two files in the startup folder. The whole file is read on every call.
    ''' A code below &amp;H3000, an offset past the file's end or a missing file gives all zeros,
    ''' the last one after a message.
    ''' </summary>
    Public Function GetZiku(ByVal StrUcode As UShort) As String
        Dim i As Byte
        Dim fs1 As FileStream
        Dim FileLength As Long
        Dim zkArray() As Byte
        Dim zkData As Byte()
        Dim glyph As Byte()
        Dim str As String
        Dim ZkNum As Int32
        Dim ZKStart2 As UInteger
        Dim KMode As Boolean
        Dim sb As StringBuilder = New StringBuilder
        ReDim zkData(23)
        ZkNum = 0
        KMode = False
        If StrUcode < &H3000 Then
            Return "000000000000000000000000000000000000000000000000"
        End If

        ' Codes in the Hangul syllables block, &HAC00 to &HD7AF, come from the second file with
        ' base &HAC00 and are returned byte for byte. All others use base &H3000 and have their
        ' bits regrouped below. Example: &H3001 reads bytes 24 to 47 of hzk12f.dat.
        If StrUcode >= &HAC00 And StrUcode <= &HD7AF Then
            str = Application.StartupPath & "\hzk12f-AC00-D7AF.dat"
            ZKStart2 = (StrUcode - &HAC00) * 24
            KMode = True
        Else
            ZKStart2 = (StrUcode - &H3000) * 24
            str = Application.StartupPath & "\hzk12f.dat"
            KMode = False
        End If

        If File.Exists(str) Then
            fs1 = New FileStream(str, FileMode.Open, FileAccess.Read)
            FileLength = fs1.Length
            ReDim zkArray(FileLength - 1)
            fs1.Read(zkArray, 0, zkArray.Length)
            fs1.Close()
            If (ZKStart2 >= zkArray.Length) Then
                Return "000000000000000000000000000000000000000000000000"
            End If
        Else
            MsgBox(Info(ParaSet_HEM4100EX.info_Text.缺少字库文件_请与厂家联系), vbInformation, ModName)
            Return "000000000000000000000000000000000000000000000000"
        End If
        '数组赋值
        ReDim glyph(23)
        ZkNum = 0
        Do
            zkData(ZkNum) = zkArray(ZKStart2 + ZkNum)
            ZkNum = ZkNum + 1
        Loop Until ZkNum > 23
        If KMode Then
            i = 0
            Do
                ' Hex drops the leading zero below 16, so a "0" is added to keep two digits per
                ' byte.
                If (Len(Hex(zkData(i))) = 1) Then
                    sb.Append("0" & Hex(zkData(i)))
                ElseIf (Len(Hex(zkData(i))) = 2) Then
                    sb.Append(Hex(zkData(i)))
                End If
                i = i + 1
            Loop Until i > 23
        Else
            ' Regrouping: output bytes 0 to 7 each take one bit, from 7 down to 0, of source bytes
            ' 10, 8, 6, 4, 2, 0, with the first landing highest, and the six-bit result is shifted
            ' left two places. Bytes 8 to 11 do the same with bits 7 to 4 of source bytes 11, 9,
            ' down to 1. Bytes 12 to 23 repeat this with source bytes 22 down to 12 and 23 down to
            ' 13, without the shift.
            For i = 0 To 7
                glyph(i) = 0
                Dim j As Int32
                For j = 0 To 5
                    ' The And isolates one bit, and the division turns it into 0 or 1. Example: if
                    ' bit 7 is set only in source bytes 10 and 0, byte 0 builds 100001 = 33, which
                    ' becomes 132 after the shift.
                    glyph(i) = glyph(i) * 2 + ((zkData((5 - j) * 2)) And (2 ^ (7 - i))) / (2 ^ (7 - i))
                Next
                glyph(i) = glyph(i) * 4
            Next
            For i = 8 To 11
                glyph(i) = 0
                Dim j As Int32
                For j = 0 To 5
                    glyph(i) = glyph(i) * 2 + ((zkData((5 - j) * 2 + 1)) And (2 ^ (15 - i))) / (2 ^ (15 - i))
                Next
                glyph(i) = glyph(i) * 4
            Next
            For i = 12 To 19
                glyph(i) = 0
                Dim j As Int32
                For j = 0 To 5
                    glyph(i) = glyph(i) * 2 + ((zkData((3 - j) * 2 + 16)) And (2 ^ (19 - i))) / (2 ^ (19 - i))
                Next
            Next
            For i = 20 To 23
                glyph(i) = 0
                Dim j As Int32
                For j = 0 To 5
                    glyph(i) = glyph(i) * 2 + ((zkData((3 - j) * 2 + 17)) And (2 ^ (27 - i))) / (2 ^ (27 - i))
                Next
            Next

            i = 0
            Do
                If (Len(Hex(glyph(i))) = 1) Then
                    sb.Append("0" & Hex(glyph(i)))
                ElseIf (Len(Hex(glyph(i))) = 2) Then
                    sb.Append(Hex(glyph(i)))
                End If
                i = i + 1
            Loop Until i > 23
        End If

        debugPrint(CStr(StrUcode & "    ") & sb.ToString & IIf(KMode, "韩文################", ""))
        Return sb.ToString
    End Function


End Module
