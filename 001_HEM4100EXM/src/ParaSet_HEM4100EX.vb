''' <summary>
''' Holds the fixed display text for the HEM4100EX configuration screens as public module-level
''' string arrays, with no methods. Most tables come in three parallel sets: _C in simplified
''' Chinese, _TW in traditional Chinese and _E in English. An entry at a given index means the same
''' thing in each set, so inserting or reordering an entry in one variant puts it out of step with
''' the other two. The info_Text enum names the positions of the info_Text_* message arrays. All
''' members are shared state set once at module initialisation: some tables start empty or Nothing,
''' and one array is a second name for another.
''' </summary>
Module ParaSet_HEM4100EX
    ''' <summary>
    ''' Members count up from 0 in declaration order, and each value lines up with an entry of
    ''' info_Text_C, info_Text_TW and info_Text_E. For example, 密码输入不一致 is 36 and info_Text_C(36) is
    ''' the password-mismatch text. 报警 is 81, the last entry, and 总数 is 82, which equals each
    ''' array's length. A new message therefore needs a new member and a new string at the same
    ''' position in all three arrays. Names don't always echo the text: 未连接 (10) pairs with "通讯故障!".
    ''' </summary>
    Public Enum info_Text
        ' CommMsg
        通讯失败 = 0
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        ' CommonMsg
        提示
        警告 '6
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接 '11
        ' Event
        清除历史记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        警告报警
        停机报警
        跳闸报警
        ' ToolStripMenu
        关于 'Help

        同样的设置已经存在输入口        '文字，不联机
        确认将配置写入模块_非专业人员请勿操作
        清除历史记录失败
        清除历史记录成功
        读取配置数据错误
        初始化配置文件不存在_请与厂家联系
        修改
        的默认配置后再重新起动
        初始化错误
        保存
        文件保存成功
        文件保存失败
        文件不存在
        缺少字库文件_请与厂家联系
        保存历史记录成功
        没有要保存的内容
        新建
        密码输入不一致 '36
        密码错误或无权操作 '37
        跳闸不停机
        字库不正确_请与厂家联系
        确定要取消
        读历史记录成功          'frmRWFile
        读历史记录失败
        开停机事件
        停机报警事件
        跳闸停机报警
        网络检测失败          '46
        跳闸不停机报警          '47
        输入显示内容
        输入站点信息
        退出
        输入传感器名称
        是否打开此应用程序      '52
        打印完毕
        打印发生错误
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        输入维护报警显示字符串       '56
        输出口备注显示字符串    '57
        请选择正确的控制器型号     'frmModuleConfig InfoText=58
        仅当端口通过USB连接时可用
        该控制器软件尚未上传_请通知厂商   '60
        您的版本号有误_请通知厂商
        当前版本
        最新版本
        您确定要更新吗    'InfoText64
        公共故障怠速报警     '最后一个公共故障算法
        公共散热停机报警
        当前模块与连接模块的型号不符
        故障怠速报警
        散热停机报警       '69
        文件错误请与厂家联系
        该型号控制器的测试软件尚未上传 'frmModuleConfig //open the old file
        网络连接超时
        输入维护标签
        通讯已连接是否读取配置       '74
        同样的设置已经存在扩展输入口
        排气温度
        遥调遥控不使能
        遥控不使能
        遥调不使能
        开关阀门动作   'infoText80
        报警  'warn
        总数 'all count
    End Enum

    '获取Busy状态的文字描述
    Public BypassStatus_C() As String = {"准备开关", "正在关闭", "正在开启", "旁通关", "旁通开", "开关输入信号无效"}    'BypassStatus(3) = 旁通关  BypassStatus(4) = 旁通开
    ''' <summary>
    ''' BypassStatus starts as a second reference to the BypassStatus_C array object, not a copy.
    ''' Changing an element through either name changes both, until BypassStatus is assigned a
    ''' different array. Every variant has six states, indexed 0 to 5, where 3 is bypass closed and
    ''' 4 is bypass open.
    ''' </summary>
    Public BypassStatus() As String = BypassStatus_C
    Public BypassStatus_TW() As String = {"準備開關", "正在關閉", "正在開啟", "旁通關", "旁通開", "開關輸入信號無效"}
    Public BypassStatus_E() As String = {"Ready to Transfer", "Closing ", "Opening", "Bypass Valve Close", "Bypass Valve Open", "C/O Input Inactive"}
    ''' <summary>
    ''' Parity choices are 0 none, 1 odd and 2 even. Each text starts with its own index digit, so
    ''' the number the user sees and the array position agree. Partial_TW and Partial_E keep the
    ''' same order.
    ''' </summary>
    Public Partial_C() As String = {"0 无校验", "1 奇校验", "2 偶校验"}     	  'COM2配置参数  PartitySet(0)=NONE  PartitySet(1)=ODD   PartitySet(2)=EVEN
    Public Partial_TW() As String = {"0 無校驗", "1 奇校驗", "2 偶校驗"}     	  'COM2配置参数  PartitySet(0)=NONE  PartitySet(1)=ODD   PartitySet(2)=EVEN
    Public Partial_E() As String = {"0 None Parity", "1 Odd Parity", "2 Even Parity"}    	'3406C_1
    ''' <summary>
    ''' Index 0 enables both remote adjust and remote control, 1 disables control, 2 disables adjust
    ''' and 3 disables both. The same three "disabled" phrases appear in info_Text in a different
    ''' order: Comm_FUN index 1 matches info_Text 78, index 2 matches 79 and index 3 matches 77. A
    ''' Comm_FUN index therefore cannot be reused as an info_Text offset.
    ''' </summary>
    Public Comm_FUN_C() As String = {"0 遥调遥控使能", "1 遥控不使能", "2 遥调不使能", "3 遥调遥控不使能"}    ' 新增数组
    Public Comm_FUN_TW() As String = {"0 遙調遙控使能", "1 遙控不使能", "2 遙調不使能", "3 遙調遙控不使能"}    ' 新增数组
    Public Comm_FUN_E() As String = {"0 Enable COM Adj/Ctrl", "1 Disable COM Control", "2 Disable COM Adjust", "3 Disable COMAdj/Ctrl"}    ' 新增数组
    ''' <summary>
    ''' Only a _C name exists because the baud texts read the same in every language. Index 0 is
    ''' 2400 and each step doubles the rate, so index n gives 2400 × 2^n bps; for example, index 2
    ''' is 9600.
    ''' </summary>
    Public Bit_C() As String = {"2400bps", "4800bps", "9600bps", "19200bps"}    'COM2配置参数
    ''' <summary>
    ''' Mode applied after a stop: 0 keeps the previous mode, 1 is manual and 2 is auto. Each
    ''' variant has three entries in this order.
    ''' </summary>
    Public SDModule_C() As String = {"保持", "手动模式", "自动模式"} '停机保持  SDModule(0) = 保持SDModule(1) = 手动模式  SDModule(2) = 自动模式
    Public SDModule_TW() As String = {"保持", "手動模式", "自动模式"} '停机保持  SDModule(0) = 保持SDModule(1) = 手动模式  SDModule(2) = 自动模式
    Public SDModule_E() As String = {"Previous Mode", "Manual Mode", "Auto Mode"} '3406C_1
    ''' <summary>
    ''' Module display language: 0 is simplified Chinese and 1 is English. Every variant has exactly
    ''' these two entries.
    ''' </summary>
    Public Language_C() As String = {"简体中文", "英文"}      '//显示语言 Language(0) = 简体中文 Language(1) = 英文
    Public Language_TW() As String = {"簡體中文", "英文"}      '//显示语言 Language(0) = 简体中文 Language(1) = 英文
    Public Language_E() As String = {"Simplified Chinese", "English"}     '3406C_1
    ''' <summary>
    ''' The stop-bit texts are identical in all three variants and run in descending order. Index 0
    ''' is "2" and index 1 is "1", so the index is not the stop-bit count.
    ''' </summary>
    Public StopBit_C() As String = {"2", "1"}       										'COM2配置参数
    Public StopBit_TW() As String = {"2", "1"}       										'COM2配置参数
    Public StopBit_E() As String = {"2", "1"}       										'COM2配置参数
    ''' <summary>
    ''' Input active level: 0 means active when the contact closes, 1 means active when it opens.
    ''' </summary>
    Public InputAV_C() As String = {"闭合有效", "断开有效"}  '有效的控制信号
    Public InputAV_TW() As String = {"閉合有效", "斷開有效"}  '有效的控制信号
    Public InputAV_E() As String = {"Close to Activate", "Open to Activate"}  '3406C_1
    ''' <summary>
    ''' Action taken by a delayed input: 0 is a warning, 1 an alarm shutdown and 2 an indication
    ''' only.
    ''' </summary>
    Public InputAT_C() As String = {"警告", "报警停机", "指示"}  	'延时输入 InputAt(0)=警告
    Public InputAT_TW() As String = {"警告", "報警停機", "指示"}  '延时输入 InputAt(0)=警告
    Public InputAT_E() As String = {"Warning", "Shutdown", "Indication"}  	'延时输入 InputAt(0)=警告
    ''' <summary>
    ''' When an input is monitored: 0 after the safety delay, 1 from cranking, 2 always and 3 never.
    ''' The English set keeps the same four positions.
    ''' </summary>
    Public InputRanage_C() As String = {"安全延时后有效", "起动开始有效", "一直有效", "无效"}      	'有效范围 0=安全延时后有效1=起动开始有效 2=一直有效 3=无效
    Public InputRanage_TW() As String = {"安全延時後有效", "起動開始有效", "一直有效", "無效"}      	'有效范围 0=安全延时后有效1=起动开始有效 2=一直有效 3=无效
    Public InputRanage_E() As String = {"From Safety on", "From Crank", "Always", "Never"} 	'3406C_1'有效范围 0=安全延时后有效1=起动开始有效 2=一直有效 3=无效
    ''' <summary>
    ''' Holds 35 input functions, numbered 00 to 34, where the two-digit prefix equals the array
    ''' index; for example, Input_C(9) is "09 旁通开信号". Reserved slots keep their place, so every
    ''' later function keeps the index shown in its prefix.
    ''' </summary>
    Public Input_C() As String = { _
      "00 未使用", "01 保留", "02 报警静音", "03 报警复位", "04 灯测试", _
      "05 面板按键禁止", "06 保留", "07 发动机运行信号", "08 压力开关信号", "09 旁通开信号", _
      "10 旁通关信号", "11 自动模式锁定", "12 手动模式锁定", "13 保留", "14 保留", "15 保留", _
      "16 模拟上翻按键", "17 模拟下翻按键", "18 模拟手动按键", "19 模拟自动按键", "20 模拟复位按键", _
      "21 模拟开阀按键", "22 模拟关阀按键", "23 模拟确认按键", "24 保留", "25 保留", "26 保留", _
      "27 保留", "28 保留", "29 保留", "30 保留", "31 保留", "32 保留", _
      "33 保留", "34 保留"}
    Public Input_TW() As String = { _
      "00 未使用", "01 保留", "02 報警靜音", "03 報警複位", "04 燈測試", _
      "05 面板按鍵禁止", "06 保留", "07 發動機運行信號", "08 壓力開關信號", "09 旁通開信號", _
      "10 旁通關信號", "11 自動模式鎖定", "12 手動模式鎖定", "13 保留", "14 保留", "15 保留", _
      "16 模擬上翻按鍵", "17 模擬下翻按鍵", "18 模擬手動按鍵", "19 模擬自動按鍵", "20 模擬複位按鍵", _
      "21 模擬開閥按鍵", "22 模擬關閥按鍵", "23 模擬確認按鍵", "24 保留", "25 保留", "26 保留", _
      "27 保留", "28 保留", "29 保留", "30 保留", "31 保留", "32 保留", _
      "33 保留", "34 保留"}
    ''' <summary>
    ''' Same 35 positions as Input_C. Some English texts end in a space, so an exact text comparison
    ''' must include it.
    ''' </summary>
    Public Input_E() As String = { _
    "00 Not used ", "01 Reserved", "02 Mute Alarm Buzzer", "03 Reset Alarm", "04 Test Lamp", _
    "05 Panel Lock", "06 Reserved", "07 Engine Run Input", "08 Press.Signal Input", "09 Bypass Open Input", _
    "10 Bypass Close Input", "11 Auto Mode Input", "12 Man Mode Input", "13 Reserved", "14 Reserved ", "15 Reserved", _
    "16 Simulate Up Key ", "17 Simulate Down Key ", "18 Simulate Manual Key", "19 Simulate Auto Key", "20 Simulate Reset Key", _
    "21 Simulate Open Key", "22 Simulate Close Key", "23 Simulate Set Key", "24 Reserved", "25 Reserved", "26 Reserved", _
    "27 Reserved", "28 Reserved", "29 Reserved", "30 Reserved", "31 Reserved", "32 Reserved", _
    "33 Reserved", "34 Reserved"}    '3406C_1

    ''' <summary>
    ''' Output contact form: 0 is normally open, 1 is normally closed.
    ''' </summary>
    Public OutputAV_C() As String = {"常开输出", "常闭输出"}          '报警输出 OutputAV(0)=常开输出  OutputAV(1)=常闭输出
    Public OutputAV_TW() As String = {"常開輸出", "常閉輸出"}          '报警输出 OutputAV(0)=常开输出  OutputAV(1)=常闭输出
    Public OutputAV_E() As String = {"Output(N/O)", "Output(N/C)"}    '3406C_1'报警输出 OutputAV(0)=常开输出  OutputAV(1)=常闭输出
    ''' <summary>
    ''' For an output driven by a control signal: 0 closes the contact while the signal is inactive,
    ''' 1 closes it while the signal is active.
    ''' </summary>
    Public OutputAndAV_C() As String = {"无效时闭合", "有效时闭合"}  '控制信号可驱动的指示输出  OutputAndAV(0)=无效时闭合 OutputAndAV(1)=有效时闭合
    Public OutputAndAV_TW() As String = {"無效時閉合", "有效時閉合"}  '控制信号可驱动的指示输出  OutputAndAV(0)=无效时闭合 OutputAndAV(1)=有效时闭合
    Public OutputAndAV_E() As String = {"Deactivated", "Active"}    '3406C_1'控制信号可驱动的指示输出  OutputAndAV(0)=无效时闭合 OutputAndAV(1)=有效时闭合
    ''' <summary>
    ''' Holds 52 output functions, 00 to 51, with the prefix equal to the index. Entries 09 to 13
    ''' report inputs 1 to 5, so input k maps to index 8 + k; for example, input 3 maps to 11.
    ''' Entries 21 and 22 report manual and auto mode, and the other slots are reserved.
    ''' </summary>
    Public Output_C() As String = { _
      "00 未使用", "01 背压高故障报警输出", "02 入口温度高输出", "03 入口温度低输出", "04 出口温度高输出", _
      "05 音响报警", "06 保留", "07 保留", "08 保留", "09 输入口1有效", _
      "10 输入口2有效", "11 输入口3有效", "12 输入口4有效", "13 输入口5有效", "14 保留", "15 保留", _
      "16 保留", "17 保留", "18 保留", "19 保留", "20 保留", _
      "21 系统在手动状态", "22 系统在自动状态", "23 保留", "24 保留", "25 保留", "26 保留", _
      "27 保留", "28 保留", "29 保留", "30 保留", "31 保留", "32 保留", _
      "33 保留", "34 保留", "35 保留", "36 保留", "37 保留", "38 保留", _
      "39 保留", "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", _
      "45 保留", "46 保留", "47 保留", "48 保留", "49 保留", "50 保留", _
      "51 保留"}
    Public Output_TW() As String = { _
      "00 未使用", "01 報警輸出", "02 入口溫度高輸出", "03 入口溫度低輸出", "04 出口溫度高輸出", _
      "05 音響報警", "06 保留", "07 保留", "08 保留", "09 輸入口1有效", _
      "10 輸入口2有效", "11 輸入口3有效", "12 輸入口4有效", "13 輸入口5有效", "14 保留", "15 保留", _
      "16 保留", "17 保留", "18 保留", "19 保留", "20 保留", _
      "21 系統在手動狀態", "22 系統在自動狀態", "23 保留", "24 保留", "25 保留", "26 保留", _
      "27 保留", "28 保留", "29 保留", "30 保留", "31 保留", "32 保留", _
      "33 保留", "34 保留", "35 保留", "36 保留", "37 保留", "38 保留", _
      "39 保留", "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", _
      "45 保留", "46 保留", "47 保留", "48 保留", "49 保留", "50 保留", _
      "51 保留"}
    ''' <summary>
    ''' English set with the same 52 positions. Several texts carry trailing spaces that are part of
    ''' the string.
    ''' </summary>
    Public Output_E() As String = { _
    "00 Not used ", "01 Press Hight Alarm ", "02 High Inlet Temp. ", "03 Low Inlet Temp. ", "04 High Outlet Temp.", _
    "05 Audible Alarm  ", "06 Reserved ", "07 Reserved ", "08 Reserved", "09 DI1 Active", _
    "10 DI2 Active", "11 DI3 Active", "12 DI4 Active", "13 DI5 Active", "14 Reserved", "15 Reserved", _
    "16 Reserved", "17 Reserved", "18 Reserved", "19 Reserved", "20 Reserved", _
    "21 Manual Mode", "22 Auto Mode", "23 Reserved", "24 Reserved", "25 Reserved", "26 Reserved", _
    "27 Reserved", "28 Reserved", "29 Reserved", "30 Reserved", "31 Reserved", "32 Reserved", _
    "33 Reserved", "34 Reserved", "35 Reserved", "36 Reserved", "37 Reserved", "38 Reserved", _
    "39 Reserved", "40 Reserved", "41 Reserved", "42 Reserved", "43 Reserved", "44 Reserved", _
    "45 Reserved", "46 Reserved", "47 Reserved", "48 Reserved", "49 Reserved", "50 Reserved", _
    "51 Reserved"}    '3406C_1
    ''' <summary>
    ''' Action on a sensor secondary fault: 0 is a warning, 1 is no action. Here "no action" is the
    ''' last entry, whereas DeadlineAction_* puts it first.
    ''' </summary>
    Public SensorAction_C() As String = {"警告", "无"}  	'传感器次故障控制 SensorAction(0) = 警告   SensorAction(1) = 无
    Public SensorAction_TW() As String = {"警告", "無"}  	'传感器次故障控制 SensorAction(0) = 警告   SensorAction(1) = 无
    Public SensorAction_E() As String = {"Warning", "No Action"}  	'3406C_1'传感器次故障控制 SensorAction(0) = 警告   SensorAction(1) = 无
    ''' <summary>
    ''' Signal type of a custom sensor: 0 resistance, 1 current, 2 voltage. Each text is prefixed
    ''' with its index.
    ''' </summary>
    Public SensorSingleType_C() As String = {"0 电阻型", "1 电流型", "2 电压型"}   '自定义传感器单位选择
    Public SensorSingleType_TW() As String = {"0 電阻型", "1 電流型", "2 電壓型"}   '自定义传感器单位选择
    Public SensorSingleType_E() As String = {"0 Resistance", "1 Current", "2 Voltage"}   '3406C_1'自定义传感器单位选择
    ''' <summary>
    ''' Sensor correlation choice: 0 is unused and 1 to 4 select programmable sensors 1 to 4, so the
    ''' index equals the sensor number.
    ''' </summary>
    Public CorrelateSensorSet_C() As String = {"0 未使用", "1 可编程传感器1", "2 可编程传感器2", "3 可编程传感器3", "4 可编程传感器4"}                  '相关油压设置
    Public CorrelateSensorSet_TW() As String = {"0 未使用", "1 可編程傳感器1", "2 可編程傳感器2", "3 可編程傳感器3", "4 可編程傳感器4"}                 '相关油压设置
    Public CorrelateSensorSet_E() As String = {"0 Not Used", "1 Flexible Sensor 1", "2 Flexible Sensor 2", "3 Flexible Sensor 3", "4 Flexible Sensor 4"}   '3406C_1'相关油压设置
    ''' <summary>
    ''' Curve choice with ten entries, 00 to 09. Only 00 (none), 01 (custom curve) and 02 (PT200)
    ''' are named; 03 to 09 are reserved but keep the list length at ten.
    ''' </summary>
    Public SensorCureType_C() As String = {"00 不使用", "01 自定义曲线", "02 PT200", "03 保留", "04 保留", "05 保留", "06 保留", "07 保留", "08 保留", "09 保留"}
    Public SensorCureType_TW() As String = {"00 不使用", "01 自定义曲线", "02 PT200", "03 保留", "04 保留", "05 保留", "06 保留", "07 保留", "08 保留", "09 保留"}
    Public SensorCureType_E() As String = {"00 Not used", "01 Custom curve", "02 PT200", "03 Reserved", "04 Reserved", "05 Reserved", "06 Reserved", "07 Reserved", "08 Reserved", "09 Reserved"}

    ''' <summary>
    ''' Sensor role: 0 unused, 1 inlet temperature, 2 outlet temperature, 3 back-pressure. Each
    ''' variant has four entries.
    ''' </summary>
    Public SensorType_C() As String = {"0 不使用", "1 入口温度传感器", "2 出口温度传感器", "3 背压压力传感器"}
    Public SensorType_TW() As String = {"0 不使用", "1 入口溫度傳感器", "2 出口溫度傳感器", "3 背壓壓力傳感器"}
    Public SensorType_E() As String = {"0 Not Used", "1 Inlet Temp.Sensor", "2 Outlet Temp.Sensor", "3 Pressure Sensor"}    '3406C_1

    ''' <summary>
    ''' Same first three entries as SensorType_*, without the pressure choice. An index of 3, which
    ''' is valid for SensorType_*, is out of range for these arrays.
    ''' </summary>
    Public SensorTypeK_C() As String = {"0 不使用", "1 入口温度传感器", "2 出口温度传感器"}
    Public SensorTypeK_TW() As String = {"0 不使用", "1 入口温度傳感器", "2 出口溫度傳感器"}
    Public SensorTypeK_E() As String = {"0 Not Used", "1 Inlet Temp.Sensor", "2 Outlet Temp.Sensor"}    '3406C_1

    '获取机组状态的文字描述
    Public GensState_C() As String = {"发动机待机", "预热", "燃油输出", "起动", "起动间隔", "安全延时", "开机怠速", "高速暖机", _
    "等待帯载", "正常运行", "高速散热", "停机怠速", "得电停机", "等待停稳", "停机失败", "停稳后", "电池检测延时"} 'GensState(15) = 停稳后 

    ''' <summary>
    ''' Holds 17 engine states, indexed 0 to 16 in each variant and mirroring GensState_C position
    ''' for position. For example, 9 is normal running, 13 is waiting to come to rest, 15 is after
    ''' stop and 16 is the battery detection delay.
    ''' </summary>
    Public GensState_TW() As String = {"發動機待機", "預熱", "燃油輸出", "起動", "起動間隔", "安全延時", "開機怠速", "高速暖機", _
    "等待帯載", "正常運行", "高速散熱", "停機怠速", "得電停機", "等待停穩", "停機失敗", "停穩後", "電池檢測延時"} 'GensState(15) = 停稳后 

    ''' <summary>
    ''' Only the position links these English texts to the Chinese ones; for example, index 10 is
    ''' high-speed cooling in Chinese and "Cooling Time" here.
    ''' </summary>
    Public GensState_E() As String = {"At Rest", "Pre-heating", "Fuel On", "Cranking", "Crank Rest", "Safety On", "Start Idle", "Warming Up", _
    "Waiting For Load", "Normal Running", "Cooling Time", "Stop Idle", "Energise to Stop", "Wait Stop Time", "Failed to Stop", "After Stop", "Bat.Detect Delay "}    '3406C_1 'GensState(15) = 停稳后 

    ''' <summary>
    ''' Remote start state: 0 idle, 1 start delay, 2 stop delay.
    ''' </summary>
    Public RemoteStartState_C() As String = {"待机", "开机延时", "停机延时"} 		'远程开机 RemoteStartState(0) = 待机 RemoteStartState(1) = 开机延时 RemoteStartState(2) = 停机延时
    Public RemoteStartState_TW() As String = {"待機", "開機延時", "停機延時"} 		'远程开机 RemoteStartState(0) = 待机 RemoteStartState(1) = 开机延时 RemoteStartState(2) = 停机延时
    Public RemoteStartState_E() As String = {"At Rest", "Start Delay", "Stop Delay"} 	'3406C_1'远程开机 RemoteStartState(0) = 待机 RemoteStartState(1) = 开机延时 RemoteStartState(2) = 停机延时
    ''' <summary>
    ''' Action chosen when the deadline is reached: 0 none, 1 warning, 2 alarm shutdown. Severity
    ''' rises with the index.
    ''' </summary>
    Public DeadlineAction_C() As String = {"无动作", "警告", "报警停机"}          '停机操作
    Public DeadlineAction_TW() As String = {"無動作", "警告", "報警停機"}          '停机操作
    Public DeadlineAction_E() As String = {"No Action", "Warn", "Shutdown"}   '3406C_1 '停机操作

    ''' <summary>
    ''' The 82 messages sit in the positions named by info_Text. Some entries read as fragments
    ''' meant to be joined with other text. Entries 25 "修改" and 26 "的默认配置后再重新起动!" form the start and
    ''' end of one sentence, and 62 "当前版本：V" ends just before a version number. Entries 19 and 75
    ''' end without punctuation.
    ''' </summary>
    Public info_Text_C() As String = {"通讯失败!", "读取数据失败!", "写入数据失败!", "文件类型错误!", "打开文件时出错!", "提示", "警告", "错误", "读取配置完成!", "模块配置写入完成!", "通讯故障!", "已连接", _
    "此次操作将会从模块中彻底删除所有的事件日志,你确信这样做吗?", "字符不存在,请选用其它字符!", "误差太大,不能写入!", " 警 告 报 警 ", " 停 机 报 警 ", " 跳 闸 报 警 ", _
    "关于", "同样的设置已经存在输入口", _
    "确认将配置写入模块?非专业人员请勿操作!", "清除记录失败!", "清除记录成功", "读取配置数据错误", "初始化配置文件不存在,请与厂家联系!", "修改", "的默认配置后再重新起动!", "初始化错误", _
    "保存", "文件保存成功!", "文件保存失败", "文件不存在", "缺少字库文件,请与厂家联系!", "保存记录成功", "没有要保存的内容", "此次操作将新建模块,你确信这样做吗?", "密码输入不一致!", "密码错误或无权操作!", _
    "跳闸不停机!", "字库不正确,请与厂家联系!", "确定要取消?", "读记录成功", "读记录失败", "开停机事件", "停机报警", "跳闸停机报警", "网络检测失败!", "跳闸不停机报警", _
    "输入显示内容,如：温度高警告", "输入站点信息,如：北城区2号机组.", "你确信退出吗?", "输入传感器名称,如：温度传感器2", "已经打开此程序!", "打印完毕!", "打印发生错误!", "用户自定义标签中存在新的字符,您可以通过USB连接后写入，或者您选择其它字符代替", "输入显示内容,如：维护时间到" _
    , "输入输出备注,如：预热控制", "请选择正确的控制器型号", "仅当端口通过USB连接时可用", "该型号控制器的测试软件尚未上传,请通知厂商添加!", _
    "您的版本号有误，请通知厂商!", "当前版本：V", "最新版本：", "您确定要更新吗?", "故 障 怠 速", "散 热 停 机", _
    "当前配置模块与连接的模块型号不符，请选择正确的型号！", "故障怠速报警", "散热停机报警", "文件错误,请与厂家联系", "该型号控制器的测试软件尚未上传,请通知厂商添加!", "网络连接超时!", "输入显示内容,如：维护时间到", "通讯已连接，是否读取配置?", _
        "同样的设置已经存在扩展输入口", "排气温度", "遥调遥控不使能", "遥控不使能", "遥调不使能", "开关阀门动作", "报警"}

    ''' <summary>
    ''' Traditional Chinese mirror of info_Text_C, with the same 82 entries in the same order and
    ''' grouping.
    ''' </summary>
    Public info_Text_TW() As String = {"通訊失敗!", "讀取數據失敗!", "寫入數據失敗!", "文件類型錯誤!", "打開文件時出錯!", "提示", "警告", "錯誤", "讀取配置完成!", "模塊配置寫入完成!", "通訊故障!", "已連接", _
    "此次操作將會從模塊中徹底删除所有的事件日志,你確信這樣做嗎?", "字符不存在,請選用其它字符!", "誤差太大,不能寫入!", " 警 告 報 警 ", " 停 機 報 警 ", " 跳 閘 報 警 ", _
    "關于", "同樣的設置已經存在輸入口", _
    "確認將配置寫入模塊?非專業人員請勿操作!", "清除記錄失敗!", "清除記錄成功", "讀取配置數據錯誤", "初始化配置文件不存在,請與廠家聯繫!", "修改", "的默認配置後再重新起動!", "初始化錯誤", _
    "保存", "文件保存成功!", "文件保存失敗", "文件不存在", "缺少字庫文件,請與廠家聯繫!", "保存記錄成功", "沒有要保存的內容", "此次操作將新建模塊,你確信這樣做嗎?", "密碼輸入不一致!", "密碼錯誤或無權操作!", _
    "跳閘不停機!", "字庫不正確,請與廠家聯繫!", "確定要取消?", "讀記錄成功", "讀記錄失敗", "開停機事件", "停機報警", "跳閘停機報警", "網絡檢測失敗!", "跳閘不停機報警", _
    "輸入顯示內容,如：溫度高警告", "輸入站點信息,如：北城區2號機組.", "你確信退出嗎?", "輸入傳感器名稱,如：溫度傳感器2", "已經打開此程序!", "打印完畢!", "打印發生錯誤!", "用戶自定義標簽中存在新的字符,您可以通過USB連接後寫入，或者您選擇其它字符代替", "輸入顯示內容,如：維護時間到" _
    , "輸入輸出備注,如：預熱控制", "請選擇正確的控制器型號", "僅當端口通過USB連接時可用", "該型號控制器的測試軟件尚未上傳,請通知廠商添加!", _
    "您的版本號有誤，請通知廠商!", "當前版本：V", "最新版本：", "您確定要更新嗎?", "故 障 怠 速", "散 熱 停 機", _
    "當前配置模塊與連接的模塊型號不符，請選擇正確的型號！", "故障怠速報警", "散熱停機報警", "文件錯誤,請與廠家聯繫", "該型號控制器的測試軟件尚未上傳,請通知廠商添加!", "網絡連接超時!", "輸入顯示內容,如：維護時間到", "通訊已連接，是否讀取配置?", _
        "同樣的設置已經存在擴展輸入口", "排氣溫度", "遙調遙控不使能", "遙控不使能", "遙調不使能", "開關閥門動作", "報警"}

    ''' <summary>
    ''' Also has 82 entries in info_Text order. Several members share one English text: 45, 66 and
    ''' 69 are all "Trip and Stop", and 65 and 68 are both "Fault Idle". An English message
    ''' therefore cannot be mapped back to a single index by its text.
    ''' </summary>
    Public info_Text_E() As String = {"Communication fail!", "Read data fail!", "Download data fail!", "Document type error!", "Open error!", "Info", "Warn", "Error", "Reads completely!", "Writes completely!", "COM Error!", "COM OK", _
    "This operation will lead to clearance of all event logs thoroughly in the module.Are you sure to do like this?", "Character does NOT exist, please choose other characters!", "The data is out of range!", " WARNING ", " SHUTDOWN ", " TRIP ", _
    "About", "The options already exist input:", _
    "Are you sure to write the config in the module? Only professional personnel!", "Clear eventlog failed!", "Clear eventlog completely!", "Read config data fail!", "The config docunment does not exist,please contact the manufacturer!", "After modify", "Default config restart!", "Initialize error!", _
    "Save", "Save completely!", "Save failure", "The document does not exist!", "The word stock document does not exist,please contact the manufacturer!", "Save eventlog completely", "Nothing to save", "This operation will create new file. Are you sure to do like this?", "The two passwords you entered did not match!", "Incorrect password or you do not have permission to operate!", _
    "Trip!", "The word stock document is incorrect,please contact the manufacturer!", "Are you sure to cancel?", "Read eventlog completely.", "Read eventlog Fail!", "Start/Stop Event", "Shutdown Alarm", "Trip and Stop", "Network is failed!", "Trip ", _
    "Enter remarks(e.g.High Temperature Warn).", "Enter description (e.g. North Urban Area; Genset 2.", "Are you sure to exit?", "Enter the sensor name(e.g. Temperature Sensor 2).", "This application has been opened!", "Print completely!", "Print fail!", "The new characters are included in user defined labels. You can write them via USB port, or you can choose other characters to instead." _
    , "Enter display strings. (e.g. Maintenance Due).", "Enter output remarks.(e.g. Preheat Control)", "Please select the suitable model", "This port is available only when connect via the USB!", _
    "The module's test software has not been upload yet.Please inform the manufacturer to add!", "Wrong version! Please inform the manufacturer!", "Current Version:V", "Latest Version:", "Are you sure to update?", "Fault Idle", "Trip and Stop", "Wrong module type! Please select the right one!", "Fault Idle", _
    "Trip and Stop", "File error,please contact the manufacturer", "The module's test software has not been upload yet.", "Network Timeout", "Enter remarks(e.g.Maintenance Due).", "Communication has been connected.Read the configuration or not?", _
    "The options already exist expansion input:", "ExhaustTemp", "Disable COMAdj/Ctrl", "Disable COM Control", "Disable COM Adjust", "Open/Close Valve", "Warn"}    '3406C_1

    ''' <summary>
    ''' Valve events come in open/close pairs, eight in all: every even index opens the valve and
    ''' every odd index closes it. The pairs are 0/1 manual, 2/3 inlet temperature high/low, 4/5
    ''' back-pressure high and reset, and 6/7 engine running and stopped.
    ''' </summary>
    Public EventOpenClose_C() As String = {"手动开阀", "手动关阀", "入口温度高开启阀门", "入口温度低关闭阀门", "背压高开启阀门", "复位关闭阀门", "发动机运行开启阀门", "发动机停机关闭阀门"}
    Public EventOpenClose_TW() As String = {"手動開閥", "手動關閥", "入口溫度高開啟閥門", "入口溫度低關閉閥門", "背壓高開啟閥門", "複位關閉閥門", "發動機運行開啟閥門", "發動機停機關閉閥門"}
    ''' <summary>
    ''' ChrW(&amp;HA0) appends a non-breaking space to entry 0, so the string is one character
    ''' longer than its visible text. An exact comparison with "Manual Open Valve" does not match
    ''' it.
    ''' </summary>
    Public EventOpenClose_E() As String = {"Manual Open Valve" & ChrW(&HA0) _
    , "Manual Close Valve", "High Inlet Temp. Open", "Low Inlet Temp. Close", "High Press.Open Valve", "Reset Close Valve", "Engine Run Open Valve", "Engine Stop CloseValve"}
    ''' <summary>
    ''' One-entry tables holding only the high-pressure shutdown, unlike the 96-entry ShutDown_*
    ''' tables below.
    ''' </summary>
    Public ShutDown_C_real() As String = {"压力高报警"}
    Public ShutDown_TW_real() As String = {"壓力高報警"}
    Public ShutDown_E_real() As String = {"High Press.Alarm"}
    ''' <summary>
    ''' Declared without an initializer, so these three arrays are Nothing until something assigns
    ''' them. Reading Length or running For Each on them before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Warn_C_real() As String
    Public Warn_TW_real() As String
    Public Warn_E_real() As String
    ''' <summary>
    ''' These start as zero-length arrays: Length is 0 and a For Each runs no times. This differs
    ''' from the Nothing start of Warn_*_real.
    ''' </summary>
    Public Indicate_C_real() As String = {}
    Public Indicate_TW_real() As String = {}
    Public Indicate_E_real() As String = {}
    ''' <summary>
    ''' Holds 96 entries laid out in 12 rows of eight, so entry n is in row n \ 8, column n Mod 8.
    ''' For example, 输入口1停机 is 8×8 + 0 = 64 and 授权时间到停机 is 9×8 + 4 = 76. Reserved slots hold their
    ''' positions, so later entries keep their indexes.
    ''' </summary>
    Public ShutDown_C() As String = _
    {"紧急停机报警", "发动机超速停机", "发动机欠速停机", "速度信号丢失报警", "保留", "保留", "保留", "保留", _
     "起动失败报警", "保留", "保留", "ECU报警停机", "保留", "尿素液位低停机", "温度高输入报警停机", "油压低输入报警停机", _
     "ECU通信失败报警停机", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "发动机温度开路停机", "发动机温度高停机", "发动机温度低停机", "保留", "发动机油压开路停机", "发动机油压高停机", "发动机油压低停机", "保留", _
     "燃油位开路停机", "燃油位高报警停机", "燃油位低报警停机", "保留", "排气压力开路停机", "排气压力高报警停机", "排气压力低报警停机", "保留", _
     "排气温度开路停机", "排气温度高报警停机", "排气温度低报警停机", "保留", "可编程传感器1开路停机", "可编程1高报警停机", "可编程1低报警停机", "保留", _
     "可编程传感器2开路停机", "可编程2高报警停机", "可编程2低报警停机", "保留", "可编程传感器3开路停机", "可编程3高报警停机", "可编程3低报警停机", "保留", _
     "可编程传感器4开路停机", "可编程4高报警停机", "可编程4低报警停机", "保留", "可编程传感器5开路停机", "可编程5高报警停机", "可编程5低报警停机", "保留", _
     "输入口1停机", "输入口2停机", "输入口3停机", "输入口4停机", "输入口5停机", "输入口6停机", "保留", "保留", _
     "保留", "保留", "保留", "保留", "授权时间到停机", "保留", "保留", "保留", _
     "油滤器维护时间到", "油分器维护时间到", "空滤维护时间到", "润滑油维护时间到", "发动机机滤维护时间到", "发动机油滤维护时间到", "发动机润滑油维护时间到", "维护8维护时间到", _
     "维护9维护时间到", "维护10维护时间到", "保留", "保留", "保留", "保留", "保留", "保留"}

    ''' <summary>
    ''' Traditional Chinese mirror of ShutDown_C, with the same 96 positions.
    ''' </summary>
    Public ShutDown_TW() As String = _
    {"緊急停機報警", "發動機超速停機", "發動機欠速停機", "速度信號丟失報警", "保留", "保留", "保留", "保留", _
    "起動失敗報警", "保留", "保留", "ECU報警停機", "保留", "尿素液位低停機", "溫度高輸入報警停機", "油壓低輸入報警停機", _
    "ECU通信失敗報警停機", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "發動機溫度開路停機", "發動機溫度高停機", "發動機溫度低停機", "保留", "發動機油壓開路停機", "發動機油壓高停機", "發動機油壓低停機", "保留", _
    "燃油位開路停機", "燃油位高報警停機", "燃油位低報警停機", "保留", "排氣壓力開路停機", "排氣壓力高報警停機", "排氣壓力低報警停機", "保留", _
    "排氣溫度開路停機", "排氣溫度高報警停機", "排氣溫度低報警停機", "保留", "可編程傳感器1開路停機", "可編程1高報警停機", "可編程1低報警停機", "保留", _
    "可編程傳感器2開路停機", "可編程2高報警停機", "可編程2低報警停機", "保留", "可編程傳感器3開路停機", "可編程3高報警停機", "可編程3低報警停機", "保留", _
    "可編程傳感器4開路停機", "可編程4高報警停機", "可編程4低報警停機", "保留", "可編程傳感器5開路停機", "可編程5高報警停機", "可編程5低報警停機", "保留", _
    "輸入口1停機", "輸入口2停機", "輸入口3停機", "輸入口4停機", "輸入口5停機", "輸入口6停機", "保留", "保留", _
    "保留", "保留", "保留", "保留", "授權時間到停機", "保留", "保留", "保留", _
    "油濾器維護時間到", "油分器維護時間到", "空濾維護時間到", "潤滑油維護時間到", "發動機機濾維護時間到", "發動機油濾維護時間到", "發動機潤滑油維護時間到", "維護8維護時間到", _
    "維護9維護時間到", "維護10維護時間到", "保留", "保留", "保留", "保留", "保留", "保留"}
    ''' <summary>
    ''' From index 24 to 63, each group of four follows one source: open, high, low, reserved. For a
    ''' group starting at b, b is open, b + 1 is high and b + 2 is low. For example, oil pressure
    ''' starts at 28, so 29 is "High OP Shutdown" and 30 is "Low OP Shutdown".
    ''' </summary>
    Public ShutDown_E() As String = _
    {"Emergency Stop", "Engine Overspeed Shut", "Engine Underspeed Shut", "Loss of Speed Signal", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Failed to Start", "Reserved", "Reserved", "ECU Shutdown", "Reserved", "DEF Level Low Shutdown", "High Temp. Shutdown", "Low Oil Press Shutdown", _
    "ECU COM Fail Shutdown", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Temp Sensor Open Shut ", "High Temp Shutdown", "Low Temp Shutdown", "Reserved", "OP Sensor Open Shut", "High OP Shutdown", "Low OP Shutdown", "Reserved", _
    "Fuel Level Open Shut", "HighFuelLevel Shutdown ", "Low FuelLevel Shutdown ", "Reserved", "DischargePressure Open", "HighDischargePressShut", "LowDischargePress Shut", "Reserved", _
    "DischargeTemp Open", "HighDischargeTempShut", "LowDischargeTemp Shut", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", _
    "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", "Flexible Sensor 3 Open", "Flexible Sensor 3 High", "Flexible Sensor 3 Low", "Reserved", _
    "Flexible Sensor 4 Open", "Flexible Sensor 4 High", "Flexible Sensor 4 Low", "Reserved", "Flexible Sensor 5 Open", "Flexible Sensor 5 High", "Flexible Sensor 5 Low", "Reserved", _
    "Input 1 Shutdown", "Input 2 Shutdown", "Input 3 Shutdown", "Input 4 Shutdown", "Input 5 Shutdown", "Input 6 Shutdown", "Reserved", "Reserved", _
    "Reserved", "Reserved", "Reserved", "Reserved", "End Of Mandate Time", "Reserved", "Reserved", "Reserved", _
    "Oil Filter Time Over", "Oil Separator TimeOver", "Air Filter Time Over", "Lubrication Time Over", "Engine Oil Filter Over", "Fuel Filter Time Over", "EngineLubrication Over", "Maintenance 8 Over", _
    "Maintenance 9 Over", "Maintenance 10 Over", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}

    ''' <summary>
    ''' Holds 64 entries in eight rows of eight, but inputs start at 32 and maintenance items at 48.
    ''' In ShutDown_* and Warn_* they start at 64 and 80. The same item therefore has a different
    ''' index here: input 1 indication is 32, while input 1 shutdown is 64.
    ''' </summary>
    Public Indicate_C() As String = _
    {"保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "输入口1指示", "输入口2指示", "输入口3指示", "输入口4指示", "输入口5指示", "输入口6指示", "保留", "保留", _
     "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "油滤器维护时间到", "油分器维护时间到", "空滤维护时间到", "润滑油维护时间到", "发动机机滤维护时间到", "发动机油滤维护时间到", "发动机润滑油维护时间到", "维护8维护时间到", _
     "维护9维护时间到", "维护10维护时间到", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public Indicate_TW() As String = _
    {"保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "輸入口1指示", "輸入口2指示", "輸入口3指示", "輸入口4指示", "輸入口5指示", "輸入口6指示", "保留", "保留", _
    "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "油濾器維護時間到", "油分器維護時間到", "空濾維護時間到", "潤滑油維護時間到", "發動機機濾維護時間到", "發動機油濾維護時間到", "發動機潤滑油維護時間到", "維護8維護時間到", _
    "維護9維護時間到", "維護10維護時間到", "保留", "保留", "保留", "保留", "保留", "保留"}

    ''' <summary>
    ''' English mirror of Indicate_C, with the same 64 positions.
    ''' </summary>
    Public Indicate_E() As String = _
    {"Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Input 1 Indication", "Input 2 Indication", "Input 3 Indication", "Input 4 Indication", "Input 5 Indication", "Input 6 Indication", "Reserved", "Reserved", _
    "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Oil Filter Time Over", "Oil Separator TimeOver", "Air Filter Time Over", "Lubrication Time Over", "Engine Oil Filter Over", "Fuel Filter Time Over", "EngineLubrication Over", "Maintenance 8 Over", _
    "Maintenance 9 Over", "Maintenance 10 Over", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}

    ''' <summary>
    ''' Uses the same 96-entry row layout as ShutDown_C, and many positions agree: sensor groups
    ''' from 24, inputs at 64 to 69, the expiry item at 76 and maintenance from 80. The first two
    ''' rows differ, though. Warn_C(0) is overspeed while ShutDown_C(0) is emergency stop, and
    ''' battery entries sit at 9 to 11 and 74. Indexes below 24 cannot be carried between the two
    ''' tables.
    ''' </summary>
    Public Warn_C() As String = _
    {"发动机超速警告", "发动机欠速警告", "速度信号丢失警告", "保留", "保留", "保留", "保留", "保留", _
     "停机失败警告", "充电失败警告", "电池过压警告", "电池欠压警告", "保留", "保留", "尿素液位低警告", "ECU警告", _
     "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
     "发动机温度开路警告", "发动机温度高警告", "发动机温度低警告", "保留", "发动机油压开路警告", "发动机油压高警告", "发动机油压低警告", "保留", _
     "燃油位开路警告", "燃油位高警告", "燃油位低警告", "保留", "排气压力开路警告", "排气压力高警告", "排气压力低警告", "保留", _
     "排气温度开路警告", "排气温度高警告", "排气温度低警告", "保留", "可编程传感器1开路警告", "可编程传感器1高警告", "可编程传感器1低警告", "保留", _
     "可编程传感器2开路警告", "可编程传感器2高警告", "可编程传感器2低警告", "保留", "可编程传感器3开路警告", "可编程传感器3高警告", "可编程传感器3低警告", "保留", _
     "可编程传感器4开路警告", "可编程传感器4高警告", "可编程传感器4低警告", "保留", "可编程传感器5开路警告", "可编程传感器5高警告", "可编程传感器5低警告", "保留", _
     "输入口1警告", "输入口2警告", "输入口3警告", "输入口4警告", "输入口5警告", "输入口6警告", "保留", "保留", _
     "保留", "保留", "电池亏电警告", "保留", "授权时间到警告", "保留", "保留", "保留", _
     "油滤器维护时间到", "油分器维护时间到", "空滤维护时间到", "润滑油维护时间到", "发动机机滤维护时间到", "发动机油滤维护时间到", "发动机润滑油维护时间到", "维护8维护时间到", _
     "维护9维护时间到", "维护10维护时间到", "保留", "保留", "保留", "保留", "保留", "保留"}

    ''' <summary>
    ''' Traditional Chinese mirror of Warn_C, with the same 96 positions.
    ''' </summary>
    Public Warn_TW() As String = _
    {"發動機超速警告", "發動機欠速警告", "速度信號丟失警告", "保留", "保留", "保留", "保留", "保留", _
    "停機失敗警告", "充電失敗警告", "電池過壓警告", "電池欠壓警告", "保留", "保留", "尿素液位低警告", "ECU警告", _
    "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
    "發動機溫度開路警告", "發動機溫度高警告", "發動機溫度低警告", "保留", "發動機油壓開路警告", "發動機油壓高警告", "發動機油壓低警告", "保留", _
    "燃油位開路警告", "燃油位高警告", "燃油位低警告", "保留", "排氣壓力開路警告", "排氣壓力高警告", "排氣壓力低警告", "保留", _
    "排氣溫度開路警告", "排氣溫度高警告", "排氣溫度低警告", "保留", "可編程傳感器1開路警告", "可編程傳感器1高警告", "可編程傳感器1低警告", "保留", _
    "可編程傳感器2開路警告", "可編程傳感器2高警告", "可編程傳感器2低警告", "保留", "可編程傳感器3開路警告", "可編程傳感器3高警告", "可編程傳感器3低警告", "保留", _
    "可編程傳感器4開路警告", "可編程傳感器4高警告", "可編程傳感器4低警告", "保留", "可編程傳感器5開路警告", "可編程傳感器5高警告", "可編程傳感器5低警告", "保留", _
    "輸入口1警告", "輸入口2警告", "輸入口3警告", "輸入口4警告", "輸入口5警告", "輸入口6警告", "保留", "保留", _
    "保留", "保留", "電池虧電警告", "保留", "授權時間到警告", "保留", "保留", "保留", _
    "油濾器維護時間到", "油分器維護時間到", "空濾維護時間到", "潤滑油維護時間到", "發動機機濾維護時間到", "發動機油濾維護時間到", "發動機潤滑油維護時間到", "維護8維護時間到", _
    "維護9維護時間到", "維護10維護時間到", "保留", "保留", "保留", "保留", "保留", "保留"}

    ''' <summary>
    ''' English mirror of Warn_C. Entries 24 to 63 keep the open, high, low, reserved pattern, so 25
    ''' is "High Temp Warn".
    ''' </summary>
    Public Warn_E() As String = _
    {"Over Speed Warn", "Under Speed Warn", "Loss of Speed Signal", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Failed to Stop", "Charge Alt Fail", "Battery Overvoltage", "Battery Undervoltage", "Reserved", "Reserved", "DEF Level Low Warn", "ECU Warn", _
    "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
    "Temp Sensor Open Warn", "High Temp Warn", "Low Temp Warn", "Reserved", "OP Sensor Open Warn ", "High OP Warn", "Low OP Warn", "Reserved", _
    "Fuel Level Open Warn", "High FuelLevel Warn ", "Low FuelLevel Warn", "Reserved", "DischargePressure Open", "HighDischargePressWarn", "LowDischargePress Warn", "Reserved", _
    "DischargeTemp Open", "HighDischargeTempWarn", "LowDischargeTemp Warn", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", _
    "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", "Flexible Sensor 3 Open", "Flexible Sensor 3 High", "Flexible Sensor 3 Low", "Reserved", _
    "Flexible Sensor 4 Open", "Flexible Sensor 4 High", "Flexible Sensor 4 Low", "Reserved", "Flexible Sensor 5 Open", "Flexible Sensor 5 High", "Flexible Sensor 5 Low", "Reserved", _
    "Input 1 Warn", "Input 2 Warn", "Input 3 Warn", "Input 4 Warn", "Input 5 Warn", "Input 6 Warn", "Reserved", "Reserved", _
    "Reserved", "Reserved", "Bat.Start Undervolt", "Reserved", "End Of Mandate Time", "Reserved", "Reserved", "Reserved", _
    "Oil Filter Time Over", "Oil Separator TimeOver", "Air Filter Time Over", "Lubrication Time Over", "Engine Oil Filter Over", "Fuel Filter Time Over", "EngineLubrication Over", "Maintenance 8 Over", _
    "Maintenance 9 Over", "Maintenance 10 Over", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}

    ''' <summary>
    ''' Each array is declared with upper bound 47, so it holds 48 elements, indexed 0 to 47. Every
    ''' element is Nothing until assigned.
    ''' </summary>
    Public EventAlarmStr_C(47) As String
    Public EventAlarmStr_TW(47) As String
    Public EventAlarmStr_E(47) As String

    ''' <summary>
    ''' Holds seven entries: 0 to 3 refer to sensors 1 to 4, 4 and 5 refer to K分度 sensors 1 and 2,
    ''' and the seventh entry is blank.
    ''' </summary>
    Public SensorAlrt_C() As String = {"传感器1已经使用此选项，请选择其他选项。", _
    "传感器2已经使用此选项，请选择其他选项。", _
    "传感器3已经使用此选项，请选择其他选项。", _
    "传感器4已经使用此选项，请选择其他选项。", _
    "K分度传感器1已经使用此选项，请选择其他选项。", _
    "K分度传感器2已经使用此选项，请选择其他选项。", _
    ""}
    ''' <summary>
    ''' Same seven positions as SensorAlrt_C, using the word 感測器 for sensor.
    ''' </summary>
    Public SensorAlrt_TW() As String = {"感測器1已經使用此選項，請選擇其他選項。", _
        "感測器2已經使用此選項，請選擇其他選項。", _
        "感測器3已經使用此選項，請選擇其他選項。", _
        "感測器4已經使用此選項，請選擇其他選項。", _
        "K分度感測器1已經使用此選項，請選擇其他選項。", _
        "K分度感測器2已經使用此選項，請選擇其他選項。", _
        ""}
    ''' <summary>
    ''' English version of the same seven positions, with the K-type sensors named K1 and K2.
    ''' </summary>
    Public SensorAlrt_E() As String = {"This option has used on Sensor 1,Chose another one.", _
    "This option has used on Sensor 2,Chose another one.", _
    "This option has used on Sensor 3,Chose another one.", _
    "This option has used on Sensor 4,Chose another one.", _
    "This option has used on Sensor K1,Chose another one.", _
    "This option has used on Sensor K2,Chose another one.", _
    ""}


End Module
