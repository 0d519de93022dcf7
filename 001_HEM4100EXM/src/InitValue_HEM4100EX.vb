''' <summary>
''' Supplies factory default words for five configuration areas and wraps each area in a BigConfig
''' object. Five module-level UInt16 arrays are declared with fixed sizes. SetInitvalue fills every
''' element by literal index, clears the six Config_string texts, and then constructs
''' BigConfig_Bypass, _Module, _Sensor, _Input and _Output from those arrays, using start addresses
''' from Mod_Enum_HEM4100EX. The arrays and BigConfig fields are shared globals, so calling
''' SetInitvalue again overwrites any edits in the arrays and replaces all five objects. The Sensor
''' and Input arrays are built from fixed-stride blocks, so a position in one block maps to the same
''' position in the next block by adding the stride.
''' </summary>
Module InitValue_HEM4100EX
    ''' <summary>
    ''' These arrays hold 27, 13, 260, 90 and 14 words. The counts passed to BigConfig at the end of
    ''' SetInitvalue must match these lengths.
    ''' </summary>
    Public InitValue_Config_Bypass(26) As UInt16
    Public InitValue_Config_Module(12) As UInt16
    ''' <summary>
    ''' Laid out as six 43-word blocks starting at 0, 43, 86, 129, 172 and 215, plus two final words
    ''' at 258–259: 6 × 43 + 2 = 260. Each block ends in ten words of 8224, so inserting or removing
    ''' a word in one block shifts every later block off that stride.
    ''' </summary>
    Public InitValue_Config_Sensor(259) As UInt16
    ''' <summary>
    ''' Laid out as six 15-word blocks starting at 0, 15, 30, 45, 60 and 75 (6 × 15 = 90); each
    ''' block holds five setting words followed by ten words of 8224.
    ''' </summary>
    Public InitValue_Config_Input(89) As UInt16
    ''' <summary>
    ''' Holds seven two-word pairs, one per output, at index pairs 0–1 through 12–13.
    ''' </summary>
    Public InitValue_Config_Output(13) As UInt16

    ''' <summary>
    ''' Takes no input and reads nothing from the device; every value comes from the literals below.
    ''' Elements are written one by one, zeros included, because the arrays are shared globals that
    ''' other code may have changed, and a repeat call must restore all of them before the BigConfig
    ''' objects are rebuilt.
    ''' </summary>
    Public Sub SetInitvalue()
        ' Bypass defaults cover indices 0 to 26 with no gaps; only indices 0–5, 9, 11, 12, 14, 15,
        ' 18 and 19 are non-zero.
        InitValue_Config_Bypass(0) = 1         '测量选择
        InitValue_Config_Bypass(1) = 400
        InitValue_Config_Bypass(2) = 40
        InitValue_Config_Bypass(3) = 5
        InitValue_Config_Bypass(4) = 10
        InitValue_Config_Bypass(5) = 1
        InitValue_Config_Bypass(6) = 0
        InitValue_Config_Bypass(7) = 0
        InitValue_Config_Bypass(8) = 0
        InitValue_Config_Bypass(9) = 10
        InitValue_Config_Bypass(10) = 0
        InitValue_Config_Bypass(11) = 300
        InitValue_Config_Bypass(12) = 5
        InitValue_Config_Bypass(13) = 0
        InitValue_Config_Bypass(14) = 400
        InitValue_Config_Bypass(15) = 5
        InitValue_Config_Bypass(16) = 0
        InitValue_Config_Bypass(17) = 0
        InitValue_Config_Bypass(18) = 5
        InitValue_Config_Bypass(19) = 5
        InitValue_Config_Bypass(20) = 0
        InitValue_Config_Bypass(21) = 0
        InitValue_Config_Bypass(22) = 0
        InitValue_Config_Bypass(23) = 0
        InitValue_Config_Bypass(24) = 0
        InitValue_Config_Bypass(25) = 0
        InitValue_Config_Bypass(26) = 0
        InitValue_Config_Module(0) = 0           '透传
        InitValue_Config_Module(1) = 1           '地址号
        InitValue_Config_Module(2) = 0           '口令
        InitValue_Config_Module(3) = 318
        InitValue_Config_Module(4) = 2           '通讯模式
        InitValue_Config_Module(5) = 0
        InitValue_Config_Module(6) = 0
        InitValue_Config_Module(7) = 0
        InitValue_Config_Module(8) = 5           '回差
        InitValue_Config_Module(9) = 5
        InitValue_Config_Module(10) = 5
        InitValue_Config_Module(11) = 1
        InitValue_Config_Module(12) = 2
        ' Sensor block 1 spans indices 0–42. A 17-word header runs from 0 to 16, followed by eight
        ' 阻值 words at 17–24 (rising from 2005 to 7949) and eight 温度 words at 25–32 (rising from 0
        ' to 900). The n-th entries of the two lists are therefore 8 words apart, e.g. 2005 at 17
        ' and 0 at 25.
        InitValue_Config_Sensor(0) = 1         '传感器 1
        InitValue_Config_Sensor(1) = 2           '测量类型--合成曲线
        InitValue_Config_Sensor(2) = 0           '电阻信号类型
        InitValue_Config_Sensor(3) = 1           '传感器类型
        InitValue_Config_Sensor(4) = 98          '标定曲线
        InitValue_Config_Sensor(5) = 3
        InitValue_Config_Sensor(6) = 0
        InitValue_Config_Sensor(7) = 0
        InitValue_Config_Sensor(8) = 0
        InitValue_Config_Sensor(9) = 1           '工程单位
        InitValue_Config_Sensor(10) = 95
        InitValue_Config_Sensor(11) = 93
        ' Block 1's range words at offsets 12–15 are 5, 0, 70, 75. At the same offsets in blocks
        ' 3–5 (141–144, 184–187 and 227–230) the values are 5, 0, 20, 30.
        InitValue_Config_Sensor(12) = 5          '量程上下限
        InitValue_Config_Sensor(13) = 0
        InitValue_Config_Sensor(14) = 70
        InitValue_Config_Sensor(15) = 75
        InitValue_Config_Sensor(16) = 5          '阻值曲线上限
        InitValue_Config_Sensor(17) = 2005       '阻值
        InitValue_Config_Sensor(18) = 2759
        InitValue_Config_Sensor(19) = 3490
        InitValue_Config_Sensor(20) = 4197
        InitValue_Config_Sensor(21) = 4881
        InitValue_Config_Sensor(22) = 5541
        InitValue_Config_Sensor(23) = 6792
        InitValue_Config_Sensor(24) = 7949
        InitValue_Config_Sensor(25) = 0          '温度
        InitValue_Config_Sensor(26) = 100
        InitValue_Config_Sensor(27) = 200
        InitValue_Config_Sensor(28) = 300
        InitValue_Config_Sensor(29) = 400
        InitValue_Config_Sensor(30) = 500
        InitValue_Config_Sensor(31) = 700
        ' Words 33–42 are the ten 8224 filler words that end block 1; they keep the block at 43
        ' words, so sensor 2 starts at 43.
        InitValue_Config_Sensor(32) = 900
        InitValue_Config_Sensor(33) = 8224
        InitValue_Config_Sensor(34) = 8224
        InitValue_Config_Sensor(35) = 8224
        InitValue_Config_Sensor(36) = 8224
        InitValue_Config_Sensor(37) = 8224
        InitValue_Config_Sensor(38) = 8224
        InitValue_Config_Sensor(39) = 8224
        InitValue_Config_Sensor(40) = 8224
        InitValue_Config_Sensor(41) = 8224
        InitValue_Config_Sensor(42) = 8224
        ' Block 2 spans 43–85 and has the same 17-word header length as block 1. Its 阻值 list
        ' therefore sits at 60–67 and its 温度 list at 68–75, each 43 above the matching entry of
        ' block 1 (2005 at 17 and at 60).
        InitValue_Config_Sensor(43) = 2         '传感器 2
        InitValue_Config_Sensor(44) = 2           '测量类型--合成曲线
        InitValue_Config_Sensor(45) = 0           '电阻信号类型
        InitValue_Config_Sensor(46) = 0           '传感器类型
        InitValue_Config_Sensor(47) = 0           '标定曲线
        InitValue_Config_Sensor(48) = 0
        InitValue_Config_Sensor(49) = 1
        InitValue_Config_Sensor(50) = 103
        InitValue_Config_Sensor(51) = 3
        InitValue_Config_Sensor(52) = 0
        InitValue_Config_Sensor(53) = 0
        InitValue_Config_Sensor(54) = 0
        InitValue_Config_Sensor(55) = 0
        InitValue_Config_Sensor(56) = 1           '工程单位
        InitValue_Config_Sensor(57) = 124
        InitValue_Config_Sensor(58) = 138
        InitValue_Config_Sensor(59) = 5          '量程上下限
        InitValue_Config_Sensor(60) = 2005       '阻值
        InitValue_Config_Sensor(61) = 2759
        InitValue_Config_Sensor(62) = 3490
        InitValue_Config_Sensor(63) = 4197
        InitValue_Config_Sensor(64) = 4881
        InitValue_Config_Sensor(65) = 5541
        InitValue_Config_Sensor(66) = 6792
        InitValue_Config_Sensor(67) = 7949
        InitValue_Config_Sensor(68) = 0           '温度
        InitValue_Config_Sensor(69) = 100
        InitValue_Config_Sensor(70) = 200
        InitValue_Config_Sensor(71) = 300
        InitValue_Config_Sensor(72) = 400
        InitValue_Config_Sensor(73) = 500
        InitValue_Config_Sensor(74) = 700
        InitValue_Config_Sensor(75) = 900
        InitValue_Config_Sensor(76) = 8224
        InitValue_Config_Sensor(77) = 8224
        InitValue_Config_Sensor(78) = 8224
        InitValue_Config_Sensor(79) = 8224
        InitValue_Config_Sensor(80) = 8224
        InitValue_Config_Sensor(81) = 8224
        InitValue_Config_Sensor(82) = 8224
        InitValue_Config_Sensor(83) = 8224
        InitValue_Config_Sensor(84) = 8224
        InitValue_Config_Sensor(85) = 8224
        ' Index 86 = 2 × 43 starts the third 43-word block (86–128), which has no label comment.
        ' Its last ten words, 119–128, are again 8224, so the block labelled 传感器 3 begins at 129 =
        ' 3 × 43.
        InitValue_Config_Sensor(86) = 3
        InitValue_Config_Sensor(87) = 1
        InitValue_Config_Sensor(88) = 0
        InitValue_Config_Sensor(89) = 0
        InitValue_Config_Sensor(90) = 0
        InitValue_Config_Sensor(91) = 0
        InitValue_Config_Sensor(92) = 0
        InitValue_Config_Sensor(93) = 8
        InitValue_Config_Sensor(94) = 5
        InitValue_Config_Sensor(95) = 0
        InitValue_Config_Sensor(96) = 0
        InitValue_Config_Sensor(97) = 0
        InitValue_Config_Sensor(98) = 0
        InitValue_Config_Sensor(99) = 1
        InitValue_Config_Sensor(100) = 10
        InitValue_Config_Sensor(101) = 15
        InitValue_Config_Sensor(102) = 5
        InitValue_Config_Sensor(103) = 5
        InitValue_Config_Sensor(104) = 11
        InitValue_Config_Sensor(105) = 21
        InitValue_Config_Sensor(106) = 31
        InitValue_Config_Sensor(107) = 41
        InitValue_Config_Sensor(108) = 45
        InitValue_Config_Sensor(109) = 45
        InitValue_Config_Sensor(110) = 45
        InitValue_Config_Sensor(111) = 0
        InitValue_Config_Sensor(112) = 14
        InitValue_Config_Sensor(113) = 40
        InitValue_Config_Sensor(114) = 65
        InitValue_Config_Sensor(115) = 90
        InitValue_Config_Sensor(116) = 100
        InitValue_Config_Sensor(117) = 100
        InitValue_Config_Sensor(118) = 100
        InitValue_Config_Sensor(119) = 8224
        InitValue_Config_Sensor(120) = 8224
        InitValue_Config_Sensor(121) = 8224
        InitValue_Config_Sensor(122) = 8224
        InitValue_Config_Sensor(123) = 8224
        InitValue_Config_Sensor(124) = 8224
        InitValue_Config_Sensor(125) = 8224
        InitValue_Config_Sensor(126) = 8224
        InitValue_Config_Sensor(127) = 8224
        InitValue_Config_Sensor(128) = 8224
        InitValue_Config_Sensor(129) = 0        '传感器 3
        InitValue_Config_Sensor(130) = 1          '测量类型--4-20MA
        InitValue_Config_Sensor(131) = 0          '传感器类型
        InitValue_Config_Sensor(132) = 0          '工程单位
        InitValue_Config_Sensor(133) = 100
        InitValue_Config_Sensor(134) = 5
        InitValue_Config_Sensor(135) = 0
        InitValue_Config_Sensor(136) = 10
        InitValue_Config_Sensor(137) = 5
        InitValue_Config_Sensor(138) = 0
        InitValue_Config_Sensor(139) = 90
        InitValue_Config_Sensor(140) = 80
        InitValue_Config_Sensor(141) = 5          '量程上下限
        InitValue_Config_Sensor(142) = 0
        InitValue_Config_Sensor(143) = 20
        InitValue_Config_Sensor(144) = 30
        ' From 145 onward this block repeats the words found at 102 onward, 43 positions earlier
        ' (5, 5, 11, 21, … 100), up to the filler at 162.
        InitValue_Config_Sensor(145) = 5
        InitValue_Config_Sensor(146) = 5
        InitValue_Config_Sensor(147) = 11
        InitValue_Config_Sensor(148) = 21
        InitValue_Config_Sensor(149) = 31
        InitValue_Config_Sensor(150) = 41
        InitValue_Config_Sensor(151) = 45
        InitValue_Config_Sensor(152) = 45
        InitValue_Config_Sensor(153) = 45
        InitValue_Config_Sensor(154) = 0
        InitValue_Config_Sensor(155) = 14
        InitValue_Config_Sensor(156) = 40
        InitValue_Config_Sensor(157) = 65
        InitValue_Config_Sensor(158) = 90
        InitValue_Config_Sensor(159) = 100
        InitValue_Config_Sensor(160) = 100
        InitValue_Config_Sensor(161) = 100
        InitValue_Config_Sensor(162) = 8224
        InitValue_Config_Sensor(163) = 8224
        InitValue_Config_Sensor(164) = 8224
        InitValue_Config_Sensor(165) = 8224
        InitValue_Config_Sensor(166) = 8224
        InitValue_Config_Sensor(167) = 8224
        InitValue_Config_Sensor(168) = 8224
        InitValue_Config_Sensor(169) = 8224
        InitValue_Config_Sensor(170) = 8224
        InitValue_Config_Sensor(171) = 8224
        ' Block 4 spans 172–214. Its words at 176–187 equal those at 133–144 in block 3 (100, 5,
        ' 0, 10, … 30), 43 positions earlier.
        InitValue_Config_Sensor(172) = 0         '传感器 4
        InitValue_Config_Sensor(173) = 0           '测量类型
        InitValue_Config_Sensor(174) = 0           '传感器类型
        InitValue_Config_Sensor(175) = 0           '工程单位
        InitValue_Config_Sensor(176) = 100
        InitValue_Config_Sensor(177) = 5
        InitValue_Config_Sensor(178) = 0
        InitValue_Config_Sensor(179) = 10
        InitValue_Config_Sensor(180) = 5
        InitValue_Config_Sensor(181) = 0
        InitValue_Config_Sensor(182) = 90
        InitValue_Config_Sensor(183) = 80
        InitValue_Config_Sensor(184) = 5           '量程上下限
        InitValue_Config_Sensor(185) = 0
        InitValue_Config_Sensor(186) = 20
        InitValue_Config_Sensor(187) = 30
        InitValue_Config_Sensor(188) = 5
        InitValue_Config_Sensor(189) = 0
        InitValue_Config_Sensor(190) = 21
        InitValue_Config_Sensor(191) = 28
        InitValue_Config_Sensor(192) = 39
        InitValue_Config_Sensor(193) = 56
        InitValue_Config_Sensor(194) = 116
        InitValue_Config_Sensor(195) = 258
        InitValue_Config_Sensor(196) = 300
        InitValue_Config_Sensor(197) = 140
        InitValue_Config_Sensor(198) = 110
        InitValue_Config_Sensor(199) = 100
        InitValue_Config_Sensor(200) = 90
        InitValue_Config_Sensor(201) = 80
        InitValue_Config_Sensor(202) = 60
        InitValue_Config_Sensor(203) = 40
        InitValue_Config_Sensor(204) = 20
        InitValue_Config_Sensor(205) = 8224
        InitValue_Config_Sensor(206) = 8224
        InitValue_Config_Sensor(207) = 8224
        InitValue_Config_Sensor(208) = 8224
        InitValue_Config_Sensor(209) = 8224
        InitValue_Config_Sensor(210) = 8224
        InitValue_Config_Sensor(211) = 8224
        InitValue_Config_Sensor(212) = 8224
        InitValue_Config_Sensor(213) = 8224
        InitValue_Config_Sensor(214) = 8224
        ' Block 5 spans 215–257. From 219 on it repeats block 4 word for word at +43, e.g. 300 at
        ' 196 and at 239, including the ten 8224 words at 248–257.
        InitValue_Config_Sensor(215) = 0         '传感器 5
        InitValue_Config_Sensor(216) = 0           '测量类型--无
        InitValue_Config_Sensor(217) = 0           '传感器类型
        InitValue_Config_Sensor(218) = 0           '标定曲线
        InitValue_Config_Sensor(219) = 100
        InitValue_Config_Sensor(220) = 5
        InitValue_Config_Sensor(221) = 0
        InitValue_Config_Sensor(222) = 10
        InitValue_Config_Sensor(223) = 5
        InitValue_Config_Sensor(224) = 0
        InitValue_Config_Sensor(225) = 90
        InitValue_Config_Sensor(226) = 80
        InitValue_Config_Sensor(227) = 5           '量程上下限
        InitValue_Config_Sensor(228) = 0
        InitValue_Config_Sensor(229) = 20
        InitValue_Config_Sensor(230) = 30
        InitValue_Config_Sensor(231) = 5
        InitValue_Config_Sensor(232) = 0
        InitValue_Config_Sensor(233) = 21
        InitValue_Config_Sensor(234) = 28
        InitValue_Config_Sensor(235) = 39
        InitValue_Config_Sensor(236) = 56
        InitValue_Config_Sensor(237) = 116
        InitValue_Config_Sensor(238) = 258
        InitValue_Config_Sensor(239) = 300
        InitValue_Config_Sensor(240) = 140
        InitValue_Config_Sensor(241) = 110
        InitValue_Config_Sensor(242) = 100
        InitValue_Config_Sensor(243) = 90
        InitValue_Config_Sensor(244) = 80
        InitValue_Config_Sensor(245) = 60
        InitValue_Config_Sensor(246) = 40
        InitValue_Config_Sensor(247) = 20
        InitValue_Config_Sensor(248) = 8224
        InitValue_Config_Sensor(249) = 8224
        InitValue_Config_Sensor(250) = 8224
        InitValue_Config_Sensor(251) = 8224
        InitValue_Config_Sensor(252) = 8224
        InitValue_Config_Sensor(253) = 8224
        InitValue_Config_Sensor(254) = 8224
        InitValue_Config_Sensor(255) = 8224
        InitValue_Config_Sensor(256) = 8224
        InitValue_Config_Sensor(257) = 8224
        ' Indices 258 and 259 follow the six blocks (6 × 43 = 258) and are the last two words of
        ' the array; the count of 260 passed below includes them.
        InitValue_Config_Sensor(258) = 2           '量程显示小数位数
        InitValue_Config_Sensor(259) = 2
        ' Input block 1 covers words 0–14. Across the six blocks, the first word runs 7, 8, 9, 10,
        ' 0, 0, and words 5–14 of each block are filler.
        InitValue_Config_Input(0) = 7            '传感器1
        InitValue_Config_Input(1) = 0
        InitValue_Config_Input(2) = 0
        InitValue_Config_Input(3) = 0
        ' The value 20 at offset 4 appears at indices 4, 19, 34, 49, 64 and 79, 15 apart, matching
        ' the block stride.
        InitValue_Config_Input(4) = 20
        InitValue_Config_Input(5) = 8224
        InitValue_Config_Input(6) = 8224
        InitValue_Config_Input(7) = 8224
        InitValue_Config_Input(8) = 8224
        InitValue_Config_Input(9) = 8224
        InitValue_Config_Input(10) = 8224
        InitValue_Config_Input(11) = 8224
        InitValue_Config_Input(12) = 8224
        InitValue_Config_Input(13) = 8224
        InitValue_Config_Input(14) = 8224
        InitValue_Config_Input(15) = 8          '传感器1
        InitValue_Config_Input(16) = 0
        InitValue_Config_Input(17) = 0
        InitValue_Config_Input(18) = 0
        InitValue_Config_Input(19) = 20
        InitValue_Config_Input(20) = 8224
        InitValue_Config_Input(21) = 8224
        InitValue_Config_Input(22) = 8224
        InitValue_Config_Input(23) = 8224
        InitValue_Config_Input(24) = 8224
        InitValue_Config_Input(25) = 8224
        InitValue_Config_Input(26) = 8224
        InitValue_Config_Input(27) = 8224
        InitValue_Config_Input(28) = 8224
        InitValue_Config_Input(29) = 8224
        InitValue_Config_Input(30) = 9          '传感器1
        InitValue_Config_Input(31) = 0
        InitValue_Config_Input(32) = 0
        InitValue_Config_Input(33) = 0
        InitValue_Config_Input(34) = 20
        InitValue_Config_Input(35) = 8224
        InitValue_Config_Input(36) = 8224
        InitValue_Config_Input(37) = 8224
        InitValue_Config_Input(38) = 8224
        InitValue_Config_Input(39) = 8224
        InitValue_Config_Input(40) = 8224
        InitValue_Config_Input(41) = 8224
        InitValue_Config_Input(42) = 8224
        InitValue_Config_Input(43) = 8224
        InitValue_Config_Input(44) = 8224
        InitValue_Config_Input(45) = 10          '传感器1
        InitValue_Config_Input(46) = 0
        ' Block 4 (45–59) is the first block with a non-zero third word, 2. Blocks 5 and 6 also
        ' hold 2 there and differ only in the fourth word: 1 at 63 and 2 at 78.
        InitValue_Config_Input(47) = 2
        InitValue_Config_Input(48) = 0
        InitValue_Config_Input(49) = 20
        InitValue_Config_Input(50) = 8224
        InitValue_Config_Input(51) = 8224
        InitValue_Config_Input(52) = 8224
        InitValue_Config_Input(53) = 8224
        InitValue_Config_Input(54) = 8224
        InitValue_Config_Input(55) = 8224
        InitValue_Config_Input(56) = 8224
        InitValue_Config_Input(57) = 8224
        InitValue_Config_Input(58) = 8224
        InitValue_Config_Input(59) = 8224
        InitValue_Config_Input(60) = 0
        InitValue_Config_Input(61) = 0
        InitValue_Config_Input(62) = 2
        InitValue_Config_Input(63) = 1
        InitValue_Config_Input(64) = 20
        InitValue_Config_Input(65) = 8224
        InitValue_Config_Input(66) = 8224
        InitValue_Config_Input(67) = 8224
        InitValue_Config_Input(68) = 8224
        InitValue_Config_Input(69) = 8224
        InitValue_Config_Input(70) = 8224
        InitValue_Config_Input(71) = 8224
        InitValue_Config_Input(72) = 8224
        InitValue_Config_Input(73) = 8224
        InitValue_Config_Input(74) = 8224
        InitValue_Config_Input(75) = 0
        InitValue_Config_Input(76) = 0
        InitValue_Config_Input(77) = 2
        InitValue_Config_Input(78) = 2
        InitValue_Config_Input(79) = 20
        InitValue_Config_Input(80) = 8224
        InitValue_Config_Input(81) = 8224
        InitValue_Config_Input(82) = 8224
        InitValue_Config_Input(83) = 8224
        InitValue_Config_Input(84) = 8224
        InitValue_Config_Input(85) = 8224
        InitValue_Config_Input(86) = 8224
        InitValue_Config_Input(87) = 8224
        InitValue_Config_Input(88) = 8224
        InitValue_Config_Input(89) = 8224
        ' Each call clears all six Config_string texts, while Monitor_string is left untouched.
        ' Because Config_string is a module-level structure field, its members are assigned in
        ' place.
        Config_string.传感器1字符串 = ""
        Config_string.传感器2字符串 = ""
        Config_string.传感器3字符串 = ""
        Config_string.传感器4字符串 = ""
        Config_string.传感器5字符串 = ""
        Config_string.传感器6字符串 = ""
        ' In every output pair the first word is 0. The second word is 1, 2 and 3 for 继电器1–3 and 0
        ' for the other four pairs.
        InitValue_Config_Output(0) = 0           '继电器1
        InitValue_Config_Output(1) = 1
        InitValue_Config_Output(2) = 0           '继电器2
        InitValue_Config_Output(3) = 2
        InitValue_Config_Output(4) = 0           '继电器3
        InitValue_Config_Output(5) = 3
        InitValue_Config_Output(6) = 0           '继电器4
        InitValue_Config_Output(7) = 0
        InitValue_Config_Output(8) = 0           '继电器5
        InitValue_Config_Output(9) = 0
        InitValue_Config_Output(10) = 0           '发送类型继电器
        InitValue_Config_Output(11) = 0
        InitValue_Config_Output(12) = 0           '204A数据类型继电器
        InitValue_Config_Output(13) = 0

        ' Construction starts only after every array element has been written. Each call passes
        ' the array, its start address from Mod_Enum_HEM4100EX, a word count equal to the declared
        ' upper bound plus one (Bypass: 26 + 1 = 27) and a name string.
        BigConfig_Bypass = New BigConfig(InitValue_Config_Bypass, Mod_Enum_HEM4100EX.Addr_Config_Bypass, 27, "Bypass")
        BigConfig_Module = New BigConfig(InitValue_Config_Module, Mod_Enum_HEM4100EX.Addr_Config_Module, 13, "Module")
        BigConfig_Sensor = New BigConfig(InitValue_Config_Sensor, Mod_Enum_HEM4100EX.Addr_Config_Sensor, 260, "Sensor")
        ' Input is declared with upper bound 89, so its count is 90, which is 6 blocks × 15 words.
        BigConfig_Input = New BigConfig(InitValue_Config_Input, Mod_Enum_HEM4100EX.Addr_Config_Input, 90, "Input")
        BigConfig_Output = New BigConfig(InitValue_Config_Output, Mod_Enum_HEM4100EX.Addr_Config_Output, 14, "Output")
    End Sub
End Module
