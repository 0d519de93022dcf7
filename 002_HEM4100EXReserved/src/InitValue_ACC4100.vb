''' <summary>
''' Holds the factory-default configuration for the ACC4100 as seven public UShort tables, one per
''' configuration area, and turns each table into a BigConfig object. SetInitvalue writes a literal
''' into every slot of every table and clears nine display strings in Define_ACC4100.Config_string.
''' Only then does it build one BigConfig per table from four things: the array, a base address from
''' Mod_Enum_ACC4100, a word count and a name. The results replace the seven BigConfig_* fields on
''' Define_ACC4100, so one call restores all defaults. Several tables repeat a fixed-size block
''' layout padded with the value 8224, and the tables stay readable after the call.
''' </summary>
Module InitValue_ACC4100

    ''' <summary>
    ''' Each size here must equal the word count passed to BigConfig at the end of SetInitvalue.
    ''' Resize both together, or the block length no longer matches the table.
    ''' </summary>
    Public InitValue_Config_Timer(13) As UShort
    ''' <summary>
    ''' Upper bound 56 gives 57 words (indices 0 to 56), which is where the 57 for Engine comes
    ''' from. Elements are UShort, so every literal written here must lie between 0 and 65535. A
    ''' constant outside that range will not compile. The largest default in this module is 8224.
    ''' </summary>
    Public InitValue_Config_Engine(56) As UShort
    ''' <summary>
    ''' 25 words. Slots 0 to 9 are single settings, followed by three five-word groups that start at
    ''' 10, 15 and 20.
    ''' </summary>
    Public InitValue_Config_Module(24) As UShort
    ''' <summary>
    ''' 371 words in this layout: a 52-word first block at 0 to 51, then seven 44-word blocks
    ''' starting at 52, 96, 140, 184, 228, 272 and 316, then an 11-word tail at 360 to 370. Check:
    ''' 52 + 7 × 44 + 11 = 371.
    ''' </summary>
    Public InitValue_Config_Sensor(370) As UShort
    ''' <summary>
    ''' 75 words as five 15-word blocks, one per switch input. Input n starts at 15 × (n − 1), so
    ''' input 4 starts at 45.
    ''' </summary>
    Public InitValue_Config_Input(74) As UShort
    ''' <summary>
    ''' 86 words. Only indices 1, 3, 5, 7, 9 and 11 receive nonzero defaults; every other slot is
    ''' set to 0.
    ''' </summary>
    Public InitValue_Config_Output(85) As UShort
    ''' <summary>
    ''' 200 words as ten 20-word blocks. Block k, counting from 0, starts at 20 × k, so the last
    ''' block starts at 180.
    ''' </summary>
    Public InitValue_Config_Maintain(199) As UShort

    ''' <summary>
    ''' Assigns every slot of all seven tables with a literal and clears nine label strings. It
    ''' builds the seven BigConfig objects last, so each one is made from a fully populated array.
    ''' No value written here depends on earlier state. Calling it again rewrites every slot with
    ''' the same literals and replaces each Define_ACC4100.BigConfig_* field with a new instance.
    ''' </summary>
    Public Sub SetInitvalue()

        '--------------------滑油系统----------------------------------------------------------------------------------------

        InitValue_Config_Timer(0) = 1       '选择启动马达（默认1号马达）1-5
        InitValue_Config_Timer(1) = 1       '马达数量（默认1）1-5
        InitValue_Config_Timer(2) = 0       '马达切换方式（外部切换或内部切换）0-内部,1-外部
        InitValue_Config_Timer(3) = 1       '选择crank方式：（起动机）1 螺旋桨启动 0空气压力启动
        InitValue_Config_Timer(4) = 8       '默认起动最大次数 crank次数 0-15
        ' Slots 5, 6 and 7 are three independent words that happen to share the value 10. Changing
        ' one leaves the other two at 10.
        InitValue_Config_Timer(5) = 10      '连续两次起动时间间隔（awu） 0-250
        InitValue_Config_Timer(6) = 10      '连续两次起动时间间隔（rs1） 0-250
        InitValue_Config_Timer(7) = 10      '连续两次起动时间间隔（rs2） 0-250
        ' Slots 8 and 9 start at 0, the bottom of the 0 to 250 range stated for them.
        InitValue_Config_Timer(8) = 0       '起动前预热时间(s)  0-250
        InitValue_Config_Timer(9) = 0       '发动机加载过度时间(s)  0-250
        ' After the start intervals, slots 10 and 11 are the only nonzero timer defaults: 10 and
        ' 20 seconds.
        InitValue_Config_Timer(10) = 10     '旁通关闭延时(s)
        InitValue_Config_Timer(11) = 20     'for safe shutdown countdown (s)
        InitValue_Config_Timer(12) = 0      '停机油泵后操作时间
        ' Index 13 is the Timer upper bound. A new timer setting means raising both this bound and
        ' the 14 passed for Timer when its BigConfig is built.
        InitValue_Config_Timer(13) = 0      '停机冷却泵后操作时间


        ' Every index from 0 to 56 is written below. Slots without comments, such as 11 to 13, 15
        ' and 19 to 22, still carry defaults that go into the Engine BigConfig. Their position
        ' alone identifies them to whatever reads the block.
        InitValue_Config_Engine(0) = 34     '发动机类型 34D&4-ACC4100 (0:Customer Define )
        InitValue_Config_Engine(1) = 0      '是否允许主机甩车（1允许，0禁止）
        ' The value 2200 appears in four separate words across two arrays: Engine slot 4 and
        ' Module slots 11, 16 and 21. Editing one copy leaves the other three unchanged.
        InitValue_Config_Engine(2) = 904    '发动机转速
        ' Slots 3 and 4 (1180 and 2200) are two separate speed points. The bypass point in slot 8
        ' (1140) sits 40 below slot 3.
        InitValue_Config_Engine(3) = 1180   '发电机过速点   for over speed shutdown 转速 (rpm)
        InitValue_Config_Engine(4) = 2200   '发动机过速点（std.engine speed x 120%）发动机过速点
        InitValue_Config_Engine(5) = 5      '过时点报警类型（0-1）
        InitValue_Config_Engine(6) = 0      '是否触发发电机过时点报警（0-1）
        InitValue_Config_Engine(7) = 1      'bypass 过速旁通
        InitValue_Config_Engine(8) = 1140   '旁通点
        InitValue_Config_Engine(9) = 2      'overspeed By-Pass
        InitValue_Config_Engine(10) = 0     '时间延时
        ' Slots 11, 12 and 13 hold 500, 3 and 1 with no description. They are sent as part of the
        ' 57-word Engine block like any other slot.
        InitValue_Config_Engine(11) = 500
        InitValue_Config_Engine(12) = 3
        InitValue_Config_Engine(13) = 1
        ' Slots 14 and 15 hold 1100 and 1080, a spacing of 20. Slot 16 follows with 5.
        InitValue_Config_Engine(14) = 1100  '发电机进入隔离的灵敏度   isolation sensor setting
        InitValue_Config_Engine(15) = 1080
        InitValue_Config_Engine(16) = 5     '进入隔离后，发电机单元脱扣，直接跳到停机阶段
        InitValue_Config_Engine(17) = 0     '是否触发isolation by-pass alarm
        ' Slots 18 to 22 hold 550, 600, 5, 240 and 1, and only the first is commented.
        InitValue_Config_Engine(18) = 550   '设置同步发电机功能
        InitValue_Config_Engine(19) = 600
        InitValue_Config_Engine(20) = 5
        InitValue_Config_Engine(21) = 240
        InitValue_Config_Engine(22) = 1
        InitValue_Config_Engine(23) = 120   '发电机功率
        ' Slot 24 (115) sits 5 below the 120 in slot 23. Slot 25 then gives 60.
        InitValue_Config_Engine(24) = 115   '反向功率 (Load x 5%) ramp 5% 坡度
        InitValue_Config_Engine(25) = 60    '功率延时 (s)
        InitValue_Config_Engine(26) = 1
        ' Slots 27 to 29 (85, 90, 60) and slots 31 to 33 (80, 100, 10) form two three-word groups.
        ' Each group is preceded by a word set to 1, at slots 26 and 30.
        InitValue_Config_Engine(27) = 85    '负载下降（kW）
        InitValue_Config_Engine(28) = 90
        InitValue_Config_Engine(29) = 60
        InitValue_Config_Engine(30) = 1
        InitValue_Config_Engine(31) = 80    '负载提升（kW）
        InitValue_Config_Engine(32) = 100
        InitValue_Config_Engine(33) = 10
        InitValue_Config_Engine(34) = 3
        InitValue_Config_Engine(35) = 2
        InitValue_Config_Engine(36) = 0
        InitValue_Config_Engine(37) = 24
        InitValue_Config_Engine(38) = 200
        InitValue_Config_Engine(39) = 0
        InitValue_Config_Engine(40) = 180
        InitValue_Config_Engine(41) = 1
        InitValue_Config_Engine(42) = 70
        InitValue_Config_Engine(43) = 0
        InitValue_Config_Engine(44) = 0
        InitValue_Config_Engine(45) = 0
        InitValue_Config_Engine(46) = 0
        ' Slots 49 and 50 (700, 600) repeat the pair held at Module slots 13 and 14, but the two
        ' arrays are independent.
        InitValue_Config_Engine(47) = 150
        InitValue_Config_Engine(48) = 30
        InitValue_Config_Engine(49) = 700
        InitValue_Config_Engine(50) = 600
        InitValue_Config_Engine(51) = 2
        InitValue_Config_Engine(52) = 5
        InitValue_Config_Engine(53) = 0
        InitValue_Config_Engine(54) = 90
        InitValue_Config_Engine(55) = 100
        ' Index 56 closes the Engine table and matches the 57 given for Engine when its BigConfig
        ' is built.
        InitValue_Config_Engine(56) = 70


        InitValue_Config_Module(0) = 0      '选择硬件  1-ACC4100, 0-others
        InitValue_Config_Module(1) = 1      '通道数量
        InitValue_Config_Module(2) = 0      '网络ID
        InitValue_Config_Module(3) = 1234   '网络密码
        InitValue_Config_Module(4) = 0      'CAN1地址编码
        ' Slots 5, 6 and 7 each hold 5. Slot 7 has no description but is its own word with the
        ' same default.
        InitValue_Config_Module(5) = 5      'CAN1油泵最大待机数
        InitValue_Config_Module(6) = 5      'CAN2冷却泵最大待机数
        InitValue_Config_Module(7) = 5
        InitValue_Config_Module(8) = 0      '定时待机开关（默认关）
        InitValue_Config_Module(9) = 1234   '面板按键密码
        ' Slots 10 to 14, 15 to 19 and 20 to 24 are three five-word groups with identical
        ' defaults: 0, 2200, 70, 700, 600. Group g (0 to 2) starts at 10 + 5 × g. Each group opens
        ' with a 0 in the slot its comment describes as an enable choice.
        InitValue_Config_Module(10) = 0     '是否启用转速与功率曲线
        InitValue_Config_Module(11) = 2200  '转速最高设置点RPM
        InitValue_Config_Module(12) = 70     '温度最高限制点（默认70）
        InitValue_Config_Module(13) = 700   '燃油量控制进入设置点
        InitValue_Config_Module(14) = 600
        InitValue_Config_Module(15) = 0     '是否启用曲轴箱压力与功率曲线
        InitValue_Config_Module(16) = 2200  '转速最高设置点RPM
        InitValue_Config_Module(17) = 70     '温度最高限制点（默认70）
        InitValue_Config_Module(18) = 700   '燃油量控制进入设置点
        InitValue_Config_Module(19) = 600
        InitValue_Config_Module(20) = 0     '是否启用排气温度与功率曲线
        InitValue_Config_Module(21) = 2200  '转速最高设置点RPM
        InitValue_Config_Module(22) = 70     '温度最高限制点（默认70）
        InitValue_Config_Module(23) = 700   '燃油量控制进入设置点
        InitValue_Config_Module(24) = 600

        ' AI1 uses slots 0 to 51. That is the 44-word layout reused by every later block (0 to
        ' 43), plus eight extra words at 44 to 51. Slot n of AI1 lines up with slot n + 52 of AI2
        ' for n from 0 to 43, as the matching comments show.
        InitValue_Config_Sensor(0) = 1       'AI1模块使能（默认1-开，0-关）
        InitValue_Config_Sensor(1) = 9       'AI1配置＝默认AI1-油压kpa
        InitValue_Config_Sensor(2) = 0       'AI1告警使能（默认0-开，1=默认关）
        InitValue_Config_Sensor(3) = 0       'AI1关机使能（默认0-开，1=默认关）
        InitValue_Config_Sensor(4) = 1       'AI1传感器压力源：1-下系统传输压力
        ' 98 is the channel for the pressure source chosen in the previous slot. In AI2 the
        ' matching slots 56 and 57 are both 0.
        InitValue_Config_Sensor(5) = 98      'AI1源压力通道
        InitValue_Config_Sensor(6) = 3       'AI1压力/温度：默认3-BAR（即默认油压单位BAR）
        InitValue_Config_Sensor(7) = 0       'AI1告警设置：1-油压/ 2-转速/ 3-功率
        InitValue_Config_Sensor(8) = 0       'AI1告警切换控制器：1-启用, 0-默认off
        InitValue_Config_Sensor(9) = 0       'AI1告警产生怠速0-关闭，1-启用
        InitValue_Config_Sensor(10) = 1       'AI1告警使能（默认0-开，1-关）
        ' Alarm set 95 and reset 93 leave a gap of 2 between the two thresholds.
        InitValue_Config_Sensor(11) = 95     'AI1告警设置值：95psi =6.5bar
        InitValue_Config_Sensor(12) = 93     'AI1告警复位值：93psi=6.4bar
        InitValue_Config_Sensor(13) = 5      'AI1告警延时5Sec
        InitValue_Config_Sensor(14) = 0      'AI1告警动作时间：默认0
        ' This shutdown pair runs the other way from the alarm pair: reset (75) is 5 above set
        ' (70).
        InitValue_Config_Sensor(15) = 70      'AI1关机设置值：流量:  73.8%
        InitValue_Config_Sensor(16) = 75     'AI1关机复位值：
        InitValue_Config_Sensor(17) = 5      'AI1关机延时5Sec
        ' Slots 18 to 25 step from 10 to 80 by 10, one value per band named in the comments, and
        ' slots 26 to 33 repeat the same ramp for the derate bands. Every later 44-word block
        ' carries that ramp at its offsets 18 to 33, except the block at 140. That block holds 40,
        ' seven 200s, 0 and seven 2500s there instead.
        InitValue_Config_Sensor(18) = 10      'AI1关机 idle  动作时间：默认10
        InitValue_Config_Sensor(19) = 20      'AI1关机 750 RPM 动作时间：默认20
        InitValue_Config_Sensor(20) = 30      'AI1关机 1200 RPM 动作时间：默认30
        InitValue_Config_Sensor(21) = 40      'AI1关机 1500 RPM动作时间：默认40
        InitValue_Config_Sensor(22) = 50      'AI1关机 1800 RPM动作时间：默认50
        InitValue_Config_Sensor(23) = 60      'AI1关机 2100 RPM动作时间：默认60
        InitValue_Config_Sensor(24) = 70      'AI1关机 75%动作时间：默认70
        InitValue_Config_Sensor(25) = 80      'AI1关机 85-105%动作时间：默认80
        InitValue_Config_Sensor(26) = 10      'AI1减载  idle  动作时间：默认10
        InitValue_Config_Sensor(27) = 20      'AI1减载750 RPM 动作时间：默认20
        InitValue_Config_Sensor(28) = 30      'AI1减载 1200 RPM 动作时间：默认30
        InitValue_Config_Sensor(29) = 40      'AI1减载 1500 RPM动作时间：默认40
        InitValue_Config_Sensor(30) = 50      'AI1减载 1800 RPM动作时间：默认50
        InitValue_Config_Sensor(31) = 60      'AI1减载 2100 RPM动作时间：默认60
        InitValue_Config_Sensor(32) = 70      'AI1减载 75%动作时间：默认70
        InitValue_Config_Sensor(33) = 80      'AI1减载 85-105%动作时间：默认80
        ' Slots 34 to 43 all hold 8224. Every 44-word block in this table ends with the same ten
        ' words of 8224 at its offsets 34 to 43.
        InitValue_Config_Sensor(34) = 8224     'AI1告警 idle  动作时间
        InitValue_Config_Sensor(35) = 8224    'AI1告警750 RPM 动作时间
        InitValue_Config_Sensor(36) = 8224    'AI1告警 1200 RPM 动作时间
        InitValue_Config_Sensor(37) = 8224     'AI1告警 1500 RPM动作时间
        InitValue_Config_Sensor(38) = 8224     'AI1告警 1800 RPM动作时间
        InitValue_Config_Sensor(39) = 8224     'AI1告警 2100 RPM动作时间
        InitValue_Config_Sensor(40) = 8224     'AI1告警 75%动作时间
        InitValue_Config_Sensor(41) = 8224    'AI1告警 85-105%动作时间
        InitValue_Config_Sensor(42) = 8224     'AI1手动关机 手动动作时间
        InitValue_Config_Sensor(43) = 8224     'AI1关机 加载速度动作时间
        ' Slots 44 to 51 exist only in AI1, which is why AI2 begins at 52 instead of 44. Removing
        ' or adding a word here would shift every later sensor slot and the 371 count.
        InitValue_Config_Sensor(44) = 0     'AI1手动加载速度100%
        InitValue_Config_Sensor(45) = 50     'AI1手动加载速度1800rpm
        InitValue_Config_Sensor(46) = 55     'AI1手动加载速度1500rpm
        InitValue_Config_Sensor(47) = 60      'AI1手动加载速度1200rpm
        InitValue_Config_Sensor(48) = 0
        InitValue_Config_Sensor(49) = 80
        InitValue_Config_Sensor(50) = 75
        InitValue_Config_Sensor(51) = 60      '减载手动速度0
        ' The first 44-word block starts here. From this point a slot's offset within its block is
        ' (index − 52) mod 44. For example, index 60 is offset 8, the same role as AI1 slot 8
        ' according to both comments.
        InitValue_Config_Sensor(52) = 2       'AI2模块使能
        InitValue_Config_Sensor(53) = 9       'AI2配置＝默认AI2-油压kpa
        InitValue_Config_Sensor(54) = 0      'AI2告警使能（默认0-开，1=默认关）
        InitValue_Config_Sensor(55) = 0       'AI2关机使能（默认0-开，1=默认关）
        InitValue_Config_Sensor(56) = 0     'AI2传感器压力源
        InitValue_Config_Sensor(57) = 0      'AI2源压力通道
        InitValue_Config_Sensor(58) = 0       'AI2压力/温度
        InitValue_Config_Sensor(59) = 1       'AI2告警设置：1-油压/ 2-转速/ 3-功率
        InitValue_Config_Sensor(60) = 103       'AI2告警切换控制器
        InitValue_Config_Sensor(61) = 3       'AI2告警产生怠速
        InitValue_Config_Sensor(62) = 0       'AI2告警使能（默认0-开，1-关）
        InitValue_Config_Sensor(63) = 0      'AI2告警设置值
        InitValue_Config_Sensor(64) = 0      'AI2告警复位值
        InitValue_Config_Sensor(65) = 0       'AI2告警延时
        InitValue_Config_Sensor(66) = 1       'AI2告警动作时间
        ' Shutdown set 124 and reset 138 put reset 14 above set, the same direction as AI1's 70
        ' and 75.
        InitValue_Config_Sensor(67) = 124      'AI2关机设置值
        InitValue_Config_Sensor(68) = 138      'AI2关机复位值：
        InitValue_Config_Sensor(69) = 5       'AI2关机延时5Sec
        InitValue_Config_Sensor(70) = 10      'AI2关机 idle  动作时间：默认10
        InitValue_Config_Sensor(71) = 20      'AI2关机 750 RPM 动作时间：默认20
        InitValue_Config_Sensor(72) = 30       'AI2关机 1200 RPM 动作时间：默认30
        InitValue_Config_Sensor(73) = 40       'AI2关机 1500 RPM动作时间：默认40
        InitValue_Config_Sensor(74) = 50       'AI2关机 1800 RPM动作时间：默认50
        InitValue_Config_Sensor(75) = 60       'AI2关机 2100 RPM动作时间：默认60
        InitValue_Config_Sensor(76) = 70       'AI2关机 75%动作时间：默认70
        InitValue_Config_Sensor(77) = 80       'AI2关机 85-105%动作时间：默认80
        InitValue_Config_Sensor(78) = 10      'AI2减载  idle  动作时间：默认10
        InitValue_Config_Sensor(79) = 20      'AI2减载750 RPM 动作时间：默认20
        InitValue_Config_Sensor(80) = 30      'AI2减载 1200 RPM 动作时间：默认30
        InitValue_Config_Sensor(81) = 40      'AI2减载 1500 RPM动作时间：默认40
        InitValue_Config_Sensor(82) = 50      'AI2减载 1800 RPM动作时间：默认50
        InitValue_Config_Sensor(83) = 60      'AI2减载 2100 RPM动作时间：默认60
        InitValue_Config_Sensor(84) = 70      'AI2减载 75%动作时间：默认70
        InitValue_Config_Sensor(85) = 80      'AI2减载 85-105%动作时间：默认80
        InitValue_Config_Sensor(86) = 8224      'AI2告警 idle  动作时间
        InitValue_Config_Sensor(87) = 8224    'AI2告警750 RPM 动作时间
        InitValue_Config_Sensor(88) = 8224     'AI2告警 1200 RPM 动作时间
        InitValue_Config_Sensor(89) = 8224    'AI2告警 1500 RPM动作时间
        InitValue_Config_Sensor(90) = 8224    'AI2告警 1800 RPM动作时间
        InitValue_Config_Sensor(91) = 8224    'AI2告警 2100 RPM动作时间
        InitValue_Config_Sensor(92) = 8224     'AI2告警 75%动作时间
        InitValue_Config_Sensor(93) = 8224    'AI2告警 85-105%动作时间
        InitValue_Config_Sensor(94) = 8224     'AI2手动关机 手动动作时间
        InitValue_Config_Sensor(95) = 8224     'AI2关机 加载速度动作时间
        ' Block b (b from 1) starts at 52 + 44 × b, so this block at 96 is b = 1. It carries no
        ' comments. Its offsets 2 to 43 match the blocks at 184, 228, 272 and 316 word for word,
        ' and only its first two words (5 and 4) differ from their 0 and 0.
        InitValue_Config_Sensor(96) = 5
        InitValue_Config_Sensor(97) = 4
        InitValue_Config_Sensor(98) = 0
        InitValue_Config_Sensor(99) = 0
        InitValue_Config_Sensor(100) = 0
        InitValue_Config_Sensor(101) = 100
        InitValue_Config_Sensor(102) = 5
        InitValue_Config_Sensor(103) = 0
        InitValue_Config_Sensor(104) = 10
        InitValue_Config_Sensor(105) = 5
        InitValue_Config_Sensor(106) = 0
        InitValue_Config_Sensor(107) = 90
        InitValue_Config_Sensor(108) = 80
        InitValue_Config_Sensor(109) = 5
        InitValue_Config_Sensor(110) = 0
        InitValue_Config_Sensor(111) = 20
        InitValue_Config_Sensor(112) = 30
        InitValue_Config_Sensor(113) = 5
        InitValue_Config_Sensor(114) = 10
        InitValue_Config_Sensor(115) = 20
        InitValue_Config_Sensor(116) = 30
        InitValue_Config_Sensor(117) = 40
        InitValue_Config_Sensor(118) = 50
        InitValue_Config_Sensor(119) = 60
        InitValue_Config_Sensor(120) = 70
        InitValue_Config_Sensor(121) = 80
        InitValue_Config_Sensor(122) = 10
        InitValue_Config_Sensor(123) = 20
        InitValue_Config_Sensor(124) = 30
        InitValue_Config_Sensor(125) = 40
        InitValue_Config_Sensor(126) = 50
        InitValue_Config_Sensor(127) = 60
        InitValue_Config_Sensor(128) = 70
        InitValue_Config_Sensor(129) = 80
        InitValue_Config_Sensor(130) = 8224
        InitValue_Config_Sensor(131) = 8224
        InitValue_Config_Sensor(132) = 8224
        InitValue_Config_Sensor(133) = 8224
        InitValue_Config_Sensor(134) = 8224
        InitValue_Config_Sensor(135) = 8224
        InitValue_Config_Sensor(136) = 8224
        InitValue_Config_Sensor(137) = 8224
        InitValue_Config_Sensor(138) = 8224
        InitValue_Config_Sensor(139) = 8224
        ' The block at 140 (b = 2) has its own thresholds: 6000, 5000, 4500, 200 and 300. It
        ' shares only its last ten words of 8224 with the other blocks, so copying defaults from a
        ' neighbouring block would not reproduce it.
        InitValue_Config_Sensor(140) = 4
        InitValue_Config_Sensor(141) = 2
        InitValue_Config_Sensor(142) = 0
        InitValue_Config_Sensor(143) = 0
        InitValue_Config_Sensor(144) = 0
        InitValue_Config_Sensor(145) = 6000
        InitValue_Config_Sensor(146) = 5
        InitValue_Config_Sensor(147) = 0
        ' Offset 8 in this block (index 148) holds 100. Block 1's offset 8 (index 104) holds 10,
        ' so equal offsets do not imply equal defaults across blocks.
        InitValue_Config_Sensor(148) = 100       '冷却出口
        InitValue_Config_Sensor(149) = 5
        InitValue_Config_Sensor(150) = 0
        InitValue_Config_Sensor(151) = 5000
        InitValue_Config_Sensor(152) = 4500
        InitValue_Config_Sensor(153) = 5
        InitValue_Config_Sensor(154) = 0
        InitValue_Config_Sensor(155) = 200
        InitValue_Config_Sensor(156) = 300
        InitValue_Config_Sensor(157) = 5
        InitValue_Config_Sensor(158) = 40
        InitValue_Config_Sensor(159) = 200
        InitValue_Config_Sensor(160) = 200
        InitValue_Config_Sensor(161) = 200
        InitValue_Config_Sensor(162) = 200
        InitValue_Config_Sensor(163) = 200
        InitValue_Config_Sensor(164) = 200
        InitValue_Config_Sensor(165) = 200
        InitValue_Config_Sensor(166) = 0
        InitValue_Config_Sensor(167) = 2500
        InitValue_Config_Sensor(168) = 2500
        InitValue_Config_Sensor(169) = 2500
        InitValue_Config_Sensor(170) = 2500
        InitValue_Config_Sensor(171) = 2500
        InitValue_Config_Sensor(172) = 2500
        InitValue_Config_Sensor(173) = 2500
        InitValue_Config_Sensor(174) = 8224
        InitValue_Config_Sensor(175) = 8224
        InitValue_Config_Sensor(176) = 8224
        InitValue_Config_Sensor(177) = 8224
        InitValue_Config_Sensor(178) = 8224
        InitValue_Config_Sensor(179) = 8224
        InitValue_Config_Sensor(180) = 8224
        InitValue_Config_Sensor(181) = 8224
        InitValue_Config_Sensor(182) = 8224
        InitValue_Config_Sensor(183) = 8224
        ' Start of block b = 3 at 52 + 44 × 3 = 184. This block and the three that follow are
        ' identical, so editing one default here changes only this block.
        InitValue_Config_Sensor(184) = 0
        InitValue_Config_Sensor(185) = 0
        InitValue_Config_Sensor(186) = 0
        InitValue_Config_Sensor(187) = 0
        InitValue_Config_Sensor(188) = 0
        InitValue_Config_Sensor(189) = 100
        InitValue_Config_Sensor(190) = 5
        InitValue_Config_Sensor(191) = 0
        InitValue_Config_Sensor(192) = 10
        InitValue_Config_Sensor(193) = 5
        InitValue_Config_Sensor(194) = 0
        InitValue_Config_Sensor(195) = 90
        InitValue_Config_Sensor(196) = 80
        InitValue_Config_Sensor(197) = 5
        InitValue_Config_Sensor(198) = 0
        InitValue_Config_Sensor(199) = 20
        InitValue_Config_Sensor(200) = 30
        InitValue_Config_Sensor(201) = 5
        InitValue_Config_Sensor(202) = 10
        InitValue_Config_Sensor(203) = 20
        InitValue_Config_Sensor(204) = 30
        InitValue_Config_Sensor(205) = 40
        InitValue_Config_Sensor(206) = 50
        InitValue_Config_Sensor(207) = 60
        InitValue_Config_Sensor(208) = 70
        InitValue_Config_Sensor(209) = 80
        InitValue_Config_Sensor(210) = 10
        InitValue_Config_Sensor(211) = 20
        InitValue_Config_Sensor(212) = 30
        InitValue_Config_Sensor(213) = 40
        InitValue_Config_Sensor(214) = 50
        InitValue_Config_Sensor(215) = 60
        InitValue_Config_Sensor(216) = 70
        InitValue_Config_Sensor(217) = 80
        InitValue_Config_Sensor(218) = 8224
        InitValue_Config_Sensor(219) = 8224
        InitValue_Config_Sensor(220) = 8224
        InitValue_Config_Sensor(221) = 8224
        InitValue_Config_Sensor(222) = 8224
        InitValue_Config_Sensor(223) = 8224
        InitValue_Config_Sensor(224) = 8224
        InitValue_Config_Sensor(225) = 8224
        InitValue_Config_Sensor(226) = 8224
        InitValue_Config_Sensor(227) = 8224
        ' Block b = 4 begins at 228 = 52 + 176.
        InitValue_Config_Sensor(228) = 0
        InitValue_Config_Sensor(229) = 0
        InitValue_Config_Sensor(230) = 0
        InitValue_Config_Sensor(231) = 0
        InitValue_Config_Sensor(232) = 0
        InitValue_Config_Sensor(233) = 100
        InitValue_Config_Sensor(234) = 5
        InitValue_Config_Sensor(235) = 0
        InitValue_Config_Sensor(236) = 10
        InitValue_Config_Sensor(237) = 5
        InitValue_Config_Sensor(238) = 0
        InitValue_Config_Sensor(239) = 90
        InitValue_Config_Sensor(240) = 80
        InitValue_Config_Sensor(241) = 5
        InitValue_Config_Sensor(242) = 0
        InitValue_Config_Sensor(243) = 20
        InitValue_Config_Sensor(244) = 30
        InitValue_Config_Sensor(245) = 5
        InitValue_Config_Sensor(246) = 10
        InitValue_Config_Sensor(247) = 20
        InitValue_Config_Sensor(248) = 30
        InitValue_Config_Sensor(249) = 40
        InitValue_Config_Sensor(250) = 50
        InitValue_Config_Sensor(251) = 60
        InitValue_Config_Sensor(252) = 70
        InitValue_Config_Sensor(253) = 80
        InitValue_Config_Sensor(254) = 10
        InitValue_Config_Sensor(255) = 20
        InitValue_Config_Sensor(256) = 30
        InitValue_Config_Sensor(257) = 40
        InitValue_Config_Sensor(258) = 50
        InitValue_Config_Sensor(259) = 60
        InitValue_Config_Sensor(260) = 70
        InitValue_Config_Sensor(261) = 80
        InitValue_Config_Sensor(262) = 8224
        InitValue_Config_Sensor(263) = 8224
        InitValue_Config_Sensor(264) = 8224
        InitValue_Config_Sensor(265) = 8224
        InitValue_Config_Sensor(266) = 8224
        InitValue_Config_Sensor(267) = 8224
        InitValue_Config_Sensor(268) = 8224
        InitValue_Config_Sensor(269) = 8224
        InitValue_Config_Sensor(270) = 8224
        InitValue_Config_Sensor(271) = 8224
        ' Block b = 5 begins at 272.
        InitValue_Config_Sensor(272) = 0
        InitValue_Config_Sensor(273) = 0
        InitValue_Config_Sensor(274) = 0
        InitValue_Config_Sensor(275) = 0
        InitValue_Config_Sensor(276) = 0
        InitValue_Config_Sensor(277) = 100
        InitValue_Config_Sensor(278) = 5
        InitValue_Config_Sensor(279) = 0
        InitValue_Config_Sensor(280) = 10
        InitValue_Config_Sensor(281) = 5
        InitValue_Config_Sensor(282) = 0
        InitValue_Config_Sensor(283) = 90
        InitValue_Config_Sensor(284) = 80
        InitValue_Config_Sensor(285) = 5
        InitValue_Config_Sensor(286) = 0
        InitValue_Config_Sensor(287) = 20
        InitValue_Config_Sensor(288) = 30
        InitValue_Config_Sensor(289) = 5
        InitValue_Config_Sensor(290) = 10
        InitValue_Config_Sensor(291) = 20
        InitValue_Config_Sensor(292) = 30
        InitValue_Config_Sensor(293) = 40
        InitValue_Config_Sensor(294) = 50
        InitValue_Config_Sensor(295) = 60
        InitValue_Config_Sensor(296) = 70
        InitValue_Config_Sensor(297) = 80
        InitValue_Config_Sensor(298) = 10
        InitValue_Config_Sensor(299) = 20
        InitValue_Config_Sensor(300) = 30
        InitValue_Config_Sensor(301) = 40
        InitValue_Config_Sensor(302) = 50
        InitValue_Config_Sensor(303) = 60
        InitValue_Config_Sensor(304) = 70
        InitValue_Config_Sensor(305) = 80
        InitValue_Config_Sensor(306) = 8224
        InitValue_Config_Sensor(307) = 8224
        InitValue_Config_Sensor(308) = 8224
        InitValue_Config_Sensor(309) = 8224
        InitValue_Config_Sensor(310) = 8224
        InitValue_Config_Sensor(311) = 8224
        InitValue_Config_Sensor(312) = 8224
        InitValue_Config_Sensor(313) = 8224
        InitValue_Config_Sensor(314) = 8224
        InitValue_Config_Sensor(315) = 8224
        ' Block b = 6 begins at 316, the last 44-word block. It ends at 359.
        InitValue_Config_Sensor(316) = 0
        InitValue_Config_Sensor(317) = 0
        InitValue_Config_Sensor(318) = 0
        InitValue_Config_Sensor(319) = 0
        InitValue_Config_Sensor(320) = 0
        InitValue_Config_Sensor(321) = 100
        InitValue_Config_Sensor(322) = 5
        InitValue_Config_Sensor(323) = 0
        InitValue_Config_Sensor(324) = 10
        InitValue_Config_Sensor(325) = 5
        InitValue_Config_Sensor(326) = 0
        InitValue_Config_Sensor(327) = 90
        InitValue_Config_Sensor(328) = 80
        InitValue_Config_Sensor(329) = 5
        InitValue_Config_Sensor(330) = 0
        InitValue_Config_Sensor(331) = 20
        InitValue_Config_Sensor(332) = 30
        InitValue_Config_Sensor(333) = 5
        InitValue_Config_Sensor(334) = 10
        InitValue_Config_Sensor(335) = 20
        InitValue_Config_Sensor(336) = 30
        InitValue_Config_Sensor(337) = 40
        InitValue_Config_Sensor(338) = 50
        InitValue_Config_Sensor(339) = 60
        InitValue_Config_Sensor(340) = 70
        InitValue_Config_Sensor(341) = 80
        InitValue_Config_Sensor(342) = 10
        InitValue_Config_Sensor(343) = 20
        InitValue_Config_Sensor(344) = 30
        InitValue_Config_Sensor(345) = 40
        InitValue_Config_Sensor(346) = 50
        InitValue_Config_Sensor(347) = 60
        InitValue_Config_Sensor(348) = 70
        InitValue_Config_Sensor(349) = 80
        InitValue_Config_Sensor(350) = 8224
        InitValue_Config_Sensor(351) = 8224
        InitValue_Config_Sensor(352) = 8224
        InitValue_Config_Sensor(353) = 8224
        InitValue_Config_Sensor(354) = 8224
        InitValue_Config_Sensor(355) = 8224
        InitValue_Config_Sensor(356) = 8224
        InitValue_Config_Sensor(357) = 8224
        InitValue_Config_Sensor(358) = 8224
        InitValue_Config_Sensor(359) = 8224
        ' Slots 360 to 370 form the 11-word tail after the last block. Only 362, 363 and 364 (10,
        ' 80, 60) and 366 (1000) are nonzero.
        InitValue_Config_Sensor(360) = 0
        InitValue_Config_Sensor(361) = 0
        InitValue_Config_Sensor(362) = 10
        InitValue_Config_Sensor(363) = 80
        InitValue_Config_Sensor(364) = 60
        InitValue_Config_Sensor(365) = 0
        InitValue_Config_Sensor(366) = 1000
        InitValue_Config_Sensor(367) = 0
        InitValue_Config_Sensor(368) = 0
        InitValue_Config_Sensor(369) = 0
        ' Index 370 is the Sensor upper bound, the 371st word, which matches the count given for
        ' Sensor at the end.
        InitValue_Config_Sensor(370) = 0

        'AI SET 4 0-20MA 0-7.5bar

        InitValue_Config_Input(0) = 3     '开关量输入口1 action=3，怠速slow down
        InitValue_Config_Input(1) = 0      'count down time=0
        InitValue_Config_Input(2) = 0      'use AI sampling=0
        InitValue_Config_Input(3) = 0      'polarity = 0
        InitValue_Config_Input(4) = 20     '输入口延时=20秒
        ' Offsets 5 to 14 of every input block hold 8224. Keeping all ten keeps the next input at
        ' its 15-word stride.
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
        ' Input 2, starting at 15, differs from input 1 only in its action code (26 instead of 3).
        ' Its other four configured words match.
        InitValue_Config_Input(15) = 26    '开关量输入口2 action=26，kiel cooling Low
        InitValue_Config_Input(16) = 0      'count down time=0
        InitValue_Config_Input(17) = 0    'use AI sampling = 0
        InitValue_Config_Input(18) = 0      'polarity = 0
        InitValue_Config_Input(19) = 20    '输入口延时=20秒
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
        ' Input 3, starting at 30, uses action 27 with the same four following words as inputs 1
        ' and 2.
        InitValue_Config_Input(30) = 27    '开关量输入口3 action=27，总线switch open
        InitValue_Config_Input(31) = 0      'count down time=0
        InitValue_Config_Input(32) = 0      'use AI sampling = 0
        InitValue_Config_Input(33) = 0      'polarity = 0
        InitValue_Config_Input(34) = 20      '输入口延时=20秒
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
        ' Inputs 4 and 5 both use action 0 and sampling mode 2, where inputs 1 to 3 use 0 for
        ' sampling.
        InitValue_Config_Input(45) = 0      '开关量输入口4 action=0，上次次况信息
        InitValue_Config_Input(46) = 0      'count down time=0
        InitValue_Config_Input(47) = 2      'use AI sampling = 2
        InitValue_Config_Input(48) = 0     'polarity = 0
        InitValue_Config_Input(49) = 20      '输入口延时=20秒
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
        InitValue_Config_Input(60) = 0     '开关量输入口5 action=0，下次失败信息
        InitValue_Config_Input(61) = 0      'count down time=0
        InitValue_Config_Input(62) = 2      'use AI sampling = 2
        ' Input 5 is the only input with polarity 1; the other four leave it at 0.
        InitValue_Config_Input(63) = 1      'polarity = 1
        InitValue_Config_Input(64) = 20      '输入口延时=20秒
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
        ' Sits between the Input and Output tables but touches neither. It overwrites nine strings
        ' on Define_ACC4100.Config_string: 传感器3字符串 to 传感器6字符串 and the five 开关量输入口 display strings,
        ' so text set before a reset does not carry over. No other Config_string member is
        ' assigned in this method.
        Define_ACC4100.Config_string.传感器3字符串 = ""
        Define_ACC4100.Config_string.传感器4字符串 = ""
        Define_ACC4100.Config_string.传感器5字符串 = ""
        Define_ACC4100.Config_string.传感器6字符串 = ""
        Define_ACC4100.Config_string.开关量输入口1显示字符串 = ""
        Define_ACC4100.Config_string.开关量输入口2显示字符串 = ""
        Define_ACC4100.Config_string.开关量输入口3显示字符串 = ""
        Define_ACC4100.Config_string.开关量输入口4显示字符串 = ""
        Define_ACC4100.Config_string.开关量输入口5显示字符串 = ""

        ' Words 0 to 11 form six pairs. Each pair's first word is 0 and its second holds a code:
        ' 29, 28, 30, 26, 39, 42. Pair p (1 to 6) occupies indices 2 × (p − 1) and 2 × (p − 1) +
        ' 1, so the fifth pair is 8 and 9.
        InitValue_Config_Output(0) = 0
        InitValue_Config_Output(1) = 29
        InitValue_Config_Output(2) = 0
        InitValue_Config_Output(3) = 28
        InitValue_Config_Output(4) = 0
        InitValue_Config_Output(5) = 30
        InitValue_Config_Output(6) = 0
        InitValue_Config_Output(7) = 26
        InitValue_Config_Output(8) = 0
        InitValue_Config_Output(9) = 39
        InitValue_Config_Output(10) = 0
        InitValue_Config_Output(11) = 42
        InitValue_Config_Output(12) = 0    '设置继电器输出口6个输出共12个
        ' Indices 13 to 85 are all 0 but are still written one by one. This gives the whole
        ' 86-word block defined contents when it reaches the Output BigConfig.
        InitValue_Config_Output(13) = 0
        InitValue_Config_Output(14) = 0
        InitValue_Config_Output(15) = 0
        InitValue_Config_Output(16) = 0
        InitValue_Config_Output(17) = 0
        InitValue_Config_Output(18) = 0
        InitValue_Config_Output(19) = 0
        InitValue_Config_Output(20) = 0
        InitValue_Config_Output(21) = 0
        InitValue_Config_Output(22) = 0
        InitValue_Config_Output(23) = 0
        InitValue_Config_Output(24) = 0
        InitValue_Config_Output(25) = 0
        InitValue_Config_Output(26) = 0
        InitValue_Config_Output(27) = 0
        InitValue_Config_Output(28) = 0
        InitValue_Config_Output(29) = 0
        InitValue_Config_Output(30) = 0
        InitValue_Config_Output(31) = 0
        InitValue_Config_Output(32) = 0
        InitValue_Config_Output(33) = 0
        InitValue_Config_Output(34) = 0
        InitValue_Config_Output(35) = 0
        InitValue_Config_Output(36) = 0
        InitValue_Config_Output(37) = 0
        InitValue_Config_Output(38) = 0
        InitValue_Config_Output(39) = 0
        InitValue_Config_Output(40) = 0
        InitValue_Config_Output(41) = 0
        InitValue_Config_Output(42) = 0
        InitValue_Config_Output(43) = 0
        InitValue_Config_Output(44) = 0
        InitValue_Config_Output(45) = 0
        InitValue_Config_Output(46) = 0
        InitValue_Config_Output(47) = 0
        InitValue_Config_Output(48) = 0
        InitValue_Config_Output(49) = 0
        InitValue_Config_Output(50) = 0
        InitValue_Config_Output(51) = 0
        InitValue_Config_Output(52) = 0
        InitValue_Config_Output(53) = 0
        InitValue_Config_Output(54) = 0
        InitValue_Config_Output(55) = 0
        InitValue_Config_Output(56) = 0
        InitValue_Config_Output(57) = 0
        InitValue_Config_Output(58) = 0
        InitValue_Config_Output(59) = 0
        InitValue_Config_Output(60) = 0
        InitValue_Config_Output(61) = 0
        InitValue_Config_Output(62) = 0
        InitValue_Config_Output(63) = 0
        InitValue_Config_Output(64) = 0
        InitValue_Config_Output(65) = 0
        InitValue_Config_Output(66) = 0
        InitValue_Config_Output(67) = 0
        InitValue_Config_Output(68) = 0
        InitValue_Config_Output(69) = 0
        InitValue_Config_Output(70) = 0
        InitValue_Config_Output(71) = 0
        InitValue_Config_Output(72) = 0
        InitValue_Config_Output(73) = 0
        InitValue_Config_Output(74) = 0
        InitValue_Config_Output(75) = 0
        InitValue_Config_Output(76) = 0
        InitValue_Config_Output(77) = 0
        InitValue_Config_Output(78) = 0
        InitValue_Config_Output(79) = 0
        InitValue_Config_Output(80) = 0
        InitValue_Config_Output(81) = 0
        InitValue_Config_Output(82) = 0
        InitValue_Config_Output(83) = 0
        InitValue_Config_Output(84) = 0
        ' Index 85 ends the Output table and matches the 86 in the Output BigConfig call.
        InitValue_Config_Output(85) = 0

        '切换泵输出

        InitValue_Config_Maintain(0) = 0       'oil pump1, running time = 0 h
        InitValue_Config_Maintain(1) = 500       'oil pump1, maintain cycle = 500 h
        InitValue_Config_Maintain(2) = 0       'oil pump1, output = 0
        InitValue_Config_Maintain(3) = 10       'oil pump1, maintain previous alarm = 10
        InitValue_Config_Maintain(4) = 0 'oil pump1, maintain current alarm = 0
        ' Every block starts with state 2, the 运行 entry of the legend, not 0. Each block's copy of
        ' this word sits at 20 × k + 5.
        InitValue_Config_Maintain(5) = 2       'oil pump1, maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(6) = 0       'oil pump1, AI1 (等待infor1接收程序的初始化）
        InitValue_Config_Maintain(7) = 0       'oil pump1, AI2 = 0 Normal (等待infor2接收程序的初始化）
        InitValue_Config_Maintain(8) = 0       'oil pump1, AI3 = 0 Normal（等待infor3接收程序的初始化）
        InitValue_Config_Maintain(9) = 0       'oil pump1, AI4 = 0 防止跳针
        ' Offsets 10 to 19 are 8224 in every maintain block, which keeps the 20-word stride so
        ' block 1 begins at 20.
        InitValue_Config_Maintain(10) = 8224
        InitValue_Config_Maintain(11) = 8224
        InitValue_Config_Maintain(12) = 8224
        InitValue_Config_Maintain(13) = 8224
        InitValue_Config_Maintain(14) = 8224
        InitValue_Config_Maintain(15) = 8224
        InitValue_Config_Maintain(16) = 8224
        InitValue_Config_Maintain(17) = 8224
        InitValue_Config_Maintain(18) = 8224
        InitValue_Config_Maintain(19) = 8224
        ' Block 1, starting at 20, repeats block 0 word for word. Only block 0's comments carry
        ' the oil pump1 label.
        InitValue_Config_Maintain(20) = 0       'running time = 0 h
        InitValue_Config_Maintain(21) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(22) = 0       'output = 0
        InitValue_Config_Maintain(23) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(24) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(25) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(26) = 0
        InitValue_Config_Maintain(27) = 0
        InitValue_Config_Maintain(28) = 0
        InitValue_Config_Maintain(29) = 0
        InitValue_Config_Maintain(30) = 8224
        InitValue_Config_Maintain(31) = 8224
        InitValue_Config_Maintain(32) = 8224
        InitValue_Config_Maintain(33) = 8224
        InitValue_Config_Maintain(34) = 8224
        InitValue_Config_Maintain(35) = 8224
        InitValue_Config_Maintain(36) = 8224
        InitValue_Config_Maintain(37) = 8224
        InitValue_Config_Maintain(38) = 8224
        InitValue_Config_Maintain(39) = 8224
        InitValue_Config_Maintain(40) = 0       'running time = 0 h
        InitValue_Config_Maintain(41) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(42) = 0       'output = 0
        InitValue_Config_Maintain(43) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(44) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(45) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(46) = 0
        InitValue_Config_Maintain(47) = 0
        InitValue_Config_Maintain(48) = 0
        InitValue_Config_Maintain(49) = 0
        InitValue_Config_Maintain(50) = 8224
        InitValue_Config_Maintain(51) = 8224
        InitValue_Config_Maintain(52) = 8224
        InitValue_Config_Maintain(53) = 8224
        InitValue_Config_Maintain(54) = 8224
        InitValue_Config_Maintain(55) = 8224
        InitValue_Config_Maintain(56) = 8224
        InitValue_Config_Maintain(57) = 8224
        InitValue_Config_Maintain(58) = 8224
        InitValue_Config_Maintain(59) = 8224
        InitValue_Config_Maintain(60) = 0       'running time = 0 h
        InitValue_Config_Maintain(61) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(62) = 0       'output = 0
        InitValue_Config_Maintain(63) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(64) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(65) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(66) = 0
        InitValue_Config_Maintain(67) = 0
        InitValue_Config_Maintain(68) = 0
        InitValue_Config_Maintain(69) = 0
        InitValue_Config_Maintain(70) = 8224
        InitValue_Config_Maintain(71) = 8224
        InitValue_Config_Maintain(72) = 8224
        InitValue_Config_Maintain(73) = 8224
        InitValue_Config_Maintain(74) = 8224
        InitValue_Config_Maintain(75) = 8224
        InitValue_Config_Maintain(76) = 8224
        InitValue_Config_Maintain(77) = 8224
        InitValue_Config_Maintain(78) = 8224
        InitValue_Config_Maintain(79) = 8224
        InitValue_Config_Maintain(80) = 0       'running time = 0 h
        InitValue_Config_Maintain(81) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(82) = 0       'output = 0
        InitValue_Config_Maintain(83) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(84) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(85) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(86) = 0
        InitValue_Config_Maintain(87) = 0
        InitValue_Config_Maintain(88) = 0
        InitValue_Config_Maintain(89) = 0
        InitValue_Config_Maintain(90) = 8224
        InitValue_Config_Maintain(91) = 8224
        InitValue_Config_Maintain(92) = 8224
        InitValue_Config_Maintain(93) = 8224
        InitValue_Config_Maintain(94) = 8224
        InitValue_Config_Maintain(95) = 8224
        InitValue_Config_Maintain(96) = 8224
        InitValue_Config_Maintain(97) = 8224
        InitValue_Config_Maintain(98) = 8224
        InitValue_Config_Maintain(99) = 8224
        InitValue_Config_Maintain(100) = 0       'running time = 0 h
        InitValue_Config_Maintain(101) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(102) = 0       'output = 0
        InitValue_Config_Maintain(103) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(104) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(105) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(106) = 0
        InitValue_Config_Maintain(107) = 0
        InitValue_Config_Maintain(108) = 0
        InitValue_Config_Maintain(109) = 0
        InitValue_Config_Maintain(110) = 8224
        InitValue_Config_Maintain(111) = 8224
        InitValue_Config_Maintain(112) = 8224
        InitValue_Config_Maintain(113) = 8224
        InitValue_Config_Maintain(114) = 8224
        InitValue_Config_Maintain(115) = 8224
        InitValue_Config_Maintain(116) = 8224
        InitValue_Config_Maintain(117) = 8224
        InitValue_Config_Maintain(118) = 8224
        InitValue_Config_Maintain(119) = 8224
        InitValue_Config_Maintain(120) = 0       'running time = 0 h
        InitValue_Config_Maintain(121) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(122) = 0       'output = 0
        InitValue_Config_Maintain(123) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(124) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(125) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(126) = 0
        InitValue_Config_Maintain(127) = 0
        InitValue_Config_Maintain(128) = 0
        InitValue_Config_Maintain(129) = 0
        InitValue_Config_Maintain(130) = 8224
        InitValue_Config_Maintain(131) = 8224
        InitValue_Config_Maintain(132) = 8224
        InitValue_Config_Maintain(133) = 8224
        InitValue_Config_Maintain(134) = 8224
        InitValue_Config_Maintain(135) = 8224
        InitValue_Config_Maintain(136) = 8224
        InitValue_Config_Maintain(137) = 8224
        InitValue_Config_Maintain(138) = 8224
        InitValue_Config_Maintain(139) = 8224
        InitValue_Config_Maintain(140) = 0       'running time = 0 h
        InitValue_Config_Maintain(141) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(142) = 0       'output = 0
        InitValue_Config_Maintain(143) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(144) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(145) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(146) = 0
        InitValue_Config_Maintain(147) = 0
        InitValue_Config_Maintain(148) = 0
        InitValue_Config_Maintain(149) = 0
        InitValue_Config_Maintain(150) = 8224
        InitValue_Config_Maintain(151) = 8224
        InitValue_Config_Maintain(152) = 8224
        InitValue_Config_Maintain(153) = 8224
        InitValue_Config_Maintain(154) = 8224
        InitValue_Config_Maintain(155) = 8224
        InitValue_Config_Maintain(156) = 8224
        InitValue_Config_Maintain(157) = 8224
        InitValue_Config_Maintain(158) = 8224
        InitValue_Config_Maintain(159) = 8224
        InitValue_Config_Maintain(160) = 0       'running time = 0 h
        InitValue_Config_Maintain(161) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(162) = 0       'output = 0
        InitValue_Config_Maintain(163) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(164) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(165) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(166) = 0
        InitValue_Config_Maintain(167) = 0
        InitValue_Config_Maintain(168) = 0
        InitValue_Config_Maintain(169) = 0
        InitValue_Config_Maintain(170) = 8224
        InitValue_Config_Maintain(171) = 8224
        InitValue_Config_Maintain(172) = 8224
        InitValue_Config_Maintain(173) = 8224
        InitValue_Config_Maintain(174) = 8224
        InitValue_Config_Maintain(175) = 8224
        InitValue_Config_Maintain(176) = 8224
        InitValue_Config_Maintain(177) = 8224
        InitValue_Config_Maintain(178) = 8224
        InitValue_Config_Maintain(179) = 8224
        ' Block 9, the last, starts at 180 = 20 × 9 and ends at 199, the Maintain upper bound.
        InitValue_Config_Maintain(180) = 0       'running time = 0 h
        InitValue_Config_Maintain(181) = 500       'maintain cycle = 500 h
        InitValue_Config_Maintain(182) = 0       'output = 0
        InitValue_Config_Maintain(183) = 10       'maintain previous alarm = 10
        InitValue_Config_Maintain(184) = 0 'maintain current alarm = 0
        InitValue_Config_Maintain(185) = 2       'maintain remove switch state = 2（0.空闲；1.未执行；2.运行；3.暂停；4.完成）
        InitValue_Config_Maintain(186) = 0
        InitValue_Config_Maintain(187) = 0
        InitValue_Config_Maintain(188) = 0
        InitValue_Config_Maintain(189) = 0
        InitValue_Config_Maintain(190) = 8224
        InitValue_Config_Maintain(191) = 8224
        InitValue_Config_Maintain(192) = 8224
        InitValue_Config_Maintain(193) = 8224
        InitValue_Config_Maintain(194) = 8224
        InitValue_Config_Maintain(195) = 8224
        InitValue_Config_Maintain(196) = 8224
        InitValue_Config_Maintain(197) = 8224
        InitValue_Config_Maintain(198) = 8224
        InitValue_Config_Maintain(199) = 8224


        ' Each call passes four things: the filled array, a base address from Mod_Enum_ACC4100,
        ' the element count and a name. The count is the upper bound plus one, so 13 + 1 = 14
        ' here. The new object replaces whatever BigConfig_Timer held before.
        Define_ACC4100.BigConfig_Timer = New BigConfig(InitValue_Config_Timer, Mod_Enum_ACC4100.Addr_Config_Timer, 14, "Timer")
        ' 57 is the Engine upper bound 56 plus one.
        Define_ACC4100.BigConfig_Engine = New BigConfig(InitValue_Config_Engine, Mod_Enum_ACC4100.Addr_Config_Engine, 57, "Engine")
        ' 25 is the Module upper bound 24 plus one.
        Define_ACC4100.BigConfig_Module = New BigConfig(InitValue_Config_Module, Mod_Enum_ACC4100.Addr_Config_Module, 25, "Module")
        ' 371 equals 370 + 1 and also 52 + 7 × 44 + 11 from the Sensor layout. Changing a sensor
        ' block's size means changing the declaration bound, this count and every later index
        ' together.
        Define_ACC4100.BigConfig_Sensor = New BigConfig(InitValue_Config_Sensor, Mod_Enum_ACC4100.Addr_Config_Sensor, 371, "Sensor")
        ' 75 is 5 inputs × 15 words.
        Define_ACC4100.BigConfig_Input = New BigConfig(InitValue_Config_Input, Mod_Enum_ACC4100.Addr_Config_Input, 75, "Input")
        ' 86 is the Output upper bound 85 plus one.
        Define_ACC4100.BigConfig_Output = New BigConfig(InitValue_Config_Output, Mod_Enum_ACC4100.Addr_Config_Output, 86, "Output")
        ' 200 is 10 blocks × 20 words. The seven fields are replaced one at a time in this order.
        ' If a constructor throws, the fields above it already hold new objects while the ones
        ' below keep their previous values.
        Define_ACC4100.BigConfig_Maintain = New BigConfig(InitValue_Config_Maintain, Mod_Enum_ACC4100.Addr_Config_Maintain, 200, "Maintain")

    End Sub

End Module
