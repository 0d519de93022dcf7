' Converts display strings between text and the packed 16-bit words of the BigConfig tables, keeps
' the glyph tables in ZK that those words index, and sends glyph bitmaps, code tables and menu
' text to the device over HID USB or a serial port. Decoding goes through string_Conversion_B.
' Encoding runs WriteZiKu first, so each non-ASCII character is registered in ZK, and then
' string_Conversion_A, which looks the character up again. A non-ASCII character travels as a
' two-byte index, a lead byte of 250 or more plus a low byte, counted across StrWord, then
' OtherStrWord, then LabelStrWord, so those strings must keep their order between encoding and
' writing. Every device transfer goes through ReadWriteZiKu, and the progress values set by
' ClrFlashZK, WriteFlashZK, WriteUcode and WriteFlashString rise in that order. Option Compare
' Text makes every InStr lookup here compare as text rather than binary.
Option Compare Text
Imports NorleNix.Common

Module RWWords_ACC4100
	''' <summary>
	''' Fills Config_string from the three BigConfig tables. fromIndata selects the IndataValue
	''' words that string_Conversion_A fills, instead of ModValue. Each field is a 10-word block
	''' starting at the given index, so these offsets must match those in
	''' Set_Config_string_Position.
	''' </summary>
	Sub Get_Config_string(Optional ByVal fromIndata As Boolean = False)
        ' The first two sensor blocks sit 52 words apart and the later ones 44 apart. Each decode
        ' reads 10 words from its offset.
        Config_string.传感器1字符串 = string_Conversion_B(BigConfig_Sensor, 34, fromIndata) '传感器 1字符串
        Config_string.传感器2字符串 = string_Conversion_B(BigConfig_Sensor, 86, fromIndata) '传感器 2字符串
        Config_string.传感器3字符串 = string_Conversion_B(BigConfig_Sensor, 130, fromIndata) '传感器 3字符串
        Config_string.传感器4字符串 = string_Conversion_B(BigConfig_Sensor, 174, fromIndata) '传感器 4字符串
        Config_string.传感器5字符串 = string_Conversion_B(BigConfig_Sensor, 218, fromIndata) '传感器 5字符串
        Config_string.传感器6字符串 = string_Conversion_B(BigConfig_Sensor, 262, fromIndata) '传感器 6字符串
        Config_string.传感器7字符串 = string_Conversion_B(BigConfig_Sensor, 306, fromIndata) '传感器 7字符串
        Config_string.传感器8字符串 = string_Conversion_B(BigConfig_Sensor, 350, fromIndata) '传感器 8字符串
        ' Input-port labels are 15 words apart.
        Config_string.开关量输入口1显示字符串 = string_Conversion_B(BigConfig_Input, 5, fromIndata) '开关量输入口 1显示字符串
        Config_string.开关量输入口2显示字符串 = string_Conversion_B(BigConfig_Input, 20, fromIndata) '开关量输入口 2显示字符串
        Config_string.开关量输入口3显示字符串 = string_Conversion_B(BigConfig_Input, 35, fromIndata) '开关量输入口 3显示字符串
        Config_string.开关量输入口4显示字符串 = string_Conversion_B(BigConfig_Input, 50, fromIndata) '开关量输入口 4显示字符串
        Config_string.开关量输入口5显示字符串 = string_Conversion_B(BigConfig_Input, 65, fromIndata) '开关量输入口 5显示字符串
        ' Only maintenance labels 8 to 10 are read here; Get_Monitor_string also reads labels 1 to
        ' 7, 20 words apart from index 10.
        Config_string.维护8标签 = string_Conversion_B(BigConfig_Maintain, 150, fromIndata) '维护相关文本内容 维护8标签
        Config_string.维护9标签 = string_Conversion_B(BigConfig_Maintain, 170, fromIndata) '维护相关文本内容 维护9标签
        Config_string.维护10标签 = string_Conversion_B(BigConfig_Maintain, 190, fromIndata) '维护相关文本内容 维护10标签
    End Sub

    ''' <summary>
    ''' Uses the same offsets as Get_Config_string but always decodes ModValue, and also fills
    ''' maintenance labels 1 to 7 of Monitor_string.
    ''' </summary>
    Sub Get_Monitor_string() '从原始字节中转文字
        Monitor_string.传感器1字符串 = string_Conversion_B(BigConfig_Sensor, 34) '监控-传感器 1字符串
        Monitor_string.传感器2字符串 = string_Conversion_B(BigConfig_Sensor, 86) '监控-传感器 2字符串
        Monitor_string.传感器3字符串 = string_Conversion_B(BigConfig_Sensor, 130) '监控-传感器 3字符串
        Monitor_string.传感器4字符串 = string_Conversion_B(BigConfig_Sensor, 174) '监控-传感器 4字符串
        Monitor_string.传感器5字符串 = string_Conversion_B(BigConfig_Sensor, 218) '监控-传感器 5字符串
        Monitor_string.传感器6字符串 = string_Conversion_B(BigConfig_Sensor, 262) '监控-传感器 6字符串
        Monitor_string.传感器7字符串 = string_Conversion_B(BigConfig_Sensor, 306) '监控-传感器 7字符串
        Monitor_string.传感器8字符串 = string_Conversion_B(BigConfig_Sensor, 350) '监控-传感器 8字符串
        Monitor_string.开关量输入口1显示字符串 = string_Conversion_B(BigConfig_Input, 5) '监控-开关量输入口 1显示字符串
        Monitor_string.开关量输入口2显示字符串 = string_Conversion_B(BigConfig_Input, 20) '监控-开关量输入口 2显示字符串
        Monitor_string.开关量输入口3显示字符串 = string_Conversion_B(BigConfig_Input, 35) '监控-开关量输入口 3显示字符串
        Monitor_string.开关量输入口4显示字符串 = string_Conversion_B(BigConfig_Input, 50) '监控-开关量输入口 4显示字符串
        Monitor_string.开关量输入口5显示字符串 = string_Conversion_B(BigConfig_Input, 65) '监控-开关量输入口 5显示字符串
        Monitor_string.维护1标签 = string_Conversion_B(BigConfig_Maintain, 10) '监控-维护相关文本内容 维护1标签
        Monitor_string.维护2标签 = string_Conversion_B(BigConfig_Maintain, 30) '监控-维护相关文本内容 维护2标签
        Monitor_string.维护3标签 = string_Conversion_B(BigConfig_Maintain, 50) '监控-维护相关文本内容 维护3标签
        Monitor_string.维护4标签 = string_Conversion_B(BigConfig_Maintain, 70) '监控-维护相关文本内容 维护4标签
        Monitor_string.维护5标签 = string_Conversion_B(BigConfig_Maintain, 90) '监控-维护相关文本内容 维护5标签
        Monitor_string.维护6标签 = string_Conversion_B(BigConfig_Maintain, 110) '监控-维护相关文本内容 维护6标签
        Monitor_string.维护7标签 = string_Conversion_B(BigConfig_Maintain, 130) '监控-维护相关文本内容 维护7标签
        Monitor_string.维护8标签 = string_Conversion_B(BigConfig_Maintain, 150) '监控-维护相关文本内容 维护8标签
        Monitor_string.维护9标签 = string_Conversion_B(BigConfig_Maintain, 170) '监控-维护相关文本内容 维护9标签
        Monitor_string.维护10标签 = string_Conversion_B(BigConfig_Maintain, 190) '监控-维护相关文本内容 维护10标签
    End Sub

    ''' <summary>
    ''' Decodes the 10 words RWcon.ConfigList(N) to (N+9) into text. Each word holds two bytes, low
    ''' byte first. A byte pair whose first byte is 250 or more is a glyph index into ZK, and any
    ''' other byte is one character through Chr. Firstcode carries a lead byte that ended one word,
    ''' so that the next word's first byte can complete the index. The result is trimmed, which
    ''' drops padding spaces.
    ''' </summary>
    Function string_Conversion_B(ByVal RWcon As BigConfig, ByVal N As Short, Optional ByVal FromIndataValue As Boolean = False) As String
        Dim K1 As Byte
        Dim StrNum, Firstcode, E As UInt16
        Dim outstring As String
        Dim SWord As UInt16
        outstring = "" '将UCODE转换为ASC码
        K1 = 0
NextWord:
        If FromIndataValue = True Then
            SWord = RWcon.ConfigList(N + K1).IndataValue
        Else
            SWord = RWcon.ConfigList(N + K1).ModValue
        End If

        ' Swaps the bytes so the word's low byte becomes the high byte of StrNum. For example,
        ' SWord &H4241 gives &H4142, which is read as 'A' then 'B'.
        StrNum = ((SWord And &HFF) * 256) + (SWord >> 8)  '高低字节互换
        ' Firstcode starts at 0 from its declaration and returns to 0 after every completed
        ' character, so 0 means no lead byte is pending.
        If Firstcode = 0 Then '计算当前文字码为第一个文字码
            ' A high byte of 250 (&HFA) or more means both bytes of this word form one glyph
            ' index.
            If StrNum >= 64000 Then '大于64000的Ucode,为可转换的汉字Ascll码
                ' Index = (lead - 250) * 256 + second byte. For example, &HFB02 gives 1 * 256 + 2
                ' = 258, counted from 0 across StrWord, OtherStrWord and LabelStrWord in that
                ' order.
                E = ((StrNum >> 8) - 250) * 256 + (StrNum And &HFF)
                ' An index past all three tables yields two spaces.
                If E >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) + Len(ZK.LabelStrWord) Then
                    outstring = outstring & "  "
                ElseIf E >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                    E = E - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                    outstring = outstring & Mid(ZK.LabelStrWord, E + 1, 1)
                ElseIf E >= Len(ZK.StrWord) Then
                    E = E - Len(ZK.StrWord)
                    outstring = outstring & Mid(ZK.OtherStrWord, E + 1, 1)
                Else
                    outstring = outstring & Mid(ZK.StrWord, E + 1, 1)
                End If
            Else
                ' The first byte is plain. The second byte may instead start a glyph index that
                ' finishes in the next word.
                outstring = outstring & Chr(StrNum >> 8)
                If (StrNum And &HFF) >= 250 Then
                    Firstcode = StrNum And &HFF
                Else
                    outstring = outstring & Chr(StrNum And &HFF)
                    Firstcode = 0
                End If

            End If
        Else  '第一个文字码为有效文字码
            'StrNum=字库码
            E = (Firstcode - 250) * 256 + (StrNum >> 8)
            ' Continues a split index, using the lead byte from the previous word and this word's
            ' first byte as the low part. The table order is the same as in the single-word case.
            If E >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                E = E - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                outstring = outstring & Mid(ZK.LabelStrWord, E + 1, 1)
            ElseIf E >= Len(ZK.StrWord) Then
                E = E - Len(ZK.StrWord)
                outstring = outstring & Mid(ZK.OtherStrWord, E + 1, 1)
            Else
                outstring = outstring & Mid(ZK.StrWord, E + 1, 1)
            End If

            ' This word's second byte is again either a new pending lead byte or a plain
            ' character.
            If (StrNum And &HFF) >= 250 Then
                Firstcode = StrNum And &HFF
            Else
                outstring = outstring & Chr(StrNum And &HFF)
                Firstcode = 0
            End If
        End If

        K1 = K1 + 1
        ' Exactly 10 words are read whatever the content, and a lead byte still pending after the
        ' tenth word is dropped.
        If K1 <= 9 Then GoTo NextWord '最大显示10个文字

        string_Conversion_B = Trim(outstring)

    End Function

    ''' <summary>
    ''' Encodes every Config_string field back into IndataValue at the offsets Get_Config_string
    ''' reads. ZK.ByteNum is cleared first because WriteZiKu appends each newly registered character
    ''' to it. Each WriteZiKu call must come before its string_Conversion_A call, so that new
    ''' characters are already in LabelStrWord when they are searched for. With LabelStr True,
    ''' nothing is added to MenuString.
    ''' </summary>
    Sub Set_Config_string_Position()
        ZK.ByteNum = "" '准备UCode的码表
        WriteZiKu(Config_string.传感器1字符串, True)
        string_Conversion_A(Config_string.传感器1字符串, BigConfig_Sensor, 34) '传感器 1字符串
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, BigConfig_Sensor, 86) '传感器 2字符串
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, BigConfig_Sensor, 130) '传感器 3字符串
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, BigConfig_Sensor, 174) '传感器 4字符串
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, BigConfig_Sensor, 218) '传感器 5字符串
        WriteZiKu(Config_string.传感器6字符串, True)
        string_Conversion_A(Config_string.传感器6字符串, BigConfig_Sensor, 262) '传感器 6字符串
        WriteZiKu(Config_string.传感器7字符串, True)
        string_Conversion_A(Config_string.传感器7字符串, BigConfig_Sensor, 306) '传感器 7字符串
        WriteZiKu(Config_string.传感器8字符串, True)
        string_Conversion_A(Config_string.传感器8字符串, BigConfig_Sensor, 350) '传感器 8字符串

        WriteZiKu(Config_string.开关量输入口1显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口1显示字符串, BigConfig_Input, 5) '开关量输入口 1显示字符串
        WriteZiKu(Config_string.开关量输入口2显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口2显示字符串, BigConfig_Input, 20) '开关量输入口 2显示字符串
        WriteZiKu(Config_string.开关量输入口3显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口3显示字符串, BigConfig_Input, 35) '开关量输入口 3显示字符串
        WriteZiKu(Config_string.开关量输入口4显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口4显示字符串, BigConfig_Input, 50) '开关量输入口 4显示字符串
        WriteZiKu(Config_string.开关量输入口5显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口5显示字符串, BigConfig_Input, 65) '开关量输入口 5显示字符串

        WriteZiKu(Config_string.维护8标签, True)
        string_Conversion_A(Config_string.维护8标签, BigConfig_Maintain, 150) '维护相关文本内容 维护8标签
        WriteZiKu(Config_string.维护9标签, True)
        string_Conversion_A(Config_string.维护9标签, BigConfig_Maintain, 170) '维护相关文本内容 维护9标签
        WriteZiKu(Config_string.维护10标签, True)
        string_Conversion_A(Config_string.维护10标签, BigConfig_Maintain, 190) '维护相关文本内容 维护10标签
    End Sub

    ''' <summary>
    ''' Walks the string over 22 byte slots: an ASCII character takes one slot, a wide character
    ''' two, and a short string is padded with spaces. A wide character not yet in StrWord or
    ''' OtherStrWord is appended to OtherStrWord, or to LabelStrWord when LabelStr is set. Its
    ''' 4-digit UTF-16 hex code is appended to the matching Ucode string, it is added to ByteNum,
    ''' and its count is raised. Unless LabelStr is set, each slot's code is also appended to
    ''' ZK.MenuString as hex.
    ''' </summary>
    Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False) '将Asc字符码入到字库中
        Dim K, L As Integer
        Dim RWCh As String
        K = 1
        L = 1
Retry:
        If Len(DataGridstr) < K Then
            RWCh = " " '如果长度不够，则添加空格代码  20160902
        Else
            RWCh = Mid$(DataGridstr, K, 1)
            K = K + 1
        End If

        ' Only characters outside 7-bit ASCII can reach the glyph tables.
        If Asc(RWCh) < 0 Or AscW(RWCh) >= &H80 Then
            ' Characters with AscW below &HF7, or with Asc &H80, skip registration and take only
            ' one slot.
            If Asc(RWCh) = &H80 Or AscW(RWCh) < &HF7 Then
                GoTo WriteZiKuEnd 'Asc码(&H20-&H80)范围不用添加
            End If
            ' A wide character needs two slots, so at the last slot it is replaced by a space.
            If L = 22 Then RWCh = " " : GoTo WriteZiKuEnd
            ' This extra increment gives the wide character its second slot; the other comes at
            ' the end of the loop.
            L = L + 1
            If InStr(ZK.StrWord, RWCh) = 0 And InStr(ZK.OtherStrWord, RWCh) = 0 Then
                If LabelStr = False Then
                    '如果不是Label相关的文字码，加入到Other文字码
                    ZK.OtherStrWord = ZK.OtherStrWord & RWCh
                    ' Adding 65536 makes Hex return five digits, so Mid keeps four zero-padded
                    ' ones. For example, AscW &H4E2D gives "14E2D" and stores "4E2D".
                    ZK.OtherStrWordUcode = ZK.OtherStrWordUcode & Mid$(Hex(AscW(RWCh) + 65536), 2, 4) '在之前的codelength中加上本次增加的codelength
                    ZK.ByteNum = ZK.ByteNum & RWCh  '累计要添加的字节码
                    ZK.ZK_Num_OHZ = ZK.ZK_Num_OHZ + 1
                ElseIf InStr(ZK.LabelStrWord, RWCh) = 0 Then
                    ZK.LabelStrWord = ZK.LabelStrWord & RWCh
                    ZK.LabelStrWordUcode = ZK.LabelStrWordUcode & Mid$(Hex(AscW(RWCh) + 65536), 2, 4) '在之前的codelength中加上本次增加的codelength
                    ZK.ByteNum = ZK.ByteNum & RWCh  '累计要添加的字节码
                    ZK.ZK_Num_Label = ZK.ZK_Num_Label + 1
                End If
            End If
            ' WriteChinese is set for any character reaching this point, even one already in a
            ' table, which sends ClrFlashZK and WriteFlashZK into their glyph branch.
            ZK.WriteChinese = True
            '需要上载字库
        End If
WriteZiKuEnd:
        If LabelStr = False Then
            If InStr(ZK.StrWord, RWCh) > 0 Then
                ' Glyph codes start at 64000 (&HFA00) for the first StrWord character, so InStr 1
                ' gives "FA00". OtherStrWord codes continue after all of StrWord.
                ZK.MenuString = ZK.MenuString & Hex(InStr(ZK.StrWord, RWCh) + 64000 - 1)
            ElseIf InStr(ZK.OtherStrWord, RWCh) > 0 Then
                ZK.MenuString = ZK.MenuString & Hex(InStr(ZK.OtherStrWord, RWCh) + 64000 + Len(ZK.StrWord) - 1)
            Else
                ' Other characters go in as their own code; for example, a padding space adds
                ' "20".
                ZK.MenuString = ZK.MenuString & Hex(Asc(RWCh))
            End If

        End If
        L = L + 1
        ' L counts slots, not characters, so at most 22 slots are produced per call.
        If L <= 22 Then GoTo Retry
    End Sub


    ''' <summary>
    ''' Encodes inString into 10 IndataValue words at N, two bytes per word with the first byte in
    ''' the low byte, which is the layout string_Conversion_B reads back. A wide character becomes a
    ''' lead byte 250 + index \ 256 followed by index Mod 256, where index is its 0-based position
    ''' across StrWord, OtherStrWord and LabelStrWord. A character found in none of them becomes two
    ''' spaces. Bytes are packed continuously, so one character's two bytes may fall in adjacent
    ''' words.
    ''' </summary>
    Sub string_Conversion_A(ByVal inString As String, ByVal RWcon As BigConfig, ByVal N As UInt16)
        '将ASC文字转换为UCODE
        Dim K, S, K3 As Short
        Dim LW As String
        Dim StrNum, FCode, SCode, KK As UInt16
        ' &H1FF is beyond any byte value and marks an empty slot. StrNum holds the pending first
        ' byte of the word being built, and SCode and FCode hold the next two bytes.
        StrNum = &H1FF : FCode = &H1FF : SCode = &H1FF
        ' An empty string yields 10 words of &H2020, two spaces each.
        If Len(inString) = 0 Then
            For K = 0 To 9 '当不含文字内容时，实际上传的都是空格
                RWcon.ConfigList(N + K).IndataValue = 8224 '文字写入一个空格0x 20 20
            Next K
            Exit Sub
        End If

        For K = 1 To Len(inString)
            LW = Mid$(inString, K, 1)
            ' S counts wide characters so the padding loop below can allow for their second byte.
            If AscW(LW) >= 250 Or Asc(LW) < 0 Then
                S = S + 1 '如果是两个字节的ascW大于等于250或者是扩展ASCII码 则累加Ascii码Ucode码不进 否则累加
                ' The position is 1-based. After each table miss the previous tables' lengths are
                ' added, and a result equal to those lengths alone means the character was missing
                ' there too.
                SCode = InStr(ZK.StrWord, LW)
                If SCode = 0 Then
                    SCode = InStr(ZK.OtherStrWord, LW) + Len(ZK.StrWord)
                    If SCode = Len(ZK.StrWord) Then
                        SCode = InStr(ZK.LabelStrWord, LW) + Len(ZK.StrWord) + Len(ZK.OtherStrWord)
                        If SCode = Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then SCode = 0
                    End If
                End If

                If SCode = 0 Then
                    SCode = &H20 : FCode = &H20
                Else
                    ' For example, position 259 gives index 258, low byte 258 Mod 256 = 2 and lead
                    ' byte 250 + 1 = 251 (&HFB).
                    SCode = SCode - 1
                    FCode = SCode Mod 256
                    SCode = 250 + (SCode \ 256)
                End If
            Else
                SCode = Asc(LW) '如果是单字节的则不进过转换
                FCode = &H1FF
            End If


            ' With no pending byte, the first new byte moves into StrNum and the remaining one, or
            ' &H1FF, shifts down to SCode.
            If StrNum = &H1FF Then
                StrNum = SCode '将返回的码进行相处理
                SCode = FCode
                FCode = &H1FF
            End If

            ' A second byte is available, so the word is complete and is written.
            If SCode <> &H1FF Then
                ' A lead byte cannot go into the last word while its second byte has no room, so
                ' it is replaced with a space.
                If KK = 9 And SCode >= 250 And FCode <> &H1FF Then SCode = &H20 '如果超过了11个码，后面的则不进行处理了
                ' The second byte goes high and the first byte low; for example, 'A' then 'B' give
                ' &H4241.
                RWcon.ConfigList(N + KK).IndataValue = (SCode << 8) + StrNum '将当前码写入
                If KK >= 9 Then
                    Exit Sub
                Else
                    ' A leftover byte, the second half of a wide character, becomes the start of
                    ' the next word.
                    StrNum = FCode
                    SCode = &H1FF  '合并后清除SCode内容
                    FCode = &H1FF  '合并后清除FCode内容
                    KK = KK + 1 '地址先行增加
                End If
            End If
        Next K

        ' A half-filled word is completed with a space by the padding below.
        If StrNum = &H1FF Then StrNum = &H20

        SCode = &H20 : FCode = &H20
        ' Pads with &H2020 until 10 words exist: K + S is one past the bytes used, and a word is
        ' written on every even K3. For example, "AB" leaves K = 3, S = 0 and KK = 1, and K3 = 4,
        ' 6, ..., 20 writes the nine remaining words. "A" first writes &H2041 at K3 = 2.
        For K3 = K + S To 20 '将后面的都补空格
            If (K3 - 1) Mod 2 = 1 Then  '最后一个补空格
                RWcon.ConfigList(N + KK).IndataValue = (SCode << 8) + StrNum
                KK = KK + 1
                StrNum = &H20
            End If
        Next K3

    End Sub

    ''' <summary>
    ''' Sends one device command and waits for its reply, splitting long writes into chunks. FunNum
    ''' 9 sends a 10-byte frame whose length field carries DataLeng; callers use 0 and 1 before
    ''' writing and 2 after. FunNum 10 writes ByteNum, a hex string with two characters per byte,
    ''' and DataLeng counts hex characters. Returns True only if every chunk was sent and answered
    ''' in time. The result is mirrored in ComData_Err, and Com_Hold stays True while the function
    ''' runs.
    ''' </summary>
    Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal DataLeng As UInt16, Optional ByVal ByteNum As String = "0") As Boolean
        debugPrint("#######字库操作", False)
        debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & DataLeng & "内容" & ByteNum, False)

        Dim R_Data(0) As Byte
        Dim Order_Length, Order_BNum, i, Increase, TotalLength As UInt16
        Increase = 0
        TotalLength = DataLeng
        On Error GoTo ReadWriteZiKuErr
        Com_Hold = True
RetryCom:
        ' Over HID USB the first byte is a rolling 1..255 sequence number instead of Addr, and
        ' chunks are 104 hex characters (52 bytes). Over serial, chunks are 52 hex characters (26
        ' bytes).
        If ComStyle = _ComType.HIDUSB Then
            If YzCode = 255 Then YzCode = 0
            YzCode += 1
            Addr = YzCode
            Order_BNum = 104
        Else
            Order_BNum = 52 '当写入字节小于53时 会收不到回复 422设定52个字节
        End If
        ' Order_Length is this chunk's size in hex characters; DataLeng is what remains.
        If DataLeng > Order_BNum Then Order_Length = Order_BNum Else Order_Length = DataLeng

        ReadWriteZiKu = False
        ' If Com_Err is already set, the function fails without sending anything.
        If Com_Err Then GoTo ReadWriteZiKuErr
        If FunNum = 9 Then
            ReDim R_Data(9)
            R_Data(0) = Addr
            R_Data(1) = FunNum

            ' The start address goes out big-endian in four bytes.
            R_Data(2) = StartAddr >> 24        '地址高位
            R_Data(3) = (StartAddr >> 16) And &HFF
            R_Data(4) = (StartAddr >> 8) And &HFF
            R_Data(5) = (StartAddr And &HFF)          '纯位置地址 位从8000开始

            R_Data(6) = Order_Length >> 8
            R_Data(7) = Order_Length And &HFF

            ' The CRC registers start at &HFF each and take the frame byte by byte through
            ' Calc_CRC; the low byte is sent first.
            CRCH = &HFF
            CRCL = &HFF
            For i = 0 To 7
                Calc_CRC(R_Data(i))
            Next i
            R_Data(8) = CRCL
            R_Data(9) = CRCH
        ElseIf FunNum = 10 Then '写入寄存器
            ' The frame is 7 header bytes, Order_Length / 2 data bytes and 2 CRC bytes.
            ReDim R_Data(7 + Order_Length / 2 + 1)
            R_Data(0) = Addr
            R_Data(1) = FunNum

            ' Increase counts hex characters already sent, so half of it is the byte offset added
            ' to StartAddr.
            R_Data(2) = (StartAddr + Increase / 2) >> 24        '地址高位
            R_Data(3) = ((StartAddr + Increase / 2) >> 16) And &HFF
            R_Data(4) = ((StartAddr + Increase / 2) >> 8) And &HFF
            R_Data(5) = (StartAddr + Increase / 2) And &HFF '纯位置地址 高位从80000000开始，低位为字节位置
            ' This chunk's byte count.
            R_Data(6) = Order_Length / 2


            If ZK.WritingZK = True AndAlso TotalLength \ Order_BNum > 0 Then
                If ZK.WritingLang = True Then
                    ' Progress follows chunks done out of TotalLength \ Order_BNum. For example,
                    ' 520 hex characters over serial is 10 chunks; with DataLeng 364 left (7
                    ' chunks) the bar shows 15 + 3 * 30 / 10 = 24.
                    ProgressBar.Value = 15 + ((TotalLength \ Order_BNum - DataLeng \ Order_BNum) * 30) / (TotalLength \ Order_BNum)
                Else
                    ProgressBar.Value = 30 + ((TotalLength \ Order_BNum - DataLeng \ Order_BNum) * 40) / (TotalLength \ Order_BNum)
                End If

            End If

            If Order_Length = 0 Then
                R_Data(7) = "&h" & ByteNum.Substring(2 * Increase, 2)
            ElseIf Order_Length / 2 >= 1 Then
                ' Each data byte is parsed from the two-character hex pair at Increase + 2 * i.
                For i = 0 To Order_Length / 2 - 1
                    R_Data(7 + i) = "&h" & ByteNum.Substring(2 * i + Increase, 2)
                Next i
            End If

            CRCH = &HFF
            CRCL = &HFF
            ' The CRC covers every byte before it, header and data.
            For i = 0 To 6 + Order_Length / 2
                Calc_CRC(R_Data(i))
            Next i
            R_Data(7 + Order_Length / 2) = CRCL
            R_Data(8 + Order_Length / 2) = CRCH

        End If
        debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") & "发送数据" & vbTab & Common_ACC4100.ByteArray2HexString(R_Data), False)
        If ComStyle = _ComType.HIDUSB Then
            If USB_HID_ACC4100.WriteReport(R_Data) = 0 Then
                debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKuUSB发送数据失败", False)
                GoTo ReadWriteZiKuErr
            End If
        Else
            ' Both buffers are discarded first so the reply read below cannot include stale bytes.
            COM.WriteTimeout = 2000
            COM.ReadTimeout = 2000
            COM.DiscardOutBuffer()
            COM.DiscardInBuffer()
            COM.Write(R_Data, 0, R_Data.Length())
        End If
        ' The expected reply is 10 bytes, or 9 for function 10.
        ReDim R_Data(9)
        If FunNum = &HA Then
            ReDim R_Data(8)
        End If
        ' Waits until ReadReport succeeds or Tmr_Rxd_Flag is set, calling DoEvents so the UI and
        ' the timer keep running. A set flag counts as a timeout.
        If ComStyle = _ComType.HIDUSB Then
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 300
            Tmr_Rxd.Enabled = True
            Do While Tmr_Rxd_Flag = False
                If USB_HID_ACC4100.ReadReport(R_Data) Then
                    Exit Do
                End If
                If Tmr_Rxd_Flag = True Then Exit Do
                Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False
            If Tmr_Rxd_Flag Then GoTo ReadWriteZiKuErr
        Else
            ' The serial path waits, within the 1000 ms timer, until exactly the expected reply
            ' size is buffered; any other count is a failure.
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 1000
            Tmr_Rxd.Enabled = True
            Do While Tmr_Rxd_Flag = False
                If COM.BytesToRead = R_Data.Length Then Exit Do
                Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False
            If COM.BytesToRead = R_Data.Length Then
                COM.Read(R_Data, 0, R_Data.Length)
                COM.DiscardInBuffer()
            Else
                debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "数据失败Com口没有回数据", False)
                GoTo ReadWriteZiKuErr
            End If
            debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "ReadWriteZiKu收到数据" & vbTab & Common_ACC4100.ByteArray2HexString(R_Data), False)
        End If

        ' Another chunk remains, so the function moves past the chunk just sent and builds a new
        ' frame; over USB that frame also gets a new sequence number.
        If DataLeng > Order_BNum Then
            Increase += Order_BNum '包括读取的地址
            DataLeng -= Order_BNum
            GoTo RetryCom
        End If

        ReadWriteZiKu = True
' Success and every error, including exceptions caught by On Error, end here, so Com_Hold is
' always cleared.
ReadWriteZiKuErr:
        If ReadWriteZiKu = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
    End Function

    ''' <summary>
    ''' Erases the glyph area before it is rewritten: &amp;H803E000 for the Chinese glyphs, or
    ''' ZK.Other_Addr otherwise. It sends FunNum 9 with 0 and then with 1, and any failed command
    ''' sets WorkNum to 0 and stops.
    ''' </summary>
    Sub ClrFlashZK()
        If ZK.WriteChinese Then
            If ReadWriteZiKu(0, &H9, &H803E000, 0) = False Then WorkNum = 0 : Exit Sub '清除中文字库
            If ReadWriteZiKu(0, &H9, &H803E000, 1) = False Then WorkNum = 0 : Exit Sub '清除中文字库
            ProgressBar.Visible = True
            ProgressBar.Value = 5
            If ZK.WritingLang = True Then
                ProgressBar.Value = 10
            Else
                ProgressBar.Value = 15
            End If
        ElseIf ZK.WriteOther Then
            If ReadWriteZiKu(0, &H9, ZK.Other_Addr, 0) = False Then WorkNum = 0 : Exit Sub '清除其他字库
            If ReadWriteZiKu(0, &H9, ZK.Other_Addr, 1) = False Then WorkNum = 0 : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds 48 hex characters per glyph with GetZiku and writes them in one chunked FunNum 10
    ''' transfer at &amp;H803E000, then sends FunNum 9 with 2. WritingZK is set only for that
    ''' transfer, so ReadWriteZiKu moves the progress bar only then. In the other branch, ZK.ByteNum
    ''' must already hold the data for ZK.Other_Addr.
    ''' </summary>
    Sub WriteFlashZK() '将字库写入到7F306模块中
        Dim M_ZK As UInt16
        If ZK.WriteChinese Then
            ZK.ByteNum = ""
            ' Glyphs are taken from StrWord position &H101 (257) on; the first 256 positions are
            ' not sent.
            For M_ZK = &H101 To Len(ZK.StrWord) '将Mod中的调入的32个字库Code调入
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.StrWord, M_ZK, 1)))
            Next M_ZK
            For M_ZK = 1 To Len(ZK.OtherStrWord) '将Mod中调入的Other部分的Ucode码调入
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.OtherStrWord, M_ZK, 1)))
            Next M_ZK
            For M_ZK = 1 To Len(ZK.LabelStrWord) '将Mod中调入的Label部分的Ucode码调入
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.LabelStrWord, M_ZK, 1)))
            Next M_ZK
            If ZK.WritingLang = True Then
                ProgressBar.Value = 15
            Else
                ProgressBar.Value = 30
            End If

            ZK.WritingZK = True
            If ReadWriteZiKu(0, 10, &H803E000, Len(ZK.ByteNum), ZK.ByteNum) = False Then
                MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName)
                ' A failure also sets WriteChineseFail and leaves ZK.ByteNum holding the unsent
                ' data.
                ZK.WriteChineseFail = True
                ZK.WritingZK = False
                WorkNum = 0
                Exit Sub
            End If

            ZK.WritingZK = False
            If ReadWriteZiKu(0, &H9, &H803E000, 2) = False Then WorkNum = 0 : Exit Sub '写入过程结束
            If ZK.WritingLang = True Then
                ProgressBar.Value = 42
            Else
                ProgressBar.Value = 70
            End If
        ElseIf ZK.WriteOther Then

            If ReadWriteZiKu(0, &HA, ZK.Other_Addr, Len(ZK.ByteNum), ZK.ByteNum) = False Then '写入其它字段
                MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName)
                WorkNum = 0
                Exit Sub
            End If

            If ReadWriteZiKu(0, &H9, ZK.Other_Addr, 2) = False Then WorkNum = 0 : Exit Sub   '检验写入效果
        End If
        ZK.ByteNum = ""
    End Sub

    ''' <summary>
    ''' Writes the code tables at ZK.ChineseUcode_Addr: first a 6-byte header of three 16-bit counts
    ''' at offset 2, then 4-hex-digit UTF-16 codes. Without WStrWordUcodeFlag the StrWord codes are
    ''' skipped, and the remaining codes start after 2 bytes per StrWord character. Ends by clearing
    ''' the flag and setting ComCmd.ReadUcode.
    ''' </summary>
    Sub WriteUcode() '准备一份Ucode转换好的码
        Dim Ta_Len_UcodeLen As UInt16
        debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "StrWordWriteUcode: " & ZK.StrWord.Length & vbTab & ZK.StrWord, False)
        debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "LabelStrWordWriteUcode: " & ZK.LabelStrWord.Length & vbTab & ZK.LabelStrWord, False)
        debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "OtherStrWordWriteUcode: " & ZK.OtherStrWord.Length & vbTab & ZK.OtherStrWord, False)
        debugPrint(Format$(Now, "yyyy-MM-dd HH:mm:ss.fff") & "OtherStrAscWriteUcode: " & ZK.OtherStrAsc.Length & vbTab & ZK.OtherStrAsc, False)
        ' StrWord plus LabelStrWord is capped at 341 characters by cutting LabelStrWord; for
        ' example, lengths of 300 and 60 leave 41 label characters.
        If Len(ZK.StrWord) + Len(ZK.LabelStrWord) > 341 Then ZK.LabelStrWord = ZK.LabelStrWord.Remove(341 - Len(ZK.StrWord))

        ' Three counts, each as four zero-padded hex digits: OtherStrWord length, OtherStrAsc
        ' length and LabelStrWord length.
        ZK.ByteNum = Mid$(Hex(Len(ZK.OtherStrWord) + 65536), 2, 4) & Mid$(Hex(Len(ZK.OtherStrAsc) + 65536), 2, 4) & Mid$(Hex(Len(ZK.LabelStrWord) + 65536), 2, 4)
        If ZK.WStrWordUcodeFlag Then
            Ta_Len_UcodeLen = 2
            ReadWriteData(0, 6, ZK.ChineseUcode_Addr, Len(ZK.StrWord), 0)
        Else
            Ta_Len_UcodeLen = 2
        End If

        If ZK.WritingLang = True Then
            ProgressBar.Value = 44
        Else
            ProgressBar.Value = 80
        End If

        If ReadWriteZiKu(0, 10, ZK.ChineseUcode_Addr + Ta_Len_UcodeLen, Len(ZK.ByteNum), ZK.ByteNum) = False Then '写入FF18且起始地址 写入UCODE表
            MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName)
            WorkNum = 0
            Exit Sub
        End If

        If ZK.WritingLang = True Then
            ProgressBar.Value = 46
        Else
            ProgressBar.Value = 85
        End If

        If ZK.WStrWordUcodeFlag Then
            ZK.ByteNum = ZK.StrWordUcode & ZK.OtherStrWordUcode & ZK.LabelStrWordUcode
            Ta_Len_UcodeLen = 8
        Else
            ZK.ByteNum = ZK.OtherStrWordUcode & ZK.LabelStrWordUcode
            ' For example, 100 StrWord characters put the Other codes at offset 208, after the
            ' 8-byte start area and 200 bytes of StrWord codes.
            Ta_Len_UcodeLen = Len(ZK.StrWord) * 2 + 8
        End If

        ' Skipped when there are no codes to send.
        If Len(ZK.ByteNum) > 0 AndAlso ReadWriteZiKu(0, 10, ZK.ChineseUcode_Addr + Ta_Len_UcodeLen, Len(ZK.ByteNum), ZK.ByteNum) = False Then '写入FF18且起始地址 写入UCODE表
            MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName)
            WorkNum = 0
            Exit Sub
        End If
        If ZK.WritingLang = True Then
            ProgressBar.Value = 50
        Else
            ProgressBar.Value = 90
        End If
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub

    ''' <summary>
    ''' Writes ZK.MenuString, two hex characters per byte, from ZK.MainotherString_Addr in 2048-byte
    ''' blocks: every block is first erased with FunNum 9 (0 then 1) and then written with FunNum
    ''' 10. For example, 10000 hex characters is 5000 bytes, so K_M = 2 full blocks, plus a third
    ''' block erased and written with the last 1808 characters.
    ''' </summary>
    Sub WriteFlashString() '将菜单内容写入到7F306模块中
        Dim K_M, K_B, M_B As Integer
        ZK.ByteNum = ZK.MenuString '准备好要写入的数据
        ' Len / 2 is the byte count, and \ 2048 gives the number of full blocks. A remainder needs
        ' one more erase and write.
        K_M = Len(ZK.ByteNum) / 2 \ 2048 '计算写入的次数
        If Len(ZK.ByteNum) / 2 Mod 2048 = 0 Then
            For K_B = 0 To K_M - 1  '清除相应的段
                If ReadWriteZiKu(0, &H9, ZK.MainotherString_Addr + K_B * 2048, 0) = False Then WorkNum = 0 : Exit Sub '清除主菜单字库
                If ReadWriteZiKu(0, &H9, ZK.MainotherString_Addr + K_B * 2048, 1) = False Then WorkNum = 0 : Exit Sub '清除主菜单字库
                ' Erasing moves the bar through 50 to 55 and writing through 57 to 97. When K_M =
                ' 0 these loops do not run.
                ProgressBar.Value = 50 + CInt((K_B * 5) / K_M)
            Next
        Else
            For K_B = 0 To K_M - 1
                If ReadWriteZiKu(0, &H9, ZK.MainotherString_Addr + K_B * 2048, 0) = False Then WorkNum = 0 : Exit Sub '清除主菜单字库
                If ReadWriteZiKu(0, &H9, ZK.MainotherString_Addr + K_B * 2048, 1) = False Then WorkNum = 0 : Exit Sub '清除主菜单字库
                ProgressBar.Value = 50 + CInt((K_B * 5) / K_M)
            Next
            If ReadWriteZiKu(0, &H9, ZK.MainotherString_Addr + K_M * 2048, 0) = False Then WorkNum = 0 : Exit Sub '清除主菜单字库
            If ReadWriteZiKu(0, &H9, ZK.MainotherString_Addr + K_M * 2048, 1) = False Then WorkNum = 0 : Exit Sub '清除主菜单字库
        End If
        If Len(ZK.ByteNum) / 2 Mod 2048 = 0 Then
            For M_B = 0 To K_M - 1 '写入菜单内容，注意不达4096时 补齐空格或0取消操作
                If ReadWriteZiKu(0, &HA, ZK.MainotherString_Addr + M_B * 2048, 4096, ZK.ByteNum.Substring(M_B * 4096, 4096)) = False Then
                    MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName) : WorkNum = 0 : Exit Sub
                End If
                ProgressBar.Value = 57 + CInt(M_B * 40 / K_M)
            Next M_B
        Else
            For M_B = 0 To K_M - 1 '写入菜单内容，注意不达4096时 补齐空格或0取消操作
                If ReadWriteZiKu(0, &HA, ZK.MainotherString_Addr + M_B * 2048, 4096, ZK.ByteNum.Substring(M_B * 4096, 4096)) = False Then
                    MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName) : WorkNum = 0 : Exit Sub
                End If
                ProgressBar.Value = 57 + CInt(M_B * 40 / K_M)
            Next M_B
            If ReadWriteZiKu(0, &HA, ZK.MainotherString_Addr + K_M * 2048, Len(ZK.ByteNum) Mod 4096, ZK.ByteNum.Substring(K_M * 4096, Len(ZK.ByteNum) - K_M * 4096)) = False Then
                MsgBox(Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, ModName) : WorkNum = 0 : Exit Sub
            End If
        End If
        ' Only a language write finishes the bar at 100, shows the completion message and clears
        ' WritingLang.
        If ZK.WritingLang = True Then
            ProgressBar.Value = 100
            MsgBox(Info(ParaSet_ACC4100.info_Text.模块配置写入完成), MsgBoxStyle.Information, ModName)
            ZK.WritingLang = False
        End If

        ZK.ByteNum = ""
    End Sub

    ''' <summary>
    ''' Returns one character's 24-byte bitmap as 48 hex characters. It returns all zeros for codes
    ''' below &amp;H3000, for codes past the end of hzk12f.dat, or when that file is missing, in
    ''' which case a message is shown first. The file in the startup folder is read whole on each
    ''' call and indexed at (code - &amp;H3000) * 24.
    ''' </summary>
    Function GetZiku(ByVal StrUcode As UInt16) As String
        Dim RDate(23), HZK1() As Byte
        Dim HZKFile As String
        Dim i, j As Integer
        Dim HZKAdd As UInt32
        Dim filelength As Int64
        Dim Bbuf() As Byte
        Dim HZLib As Text.StringBuilder = New System.Text.StringBuilder

        i = 0
        j = 0
        If StrUcode < &H3000 Then
            Return "000000000000000000000000000000000000000000000000"
        Else
            ' For example, code &H3001 starts at byte 24.
            HZKAdd = (StrUcode - &H3000) * 24
        End If
        '字库在整个字库中的偏移
        HZKFile = Application.StartupPath & "\hzk12f.dat" '设置中文字库
        If System.IO.File.Exists(HZKFile) Then '识别是否有中文有中文点阵库
            Dim HZKStream As New IO.FileStream(HZKFile, IO.FileMode.Open, IO.FileAccess.Read)
            filelength = HZKStream.Length
            ReDim Bbuf(filelength - 1)
            HZKStream.Read(Bbuf, 0, Bbuf.Length)
            HZKStream.Close()
            If HZKAdd >= Bbuf.Length Then Return "000000000000000000000000000000000000000000000000"
        Else
            MsgBox(Info(ParaSet_ACC4100.info_Text.缺少字库文件_请与厂家联系), MsgBoxStyle.Information, ModName) : Return "000000000000000000000000000000000000000000000000"
        End If

        ' Treats the 24 source bytes as 12 two-byte rows and regroups them by column. Output bytes
        ' 0-11 take columns 0-11 from rows 0-5, shifted left 2 so that row 5 lands in bit 7 and
        ' row 0 in bit 2. Bytes 12-23 take the same columns from rows 6-11, with row 11 in bit 5
        ' and row 6 in bit 0.
        ReDim HZK1(23)
        For i = 0 To 23
            RDate(i) = Bbuf(HZKAdd + i)
        Next i
        For i = 0 To 7
            HZK1(i) = 0
            For j = 0 To 5
                ' (byte And 2^b) / 2^b extracts bit b as 0 or 1. Reading row 5 first makes it the
                ' highest of the six bits.
                HZK1(i) = HZK1(i) * 2 + (RDate((5 - j) * 2) And (2 ^ (7 - i))) / (2 ^ (7 - i))
            Next j
            HZK1(i) *= 4
        Next i
        For i = 8 To 11
            HZK1(i) = 0
            For j = 0 To 5
                HZK1(i) = HZK1(i) * 2 + (RDate((5 - j) * 2 + 1) And (2 ^ (15 - i))) / (2 ^ (15 - i))
            Next j
            HZK1(i) *= 4
        Next i
        For i = 12 To 19
            HZK1(i) = 0
            For j = 0 To 5
                HZK1(i) = HZK1(i) * 2 + (RDate((3 - j) * 2 + 16) And (2 ^ (19 - i))) / (2 ^ (19 - i))
            Next j
        Next i
        For i = 20 To 23
            HZK1(i) = 0
            For j = 0 To 5
                HZK1(i) = HZK1(i) * 2 + (RDate((3 - j) * 2 + 17) And (2 ^ (27 - i))) / (2 ^ (27 - i))
            Next j
        Next i
        ' Each byte is written as two hex digits, zero-padded.
        For i = 0 To 23

            If Len(Hex(HZK1(i))) = 1 Then
                HZLib.Append("0" + Hex(HZK1(i)))
            ElseIf Len(Hex(HZK1(i))) = 2 Then
                HZLib.Append(Hex(HZK1(i)))
            End If
        Next i
        Return HZLib.ToString
    End Function
End Module
