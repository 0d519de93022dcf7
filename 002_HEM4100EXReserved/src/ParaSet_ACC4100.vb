''' <summary>
''' Holds the fixed display tables for the ACC4100 parameter screens, status readouts and event log.
''' Each table is a set of parallel string arrays in three display languages: _C in Simplified
''' Chinese, _TW in Traditional Chinese and _E in English. A string's position in its array is the
''' value it stands for. Where a label carries a number prefix, that number equals the position, so
''' a position doubles as the parameter or event code it shows. The arrays of one group must
''' therefore keep the same length and order in every language. The info_Text enum names the
''' positions of the message arrays, and the event-log section pairs fixed lists with arrays that
''' start empty or unassigned.
''' </summary>
Module ParaSet_ACC4100

    '------维护------
    Public Maintain_name_C() As String = {"自定义名称", "油滤器维护", "油分器维护", "空滤维护", "润滑油维护", "发动机机滤维护", "发动机油滤维护", "发动机润滑油维护", "维护8", "维护9", "维护10"}
    ''' <summary>
    ''' Eleven maintenance names, one per position: 0 is the custom-name entry and 1 to 10 are the
    ''' ten maintenance items. The same ten items reappear in the same order as the time-over
    ''' entries at positions 80 to 89 of the ShutDown and Warn tables, so item n is event position
    ''' 79 + n; for example, item 1, the oil filter, is event 80.
    ''' </summary>
    Public Maintain_name_TW() As String = {"自定義名稱", "油濾器維護", "油分器維護", "空濾維護", "潤滑油維護", "發動機機濾維護", "發動機油濾維護", "發動機潤滑油維護", "維護8", "維護9", "維護10"}
    Public Maintain_name_E() As String = {"Custom name", "Oil Filter", "Oil Separator", "Air Filter", "Lubrication", "Engine Oil Filter", "Fuel Filter", "EngineLubrication Life", "Maintenance 8", "Maintenance 9", "Maintenance 10"}

    '------系统设置------
    Public SDModule_C() As String = {"停机模式", "手动模式", "自动模式"}
    ''' <summary>
    ''' Operating mode list: 0 stop, 1 manual, 2 automatic. Because the index is the mode value, all
    ''' three arrays list the modes in the same order.
    ''' </summary>
    Public SDModule_TW() As String = {"停機模式", "手動模式", "自動模式"}
    Public SDModule_E() As String = {"Stop Mode", "Manual Mode", "Auto Mode"}

    ''' <summary>
    ''' Controller display-language choices, two in every set: index 0 Simplified Chinese, index 1
    ''' English. The Traditional Chinese set only translates these two labels and adds no third
    ''' choice, so a value above 1 has no label here.
    ''' </summary>
    Public Language_C() As String = {"简体中文", "英文"}
    Public Language_TW() As String = {"簡體中文", "英文"}
    Public Language_E() As String = {"Simplified Chinese", "English"}

    ''' <summary>
    ''' Serial stop-bit choices in reverse order: index 0 shows "2" and index 1 shows "1", so the
    ''' selected index is not the stop-bit count. A value of 0 means two stop bits. The labels are
    ''' digits, identical in all three languages.
    ''' </summary>
    Public StopBit_C() As String = {"2", "1"}
    Public StopBit_TW() As String = {"2", "1"}
    Public StopBit_E() As String = {"2", "1"}

    ''' <summary>
    ''' Speed-signal source, with each label's leading digit equal to its index: 0 a speed sensor, 1
    ''' W/L.
    ''' </summary>
    Public SpeedSignal_C() As String = {"0 转速传感器", "1 W/L"}
    Public SpeedSignal_TW() As String = {"0 轉速傳感器", "1 W/L"}
    Public SpeedSignal_E() As String = {"0 Speed Sensor", "1 W/L"}

    ''' <summary>
    ''' Speed-adjust method, with the leading digit equal to the index: 0 unused, 1 by relay, 2 over
    ''' CAN. The AdjustSpeedInterface tables further down hold the same three choices in the same
    ''' order.
    ''' </summary>
    Public AdjSpeedType_C() As String = {"0 未使用", "1 继电器调速", "2 CAN调速"}
    Public AdjSpeedType_TW() As String = {"0 未使用", "1 繼電器調速", "2 CAN調速"}
    Public AdjSpeedType_E() As String = {"0 Not Used", "1 Relay AdjSpeed", "2 CAN AdjSpeed"}

    ''' <summary>
    ''' Variant of the speed-adjust list in which option 2 is GOV instead of CAN. Options 0 and 1
    ''' are the same, so a value of 2 reads differently depending on which list is used to show it.
    ''' </summary>
    Public AdjSpeedType4000_C() As String = {"0 未使用", "1 继电器调速", "2 GOV调速"}
    Public AdjSpeedType4000_TW() As String = {"0 未使用", "1 繼電器調速", "2 GOV調速"}
    Public AdjSpeedType4000_E() As String = {"0 Not Used", "1 Relay AdjSpeed", "2 GOV AdjSpeed"}

    ''' <summary>
    ''' Engine type list of 40 entries, 00 to 39, where each two-digit prefix equals the index.
    ''' Slots 12, 13, 23, 24, 30, 31, 35 and 39 are reserved entries that hold every later engine at
    ''' its number. Removing one would shift all following types down by one and mislabel them.
    ''' Index 00 is a conventional engine and 01 a general J1939 engine.
    ''' </summary>
    Public EngineType_C() As String = {"00 普通机组", "01 通用J1939机组", "02 Cummins ISB", "03 Cummins-CM850", "04 Cummins-QSK-Modbus", "05 Cummins-QST-Modbus", "06 Cummins-QSX-Modbus", "07 Cummins-QSX15-CM570", "08 Cummins-CM850-PCC13X", "09 Cummins-QSZ13", "10 Perkins", "11 Perkins-1100", "12 保留", "13 保留", "14 Volvo", "15 Volvo-EMS2", "16 Volvo-EMS2b", "17 Volvo-EDC4", "18 Deutz_EMR2", "19 Deutz_EMR3 ", "20 Scania", "21 Scania-kw2000", "22 Scania-kw2k-coo", "23 保留", "24 保留", "25 John Deere", "26 mtu-ADEC", "27 mtu-ADEC-SAM", "28 mtu-MDEC-303", "29 mtu-MDEC-304", "30 保留", "31 保留", "32 BOSCH", "33 YANMAR", "34 GTSC1", "35 保留", "36 YUCHAI     ", "37 Deutz", "38 CM2880A", "39 保留"}
    Public EngineType_TW() As String = {"00 普通機組", "01 通用J1939機組", "02 Cummins ISB", "03 Cummins-CM850", "04 Cummins-QSK-Modbus", "05 Cummins-QST-Modbus", "06 Cummins-QSX-Modbus", "07 Cummins-QSX15-CM570", "08 Cummins-CM850-PCC13X", "09 Cummins-QSZ13", "10 Perkins", "11 Perkins-1100", "12 保留", "13 保留", "14 Volvo", "15 Volvo-EMS2", "16 Volvo-EMS2b", "17 Volvo-EDC4", "18 Deutz_EMR2", "19 Deutz_EMR3 ", "20 Scania", "21 Scania-kw2000", "22 Scania-kw2k-coo", "23 保留", "24 保留", "25 John Deere", "26 mtu-ADEC", "27 mtu-ADEC-SAM", "28 mtu-MDEC-303", "29 mtu-MDEC-304", "30 保留", "31 保留", "32 BOSCH", "33 YANMAR", "34 GTSC1", "35 保留", "36 YUCHAI     ", "37 Deutz", "38 CM2880A", "39 保留"}
    ''' <summary>
    ''' The English list matches the Chinese ones position for position. Only 00, 01 and the
    ''' reserved slots are translated; the make and model labels are the same text in all three.
    ''' </summary>
    Public EngineType_E() As String = {"00 Conventional Engine", "01 General J1939", "02 Cummins ISB", "03 Cummins-CM850", "04 Cummins-QSK-Modbus", "05 Cummins-QST-Modbus", "06 Cummins-QSX-Modbus", "07 Cummins-QSX15-CM570", "08 Cummins-CM850-PCC13X", "09 Cummins-QSZ13", "10 Perkins", "11 Perkins-1100", "12 Reserved", "13 Reserved", "14 Volvo", "15 Volvo-EMS2", "16 Volvo-EMS2b", "17 Volvo-EDC4", "18 Deutz_EMR2", "19 Deutz_EMR3 ", "20 Scania", "21 Scania-kw2000", "22 Scania-kw2k-coo", "23 Reserved", "24 Reserved", "25 John Deere", "26 mtu-ADEC", "27 mtu-ADEC-SAM", "28 mtu-MDEC-303", "29 mtu-MDEC-304", "30 Reserved", "31 Reserved", "32 BOSCH", "33 YANMAR", "34 GTSC1", "35 Reserved", "36 YUCHAI", "37 Deutz", "38 CM2880A", "39 Reserved"}

    ''' <summary>
    ''' Three-way setting: 0 disabled, 1 enabled, 2 enabled only while speed is adjusted
    ''' automatically. Any nonzero value is therefore not a plain "on".
    ''' </summary>
    Public UloadIdleRunEnable_C() As String = {"不使能", "使能", "仅自动调速时使能"}
    Public UloadIdleRunEnable_TW() As String = {"不使能", "使能", "僅自動調速時使能"}
    Public UloadIdleRunEnable_E() As String = {"Disable", "Enable", "Enable Only Auto Adjust Speed"}

    '------输入口设置------
    Public ActionType_C() As String = {"警告", "报警停机"}
    ''' <summary>
    ''' Input alarm action with two choices, 0 warning and 1 shutdown. The action lists in this
    ''' module do not share one numbering. Warning is 0 here and in InputAT and SensorAction, but 1
    ''' in MaintainActionType and DeadlineAction, where 0 means no action.
    ''' </summary>
    Public ActionType_TW() As String = {"警告", "報警停機"}
    Public ActionType_E() As String = {"Warning", "Shutdown"}
    ''' <summary>
    ''' Input polarity: 0 the input is active when its contact closes, 1 when it opens.
    ''' </summary>
    Public InputAV_C() As String = {"闭合有效", "断开有效"}
    Public InputAV_TW() As String = {"閉合有效", "斷開有效"}
    Public InputAV_E() As String = {"Close to Activate", "Open to Activate"}
    ''' <summary>
    ''' Input action with a third choice, 2 indication, appended after warning and shutdown.
    ''' Positions 0 and 1 agree with ActionType, and only the added value is new.
    ''' </summary>
    Public InputAT_C() As String = {"警告", "报警停机", "指示"}
    Public InputAT_TW() As String = {"警告", "報警停機", "指示"}
    Public InputAT_E() As String = {"Warning", "Shutdown", "Indication"}
    ''' <summary>
    ''' When an input is evaluated: 0 from the end of the safety delay, 1 from the start of
    ''' cranking, 2 at all times, 3 never.
    ''' </summary>
    Public InputRanage_C() As String = {"安全延时后有效", "起动开始有效", "一直有效", "无效"}
    Public InputRanage_TW() As String = {"安全延時後有效", "起動開始有效", "一直有效", "無效"}
    Public InputRanage_E() As String = {"From Safety on", "From Crank", "Always", "Never"}
    ''' <summary>
    ''' Function list for the programmable inputs: 54 entries numbered 000 to 053, with the prefix
    ''' equal to the index. Index 0 is the user-configured function, and the many reserved slots
    ''' hold later functions at their numbers. For example, 047 is the load input and 042 to 044
    ''' activate alternative configurations 1 to 3.
    ''' </summary>
    Public Input_C() As String = {"000 用户自定义", "001 保留", "002 报警静音", "003 报警复位", "004 保留", "005 灯测试", "006 面板按键禁止", "007 起动成功输入", "008 保留", "009 保留", "010 保留", "011 保留", "012 保留", "013 保留", "014 保留", "015 保留", "016 DPF手动再生请求", "017 DPF再生禁止", "018 保留", "019 保留", "020 保留", "021 报警停机禁止", "022 仪表模式", "023 保留", "024 复位维护时间", "025 外部充电器充电失败", "026 温度高停机输入", "027 油压低停机输入", "028 保留", "029 保留", "030 保留", "031 保留", "032 手动开机输入", "033 保留", "034 模拟停机按键", "035 模拟加/卸载按键", "036 保留", "037 模拟起动按键", "038 保留", "039 保留", "040 保留", "041 保留", "042 选择性配置1有效", "043 选择性配置2有效", "044 选择性配置3有效", "045 保留", "046 保留", "047 加载输入", "048 保留", "049 保留", "050 保留", "051 保留", "052 保留", "053 保留"}
    Public Input_TW() As String = {"000 用戶自定義", "001 保留", "002 報警靜音", "003 報警復位", "004 保留", "005 燈測試", "006 面板按鍵禁止", "007 起動成功輸入", "008 保留", "009 保留", "010 保留", "011 保留", "012 保留", "013 保留", "014 保留", "015 保留", "016 DPF手動再生請求", "017 DPF再生禁止", "018 保留", "019 保留", "020 保留", "021 報警停機禁止", "022 儀表模式", "023 保留", "024 復位維護時間", "025 外部充電器充電失敗", "026 溫度高停機輸入", "027 油壓低停機輸入", "028 保留", "029 保留", "030 保留", "031 保留", "032 手動開機輸入", "033 保留", "034 模擬停機按鍵", "035 模擬加/卸載按鍵", "036 保留", "037 模擬起動按鍵", "038 保留", "039 保留", "040 保留", "041 保留", "042 選擇性配置1有效", "043 選擇性配置2有效", "044 選擇性配置3有效", "045 保留", "046 保留", "047 加載輸入", "048 保留", "049 保留", "050 保留", "051 保留", "052 保留", "053 保留"}
    ''' <summary>
    ''' The English labels use two-digit prefixes (00 to 53) where the Chinese sets use three
    ''' digits, but the entries line up position for position with the same meaning.
    ''' </summary>
    Public Input_E() As String = {"00 User Configured", "01 Reserved", "02 Alarm Mute", "03 Alarm Reset", "04 Reserved ", "05 Lamp Test", "06 Panel Lock", "07 Crank Success Input", "08 Reserved", "09 Reserved", "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved ", "16 DPF Manual Request", "17 DPF Inhibit", "18 Reserved ", "19 Reserved ", "20 Reserved ", "21 Alarm Stop Inhibit", "22 Instrument Mode", "23 Reserved", "24 Reset Maintenance ", "25 External ChargeFail", "26 High Temp Shutdown", "27 Low OP Shutdown", "28 Reserved ", "29 Reserved", "30 Reserved", "31 Reserved", "32 Manual Start Input", "33 Reserved", "34 Simulate Stop Key", "35 Simulate O/C Key", "36 Reserved", "37 Simulate Start Key", "38 Reserved", "39 Reserved", "40 Reserved", "41 Reserved", "42 Alt.Config 1 Active", "43 Alt.Config 2 Active", "44 Alt.Config 3 Active", "45 Reserved", "46 Reserved", "47 Load Input", "48 Reserved", "49 Reserved", "50 Reserved", "51 Reserved", "52 Reserved", "53 Reserved"}

    '------输出口设置------
    Public OutputAV_C() As String = {"常开输出", "常闭输出"}
    ''' <summary>
    ''' Output contact form: 0 normally open, 1 normally closed.
    ''' </summary>
    Public OutputAV_TW() As String = {"常開輸出", "常閉輸出"}
    Public OutputAV_E() As String = {"Output(N/O)", "Output(N/C)"}
    ''' <summary>
    ''' Closing condition: 0 the output closes while its condition is inactive, 1 while it is
    ''' active. The English labels name only the state, Deactivated or Active.
    ''' </summary>
    Public OutputAndAV_C() As String = {"无效时闭合", "有效时闭合"}
    Public OutputAndAV_TW() As String = {"無效時閉合", "有效時閉合"}
    Public OutputAndAV_E() As String = {"Deactivated", "Active"}

    ''' <summary>
    ''' Function list for the programmable outputs: 120 entries numbered 000 to 119, with the prefix
    ''' equal to the index. 001 to 006 are custom period outputs and 007 to 012 custom combined
    ''' outputs. 059 to 063 follow inputs 1 to 5. 097 to 112 cover the four flexible sensors in
    ''' blocks of four: high warning, low warning, high shutdown, low shutdown. Sensor n's high
    ''' warning is 97 + 4 × (n − 1), so sensor 3 gives 105.
    ''' </summary>
    Public Output_C() As String = {"000 未使用", "001 自定义时间段输出1", "002 自定义时间段输出2", "003 自定义时间段输出3", "004 自定义时间段输出4", "005 自定义时间段输出5", "006 自定义时间段输出6", "007 自定义组合输出1", "008 自定义组合输出2", "009 自定义组合输出3", "010 自定义组合输出4", "011 自定义组合输出5", "012 自定义组合输出6", "013 保留", "014 保留", "015 风门控制", "016 音响报警", "017 百叶窗控制", "018 燃油泵控制", "019 加热器控制", "020 冷却器控制", "021 预供油输出", "022 保留", "023 机油预润滑输出", "024 远程控制", "025 保留", "026 加载控制", "027 保留", "028 起动继电器输出", "029 燃油继电器输出", "030 怠速控制", "031 升速输出", "032 降速输出", "033 得电停机控制", "034 运行钥匙开关控制", "035 ECU停机", "036 ECU电源", "037 保留", "038 起动成功输出", "039 正常运行输出", "040 保留", "041 保留", "042 公共报警", "043 公共停机报警", "044 公共警告报警", "045 保留", "046 电池电压过高", "047 电池电压过低", "048 充电失败", "049 保留", "050 ECU警告报警", "051 ECU停机报警", "052 ECU通信失败", "053 保留", "054 NCD灯输出", "055 再生请求灯输出", "056 再生禁止灯输出", "057 排气温度灯输出", "058 再生应答灯输出", "059 输入口1有效", "060 输入口2有效", "061 输入口3有效", "062 输入口4有效", "063 输入口5有效", "064 保留", "065 保留", "066 保留", "067 紧急停机报警", "068 起动失败报警", "069 停机失败警告", "070 发动机欠速警告", "071 发动机欠速停机", "072 发动机超速警告", "073 发动机超速停机", "074 保留", "075 保留", "076 加载控制1", "077 加载控制2", "078 加载控制3", "079 发动机温度高警告", "080 发动机温度低警告", "081 发动机温度高停机", "082 保留", "083 发动机油压低警告", "084 发动机油压低停机", "085 保留", "086 保留", "087 保留", "088 燃油位低警告", "089 保留", "090 燃油位低停机", "091 保留", "092 保留", "093 排气压力高警告", "094 排气压力低警告", "095 排气压力高停机", "096 排气压力低停机", "097 传感器1高警告", "098 传感器1低警告", "099 传感器1高停机", "100 传感器1低停机", "101 传感器2高警告", "102 传感器2低警告", "103 传感器2高停机", "104 传感器2低停机", "105 传感器3高警告", "106 传感器3低警告", "107 传感器3高停机", "108 传感器3低停机", "109 传感器4高警告", "110 传感器4低警告", "111 传感器4高停机", "112 传感器4低停机", "113 保留", "114 保留", "115 保留", "116 保留", "117 保留", "118 保留", "119 保留"}
    Public Output_TW() As String = {"000 未使用", "001 自定義時間段輸出1", "002 自定義時間段輸出2", "003 自定義時間段輸出3", "004 自定義時間段輸出4", "005 自定義時間段輸出5", "006 自定義時間段輸出6", "007 自定義組合輸出1", "008 自定義組合輸出2", "009 自定義組合輸出3", "010 自定義組合輸出4", "011 自定義組合輸出5", "012 自定義組合輸出6", "013 保留", "014 保留", "015 風門控制", "016 音響報警", "017 百葉窗控制", "018 燃油泵控制", "019 加熱器控制", "020 冷卻器控制", "021 預供油輸出", "022 保留", "023 機油預潤滑輸出", "024 遠程控制", "025 保留", "026 加載控制", "027 保留", "028 起動繼電器輸出", "029 燃油繼電器輸出", "030 怠速控制", "031 升速輸出", "032 降速輸出", "033 得電停機控制", "034 運行鑰匙開關控制", "035 ECU停機", "036 ECU電源", "037 保留", "038 起動成功輸出", "039 正常運行輸出", "040 保留", "041 保留", "042 公共報警", "043 公共停機報警", "044 公共警告報警", "045 保留", "046 電池電壓過高", "047 電池電壓過低", "048 充電失敗", "049 保留", "050 ECU警告報警", "051 ECU停機報警", "052 ECU通信失敗", "053 保留", "054 NCD燈輸出", "055 再生請求燈輸出", "056 再生禁止燈輸出", "057 排氣溫度燈輸出", "058 再生應答燈輸出", "059 輸入口1有效", "060 輸入口2有效", "061 輸入口3有效", "062 輸入口4有效", "063 輸入口5有效", "064 保留", "065 保留", "066 保留", "067 緊急停機報警", "068 起動失敗報警", "069 停機失敗警告", "070 發動機欠速警告", "071 發動機欠速停機", "072 發動機超速警告", "073 發動機超速停機", "074 保留", "075 保留", "076 加載控制1", "077 加載控制2", "078 加載控制3", "079 發動機溫度高警告", "080 發動機溫度低警告", "081 發動機溫度高停機", "082 保留", "083 發動機油壓低警告", "084 發動機油壓低停機", "085 保留", "086 保留", "087 保留", "088 燃油位低警告", "089 保留", "090 燃油位低停機", "091 保留", "092 保留", "093 排氣壓力高警告", "094 排氣壓力低警告", "095 排氣壓力高停機", "096 排氣壓力低停機", "097 傳感器1高警告", "098 傳感器1低警告", "099 傳感器1高停機", "100 傳感器1低停機", "101 傳感器2高警告", "102 傳感器2低警告", "103 傳感器2高停機", "104 傳感器2低停機", "105 傳感器3高警告", "106 傳感器3低警告", "107 傳感器3高停機", "108 傳感器3低停機", "109 傳感器4高警告", "110 傳感器4低警告", "111 傳感器4高停機", "112 傳感器4低停機", "113 保留", "114 保留", "115 保留", "116 保留", "117 保留", "118 保留", "119 保留"}
    ''' <summary>
    ''' The English output labels keep the three-digit prefixes, unlike Input_E, so all three output
    ''' sets show the same numbers.
    ''' </summary>
    Public Output_E() As String = {"000 Not Used", "001 Custom Period 1", "002 Custom Period 2", "003 Custom Period 3", "004 Custom Period 4", "005 Custom Period 5", "006 Custom Period 6", "007 Custom Combined 1", "008 Custom Combined 2", "009 Custom Combined 3", "010 Custom Combined 4", "011 Custom Combined 5", "012 Custom Combined 6", "013 Reserved", "014 Reserved", "015 Air Flap Control", "016 Audible Alarm", "017 Louver Control", "018 Fuel Pump Control", "019 Heater Control", "020 Cooler Control", "021 Fuel Pre-supply", "022 Reserved", "023 Pre-lubricate", "024 Remote Control", "025 Reserved", "026 Load Control", "027 Reserved", "028 Start Relay", "029 Fuel Relay", "030 Idle Control", "031 Speed Raise Output", "032 Speed Drop Output", "033 Energise to Stop", "034 RunKeySwitchControl", "035 ECU Stop", "036 ECU Power Supply", "037 Reserved", "038 Crank Success", "039 Normal Running", "040 Reserved", "041 Reserved", "042 Common Alarm", "043 Common Shutdown", "044 Common Warning", "045 Reserved", "046 Battery Overvolt", "047 Battery Undervolt", "048 Failed to Charge", "049 Reserved", "050 ECU Warning", "051 ECU Shutdown", "052 ECU Comm.Fail", "053 Reserved", "054 NCD Lamp Output", "055 Regen Req Lamp", "056 Regen Inhibit Lamp", "057 Exhaust Temp Lamp", "058 Regen Ack Lamp", "059 Input 1 Active", "060 Input 2 Active", "061 Input 3 Active", "062 Input 4 Active", "063 Input 5 Active", "064 Reserved", "065 Reserved", "066 Reserved", "067 Emergency Stop", "068 Failed to Start ", "069 Failed to Stop", "070 Under Speed Warn", "071 UnderSpeedShutdown", "072 Over Speed Warn", "073 OverSpeedShutdown", "074 Reserved", "075 Reserved", "076 Load Control 1", "077 Load Control 2", "078 Load Control 3", "079 High Temp Warning", "080 Low Temp Warning", "081 High Temp Shutdown", "082 Reserved", "083 Engine Low OP Warn", "084 Engine Low OP Shut", "085 Reserved", "086 Reserved", "087 Reserved", "088 Low FuelLevel Warn", "089 Reserved", "090 Low FuelLevel Shut", "091 Reserved", "092 Reserved", "093 High DP Warn", "094 Low DP Warn", "095 High DP Shut", "096 Low DP Shut", "097 Sensor 1 High Warn", "098 Sensor 1 Low Warn", "099 Sensor 1 High Shut", "100 Sensor 1 Low Shut", "101 Sensor 2 High Warn", "102 Sensor 2 Low Warn", "103 Sensor 2 High Shut", "104 Sensor 2 Low Shut", "105 Sensor 3 High Warn", "106 Sensor 3 Low Warn", "107 Sensor 3 High Shut", "108 Sensor 3 Low Shut", "109 Sensor 4 High Warn", "110 Sensor 4 Low Warn", "111 Sensor 4 High Shut", "112 Sensor 4 Low Shut", "113 Reserved", "114 Reserved", "115 Reserved", "116 Reserved", "117 Reserved", "118 Reserved", "119 Reserved"}

    '------模拟量输出设置------
    Public AdjustSpeedInterface_C() As String = {"0 未使用", "1 继电器调速", "2 CAN调速"}
    ''' <summary>
    ''' Same three speed-adjust choices in the same order as AdjSpeedType. Only the English wording
    ''' differs, so a given value has the same meaning in either list.
    ''' </summary>
    Public AdjustSpeedInterface_TW() As String = {"0 未使用", "1 繼電器調速", "2 CAN調速"}
    Public AdjustSpeedInterface_E() As String = {"0 Not Used", "1 Relay Adjust Speed", "2 CAN Adjust Speed"}

    ''' <summary>
    ''' Quantity the speed adjustment follows, with the leading digit equal to the index: 0 outlet
    ''' water pressure, 1 inlet water pressure, 2 engine speed, 3 manual adjustment.
    ''' </summary>
    Public AdjustSpeedTarget_C() As String = {"0 出水压力", "1 进水压力", "2 发动机转速", "3 手动调速"}
    Public AdjustSpeedTarget_TW() As String = {"0 出水壓力", "1 進水壓力", "2 發動機轉速", "3 手動調速"}
    Public AdjustSpeedTarget_E() As String = {"0 Outlet Pressure", "1 Inlet Pressure", "2 Engine Speed", "3 Manual Adjust Speed"}

    '------控制参数设置------
    Public LoadMode_C() As String = {"不带载", "带载"}
    ''' <summary>
    ''' Two-state load choice: 0 off load, 1 on load.
    ''' </summary>
    Public LoadMode_TW() As String = {"不帶載", "帶載"}
    Public LoadMode_E() As String = {"Off Load", "On Load"}

    '------ 循环运行参数设置 ------
    Public CycleMode_C() As String = {"每月", "每周", "每天"}
    ''' <summary>
    ''' Repeat interval for the cycle-run schedule, from longest to shortest: 0 monthly, 1 weekly, 2
    ''' daily.
    ''' </summary>
    Public CycleMode_TW() As String = {"每月", "每周", "每天"}
    Public CycleMode_E() As String = {"Monthly", "Weekly", "Daily"}

    ''' <summary>
    ''' Weekdays from Sunday at index 0 to Saturday at 6, the same order as System.DayOfWeek, so
    ''' index 1 is Monday.
    ''' </summary>
    Public WeekList_C() As String = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    Public WeekList_TW() As String = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    Public WeekList_E() As String = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}

    ''' <summary>
    ''' Time base: 0 counts by the engine set's running time, 1 by the real-time clock.
    ''' </summary>
    Public ClockType_C() As String = {"机组运行时间", "实时时钟"}
    Public ClockType_TW() As String = {"機組運行時間", "實時時鐘"}
    Public ClockType_E() As String = {"Running Time", "Real Time Clock"}

    '------维护输出口设置------
    Public MaintainActionType_C() As String = {"无动作", "警告", "报警停机", "指示"}
    ''' <summary>
    ''' Action when a maintenance period ends: 0 no action, 1 warning, 2 shutdown, 3 indication.
    ''' Because no action takes position 0, warning and shutdown sit one place higher than in
    ''' ActionType and InputAT.
    ''' </summary>
    Public MaintainActionType_TW() As String = {"無動作", "警告", "報警停機", "指示"}
    Public MaintainActionType_E() As String = {"No Action", "Warning", "Shutdown", "Indication"}

    '------传感器设置------
    Public SensorAction_C() As String = {"警告", "报警停机", "无动作"}
    ''' <summary>
    ''' Sensor alarm action: 0 warning, 1 shutdown, 2 no action. Here no action comes last, the
    ''' reverse of MaintainActionType and DeadlineAction, where it is first.
    ''' </summary>
    Public SensorAction_TW() As String = {"警告", "報警停機", "無動作"}
    Public SensorAction_E() As String = {"Warning", "Shutdown", "No Action"}

    ''' <summary>
    ''' The unit tables hold symbols rather than words, so the three language arrays are identical
    ''' and only the position matters. Here 0 is ℃ and 1 is ℉.
    ''' </summary>
    Public TempUnit_C() As String = {"℃", "℉"}
    Public TempUnit_TW() As String = {"℃", "℉"}
    Public TempUnit_E() As String = {"℃", "℉"}

    ''' <summary>
    ''' Level unit: 0 percent, 1 litres.
    ''' </summary>
    Public LevelUnit_C() As String = {"%", "L"}
    Public LevelUnit_TW() As String = {"%", "L"}
    Public LevelUnit_E() As String = {"%", "L"}

    ''' <summary>
    ''' Pressure unit: 0 kPa, 1 bar, 2 psi.
    ''' </summary>
    Public PressureUnit_C() As String = {"kPa", "bar", "psi"}
    Public PressureUnit_TW() As String = {"kPa", "bar", "psi"}
    Public PressureUnit_E() As String = {"kPa", "bar", "psi"}

    ''' <summary>
    ''' The water-pressure units repeat the three pressure units at the same positions and add MPa
    ''' at index 3. A value from 0 to 2 means the same unit in either list, while 3 has a label only
    ''' in this one.
    ''' </summary>
    Public WaterPressureUnit_C() As String = {"kPa", "bar", "psi", "MPa"}
    Public WaterPressureUnit_TW() As String = {"kPa", "bar", "psi", "MPa"}
    Public WaterPressureUnit_E() As String = {"kPa", "bar", "psi", "MPa"}

    ''' <summary>
    ''' Flow unit: 0 cubic metres per hour, 1 litres per second.
    ''' </summary>
    Public FlowUnit_C() As String = {"m³/h", "L/s"}
    Public FlowUnit_TW() As String = {"m³/h", "L/s"}
    Public FlowUnit_E() As String = {"m³/h", "L/s"}

    ''' <summary>
    ''' Linked sensor choice: 0 none, 1 to 4 one of the four flexible sensors, so the index is the
    ''' sensor number.
    ''' </summary>
    Public CorrelateSensorSet_C() As String = {"0 未使用", "1 可编程传感器1", "2 可编程传感器2", "3 可编程传感器3", "4 可编程传感器4"}
    Public CorrelateSensorSet_TW() As String = {"0 未使用", "1 可編程傳感器1", "2 可編程傳感器2", "3 可編程傳感器3", "4 可編程傳感器4"}
    Public CorrelateSensorSet_E() As String = {"0 Not Used", "1 Flexible Sensor 1", "2 Flexible Sensor 2", "3 Flexible Sensor 3", "4 Flexible Sensor 4"}

    ''' <summary>
    ''' Temperature curve list with 16 slots, 00 to 15, and the prefix equal to the index. 01 to 03
    ''' are user-defined resistance, 4-20 mA and voltage curves; 04 to 12 are named built-in curves;
    ''' 13 to 15 are reserved.
    ''' </summary>
    Public TemperatureCureTypeRIU_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 自定义电压曲线", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 Cu50", "13 保留", "14 保留", "15 保留"}
    Public TemperatureCureTypeRIU_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 自定義電壓曲綫", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 Cu50", "13 保留", "14 保留", "15 保留"}
    Public TemperatureCureTypeRIU_E() As String = {"00 Not Used", "01 Custom Res Curve", "02 Custom 4-20mA Curve", "03 Custom Volt Curve", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 Cu50", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Resistance-only variant of the temperature curve list. It keeps all 16 positions but marks
    ''' 02 and 03 reserved in place of the current and voltage curves. A curve number such as 11
    ''' (PT100) therefore names the same curve in both lists.
    ''' </summary>
    Public TemperatureCureTypeRes_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 保留", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 Cu50", "13 保留", "14 保留", "15 保留"}
    Public TemperatureCureTypeRes_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 保留", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 Cu50", "13 保留", "14 保留", "15 保留"}
    Public TemperatureCureTypeRes_E() As String = {"00 Not Used", "01 Custom Res Curve", "02 Reserved", "03 Reserved", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 Cu50", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Pressure curve list with the same 16-slot numbering and the same custom curves at 01 to 03
    ''' as the temperature list. The built-in curves run from 04 to 10 and 11 to 15 are reserved, so
    ''' 11 and 12 do not carry the temperature list's PT100 and Cu50.
    ''' </summary>
    Public PressureCureTypeRIU_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 自定义电压曲线", "04 VDO 10bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10bar", "08 SGX", "09 SGD", "10 SGH", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public PressureCureTypeRIU_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 自定義電壓曲綫", "04 VDO 10bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10bar", "08 SGX", "09 SGD", "10 SGH", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public PressureCureTypeRIU_E() As String = {"00 Not Used", "01 Custom Res Curve", "02 Custom 4-20mA Curve", "03 Custom Volt Curve", "04 VDO 10bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10bar", "08 SGX", "09 SGD", "10 SGH", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Pressure variant with 02 and 03 reserved, following the same rule as the resistance
    ''' temperature list so that every other number keeps its curve.
    ''' </summary>
    Public PressureCureTypeRes_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 保留", "04 VDO 10bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10bar", "08 SGX", "09 SGD", "10 SGH", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public PressureCureTypeRes_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 保留", "04 VDO 10bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10bar", "08 SGX", "09 SGD", "10 SGH", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public PressureCureTypeRes_E() As String = {"00 Not Used", "01 Custom Res Curve", "02 Reserved", "03 Reserved", "04 VDO 10bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10bar", "08 SGX", "09 SGD", "10 SGH", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Level curve list: custom curves at 01 to 03, only two built-in curves at 04 and 05, and 06
    ''' to 15 reserved, keeping the shared 16-slot layout.
    ''' </summary>
    Public LevelCureTypeRIU_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 自定义电压曲线", "04 SGD", "05 SGH", "06 保留", "07 保留", "08 保留", "09 保留", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public LevelCureTypeRIU_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 自定義電壓曲綫", "04 SGD", "05 SGH", "06 保留", "07 保留", "08 保留", "09 保留", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public LevelCureTypeRIU_E() As String = {"00 Not Used", "01 Custom Res Curve", "02 Custom 4-20mA Curve", "03 Custom Volt Curve", "04 SGD", "05 SGH", "06 Reserved", "07 Reserved", "08 Reserved", "09 Reserved", "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Level variant with 02 and 03 reserved like the other resistance lists. Only 00, 01, 04 and
    ''' 05 are real choices.
    ''' </summary>
    Public LevelCureTypeRes_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 保留", "04 SGD", "05 SGH", "06 保留", "07 保留", "08 保留", "09 保留", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public LevelCureTypeRes_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 保留", "04 SGD", "05 SGH", "06 保留", "07 保留", "08 保留", "09 保留", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    Public LevelCureTypeRes_E() As String = {"00 Not Used", "01 Custom Res Curve", "02 Reserved", "03 Reserved", "04 SGD", "05 SGH", "06 Reserved", "07 Reserved", "08 Reserved", "09 Reserved", "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Role of a sensor input: 0 unused, 1 engine temperature, 2 engine oil pressure, 3 general
    ''' temperature, 4 general pressure, 5 level.
    ''' </summary>
    Public SensorType_C() As String = {"不使用", "发动机温度传感器", "发动机油压传感器", "温度传感器", "压力传感器", "液位传感器"}
    Public SensorType_TW() As String = {"不使用", "發動機溫度傳感器", "發動機油壓傳感器", "溫度傳感器", "壓力傳感器", "液位傳感器"}
    Public SensorType_E() As String = {"Not Used", "Engine Temp Sensor ", "Engine OP Sensor", "Temperature Sensor   ", "Pressure Sensor  ", "Level Sensor"}

    '------机组状态------
    Public GensState_C() As String = {"待机", "预热", "燃油输出", "起动", "起动间隔", "安全延时", "开机怠速", "高速暖机", "等待帯载", "正常运行", "高速散热", "停机怠速", "得电停机", "等待停稳", "停机失败", "停稳后", "电池检测延时"}
    ''' <summary>
    ''' Seventeen engine-set states, 0 to 16, listed in start-to-stop order. The start side runs
    ''' rest, preheat, fuel on, crank and crank rest, safety delay, start idle, warm-up, waiting for
    ''' load, then normal running at 9. The stop side follows with cooling, stop idle,
    ''' energise-to-stop, waiting for stop, failed to stop and after stop, and 16 is the battery
    ''' detection delay.
    ''' </summary>
    Public GensState_TW() As String = {"待機", "預熱", "燃油輸出", "起動", "起動間隔", "安全延時", "開機怠速", "高速暖機", "等待帯載", "正常運行", "高速散熱", "停機怠速", "得電停機", "等待停穩", "停機失敗", "停穩後", "電池檢測延時"}
    Public GensState_E() As String = {"At Rest", "Pre-heating", "Fuel On", "Cranking", "Crank Rest", "Safety On", "Start Idle", "Warming Up", "Waiting For Load", "Normal Running", "Cooling Time", "Stop Idle", "Energise to Stop", "Wait Stop Time", "Failed to Stop", "After Stop", "Bat.Detect Delay "}

    '------远程开机状态------
    Public RemoteStartState_C() As String = {"待机", "开机延时", "停机延时"}
    ''' <summary>
    ''' Remote start state: 0 at rest, 1 start delay running, 2 stop delay running.
    ''' </summary>
    Public RemoteStartState_TW() As String = {"待機", "開機延時", "停機延時"}
    Public RemoteStartState_E() As String = {"At Rest", "Start Delay", "Stop Delay"}

    ''' <summary>
    ''' Reason for a remote start, five entries: 0 none, 1 remote start, 2 high water level, 3 low
    ''' pipe-network pressure, 4 scheduled run.
    ''' </summary>
    Public RemoteStartType_C() As String = {"无效", "远程开机", "水位高开机", "管网压力低开机", "调度开机"}
    Public RemoteStartType_TW() As String = {"無效", "遠程開機", "水位高開機", "管網壓力低開機", "調度開機"}
    Public RemoteStartType_E() As String = {"Wait For", "Remote Start", "High Level Start", "Low PipePressure", "Scheduled Run"}

    ''' <summary>
    ''' Action list with 0 no action, 1 warning, 2 shutdown, matching the first three positions of
    ''' MaintainActionType without its indication entry.
    ''' </summary>
    Public DeadlineAction_C() As String = {"无动作", "警告", "报警停机"}
    Public DeadlineAction_TW() As String = {"無動作", "警告", "報警停機"}
    Public DeadlineAction_E() As String = {"No Action", "Warn", "Shutdown"}

    ''' <summary>
    ''' Names each slot of the info_Text message arrays, so info_Text_C(info_Text.提示) reads position
    ''' 5. Members take the default values 0, 1, 2 … in declaration order, which must match the
    ''' array order. The last member, 总数, equals 76, the number of strings in each info_Text array,
    ''' and is a count rather than a message. A new message goes before 总数 and at the same position
    ''' in all three arrays.
    ''' </summary>
    Public Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除历史记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        警告报警
        停机报警
        跳闸报警
        关于
        同样的设置已经存在输入口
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
        文件不存在
        缺少字库文件_请与厂家联系
        保存历史记录成功
        没有要保存的内容
        新建
        密码输入不一致
        密码错误或无权操作
        跳闸不停机
        字库不正确_请与厂家联系
        确定要取消
        读历史记录成功
        读历史记录失败
        开停机事件
        停机报警事件
        跳闸停机报警
        网络检测失败
        跳闸不停机报警
        输入显示内容
        输入站点信息
        退出
        输入传感器名称
        是否打开此应用程序
        打印完毕
        打印发生错误
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        输入维护报警显示字符串
        输出口备注显示字符串
        请选择正确的控制器型号
        仅当端口通过USB连接时可用
        该控制器软件尚未上传_请通知厂商
        您的版本号有误_请通知厂商
        当前版本
        最新版本
        您确定要更新吗
        公共故障怠速报警
        公共散热停机报警
        当前模块与连接模块的型号不符
        故障怠速报警
        散热停机报警
        文件错误请与厂家联系
        该型号控制器的测试软件尚未上传
        网络连接超时
        输入维护标签
        通讯已连接是否读取配置
        同样的设置已经存在扩展输入口
        排气温度
        总数
    End Enum

    ''' <summary>
    ''' Chinese messages in enum order. The text need not repeat the member name: position 10 (未连接)
    ''' holds a communication-fault message, and position 12 (清除历史记录提示) holds the question
    ''' confirming deletion of all event logs. Positions 25 and 26 hold partial phrases rather than
    ''' whole sentences. 15 to 17 and 64 to 65 are alarm titles with spaces between characters.
    ''' </summary>
    Public info_Text_C() As String = {"通讯失败!", "读取数据失败!", "写入数据失败!", "文件类型错误!", "打开文件时出错!", "提示", "警告", "错误", "读取配置完成!", "模块配置写入完成!", "通讯故障!", "已连接", "此次操作将会从模块中彻底删除所有的事件日志,你确信这样做吗?", "字符不存在,请选用其它字符!", "误差太大,不能写入!", " 警 告 报 警 ", " 停 机 报 警 ", " 跳 闸 报 警 ", "关于", "同样的设置已经存在输入口", "确认将配置写入模块?非专业人员请勿操作!", "清除历史记录失败!", "清除历史记录成功", "读取配置数据错误", "初始化配置文件不存在,请与厂家联系!", "修改", "的默认配置后再重新起动!", "初始化错误", "保存", "文件保存成功!", "文件不存在", "缺少字库文件,请与厂家联系!", "保存历史记录成功", "没有要保存的内容", "此次操作将新建模块,你确信这样做吗?", "密码输入不一致!", "密码错误或无权操作!", "跳闸不停机!", "字库不正确,请与厂家联系!", "确定要取消?", "读历史记录成功", "读历史记录失败", "开停机事件", "停机报警", "跳闸停机报警", "网络检测失败!", "跳闸不停机报警", "输入显示内容,如：温度高警告", "输入站点信息,如：北城区2号机组.", "你确信退出吗?", "输入传感器名称,如：温度传感器2", "已经打开此程序!", "打印完毕!", "打印发生错误!", "用户自定义标签中存在新的字符,您可以通过USB连接后写入，或者您选择其它字符代替", "输入显示内容,如：维护时间到", "输入输出备注,如：预热控制", "请选择正确的控制器型号", "仅当端口通过USB连接时可用", "该型号控制器的测试软件尚未上传,请通知厂商添加!", "您的版本号有误，请通知厂商!", "当前版本：V", "最新版本：", "您确定要更新吗?", "故 障 怠 速", "散 热 停 机", "当前配置模块与连接的模块型号不符，请选择正确的型号！", "故障怠速报警", "散热停机报警", "文件错误,请与厂家联系", "该型号控制器的测试软件尚未上传,请通知厂商添加!", "网络连接超时!", "输入显示内容,如：维护时间到", "通讯已连接，是否读取配置?", "同样的设置已经存在扩展输入口", "排气温度"}
    ''' <summary>
    ''' Traditional Chinese messages, a position-for-position translation of the simplified set with
    ''' the same 76 entries.
    ''' </summary>
    Public info_Text_TW() As String = {"通訊失敗!", "讀取數據失敗!", "寫入數據失敗!", "文件類型錯誤!", "打開文件時出錯!", "提示", "警告", "錯誤", "讀取配置完成!", "模塊配置寫入完成!", "通訊故障!", "已連接", "此次操作將會從模塊中徹底删除所有的事件日志,你確信這樣做嗎?", "字符不存在,請選用其它字符!", "誤差太大,不能寫入!", " 警 告 報 警 ", " 停 機 報 警 ", " 跳 閘 報 警 ", "關于", "同樣的設置已經存在輸入口", "確認將配置寫入模塊?非專業人員請勿操作!", "清除歷史記錄失敗!", "清除歷史記錄成功", "讀取配置數據錯誤", "初始化配置文件不存在,請與廠家聯繫!", "修改", "的默認配置後再重新起動!", "初始化錯誤", "保存", "文件保存成功!", "文件不存在", "缺少字庫文件,請與廠家聯繫!", "保存歷史記錄成功", "沒有要保存的內容", "此次操作將新建模塊,你確信這樣做嗎?", "密碼輸入不一致!", "密碼錯誤或無權操作!", "跳閘不停機!", "字庫不正確,請與廠家聯繫!", "確定要取消?", "讀歷史記錄成功", "讀歷史記錄失敗", "開停機事件", "停機報警", "跳閘停機報警", "網絡檢測失敗!", "跳閘不停機報警", "輸入顯示內容,如：溫度高警告", "輸入站點信息,如：北城區2號機組.", "你確信退出嗎?", "輸入傳感器名稱,如：溫度傳感器2", "已經打開此程序!", "打印完畢!", "打印發生錯誤!", "用戶自定義標簽中存在新的字符,您可以通過USB連接後寫入，或者您選擇其它字符代替", "輸入顯示內容,如：維護時間到", "輸入輸出備注,如：預熱控制", "請選擇正確的控制器型號", "僅當端口通過USB連接時可用", "該型號控制器的測試軟件尚未上傳,請通知廠商添加!", "您的版本號有誤，請通知廠商!", "當前版本：V", "最新版本：", "您確定要更新嗎?", "故 障 怠 速", "散 熱 停 機", "當前配置模塊與連接的模塊型號不符，請選擇正確的型號！", "故障怠速報警", "散熱停機報警", "文件錯誤,請與廠家聯繫", "該型號控制器的測試軟件尚未上傳,請通知廠商添加!", "網絡連接超時!", "輸入顯示內容,如：維護時間到", "通訊已連接，是否讀取配置?", "同樣的設置已經存在擴展輸入口", "排氣溫度"}
    ''' <summary>
    ''' English messages in the same 76 positions. Several positions share one string: "Trip and
    ''' Stop" at 44, 65 and 68, and "Fault Idle" at 64 and 67. An English text therefore cannot be
    ''' mapped back to a single enum member.
    ''' </summary>
    Public info_Text_E() As String = {"Communication fail!", "Read data fail!", "Download data fail!", "Document type error!", "Open error!", "Info", "Warn", "Error", "Reads completely!", "Writes completely!", "COM Error!", "COM OK", "This operation will lead to clearance of all event logs thoroughly in the module.Are you sure to do like this?", "Character does NOT exist, please choose other characters!", "The data is out of range!", " WARNING ", " SHUTDOWN ", " TRIP ", "About", "The options already exist input:", "Are you sure to write the config in the module? Only professional personnel!", "Clear eventlog failed!", "Clear eventlog completely!", "Read config data fail!", "The config docunment does not exist,please contact the manufacturer!", "After modify", "Default config restart!", "Initialize error!", "Save", "Save completely!", "The document does not exist!", "The word stock document does not exist,please contact the manufacturer!", "Save eventlog completely", "Nothing to save", "This operation will create new file. Are you sure to do like this?", "The two passwords you entered did not match!", "Incorrect password or you do not have permission to operate!", "Trip!", "The word stock document is incorrect,please contact the manufacturer!", "Are you sure to cancel?", "Read eventlog completely.", "Read eventlog Fail!", "Start/Stop Event", "Shutdown Alarm", "Trip and Stop", "Network is failed!", "Trip ", "Enter remarks(e.g.High Temperature Warn).", "Enter description (e.g. North Urban Area; Genset 2.", "Are you sure to exit?", "Enter the sensor name(e.g. Temperature Sensor 2).", "This application has been opened!", "Print completely!", "Print fail!", "The new characters are included in user defined labels. You can write them via USB port, or you can choose other characters to instead.", "Enter display strings. (e.g. Maintenance Due).", "Enter output remarks.(e.g. Preheat Control)", "Please select the suitable model", "This port is available only when connect via the USB!", "The module's test software has not been upload yet.Please inform the manufacturer to add!", "Wrong version! Please inform the manufacturer!", "Current Version:V", "Latest Version:", "Are you sure to update?", "Fault Idle", "Trip and Stop", "Wrong module type! Please select the right one!", "Fault Idle", "Trip and Stop", "File error,please contact the manufacturer", "The module's test software has not been upload yet.", "Network Timeout", "Enter remarks(e.g.Maintenance Due).", "Communication has been connected.Read the configuration or not?", "The options already exist expansion input:", "ExhaustTemp"}
    '----------------END-------------------

    '------ 事件日志-开停机事件(Power Up/Down) ------
    Public StartEvent_C() As String = {"手动开机", "手动停机", "自动停机", "远程开机", "远程开机", "模拟市电异常开机", "市电异常开机", "调度开机", "调度开机", "管网压力低开机", "水位高开机"}
    ''' <summary>
    ''' Start/stop event names in 11 positions: 0 manual start, 1 manual stop, 2 auto stop, then
    ''' remote, mains-failure, scheduled, low pipe pressure and high level starts. Positions 3 and 4
    ''' share one text, as do 7 and 8, so two event codes show the same label. Array.IndexOf on such
    ''' a label returns only the lower position.
    ''' </summary>
    Public StartEvent_TW() As String = {"手動開機", "手動停機", "自動停機", "遠程開機", "遠程開機", "模擬市電异常開機", "市電异常開機", "調度開機", "調度開機", "管網壓力低開機", "水位高開機"}
    Public StartEvent_E() As String = {"Manual Start", "Manual Stop", "Auto Stop", "Remote Start ", "Remote Start ", "Aux Mains Fail Start", "Mains Fail Start", "Scheduled Run ", "Scheduled Run ", "Low PipePressure Start", "High Level Start"}

    '------事件日志-停机报警（shut down)------
    Public ShutDown_C_real() As String
    ''' <summary>
    ''' The shutdown and warning _real arrays are declared without an initializer, so they stay
    ''' Nothing until assigned. Reading their Length or an element before then throws
    ''' NullReferenceException. The Indicate _real arrays below start as empty arrays with Length 0
    ''' instead, so a loop over them runs zero times.
    ''' </summary>
    Public ShutDown_TW_real() As String
    Public ShutDown_E_real() As String
    Public Warn_C_real() As String
    Public Warn_TW_real() As String
    Public Warn_E_real() As String
    Public Indicate_C_real() As String = {}
    Public Indicate_TW_real() As String = {}
    Public Indicate_E_real() As String = {}
    ''' <summary>
    ''' Shutdown alarm texts in 96 positions. Fixed causes take 0 to 16. Positions 24 to 55 are
    ''' eight blocks of four (open circuit, high, low, reserved) for engine temperature, oil
    ''' pressure, fuel level, discharge pressure and flexible sensors 1 to 4. Block k starts at 24 +
    ''' 4 × k, so flexible sensor 2 (k = 5) starts at 44. Inputs 1 to 5 are 64 to 68, the
    ''' mandate-time stop is 76, and maintenance items 1 to 10 are 80 to 89.
    ''' </summary>
    Public ShutDown_C() As String = {"紧急停机报警", "发动机超速停机", "发动机欠速停机", "速度信号丢失报警", "保留", "保留", "保留", "保留", "起动失败报警", "保留", "保留", "ECU报警停机", "保留", "保留", "温度高输入报警停机", "油压低输入报警停机", "ECU通信失败报警停机", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "发动机温度开路停机", "发动机温度高停机", "发动机温度低停机", "保留", "发动机油压开路停机", "发动机油压高停机", "发动机油压低停机", "保留", "燃油位开路停机", "燃油位高报警停机", "燃油位低报警停机", "保留", "排气压力开路停机", "排气压力高报警停机", "排气压力低报警停机", "保留", "可编程传感器1开路停机", "可编程1高报警停机", "可编程1低报警停机", "保留", "可编程传感器2开路停机", "可编程2高报警停机", "可编程2低报警停机", "保留", "可编程传感器3开路停机", "可编程3高报警停机", "可编程3低报警停机", "保留", "可编程传感器4开路停机", "可编程4高报警停机", "可编程4低报警停机", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "输入口1停机", "输入口2停机", "输入口3停机", "输入口4停机", "输入口5停机", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "授权时间到停机", "保留", "保留", "保留", "油滤器维护时间到", "油分器维护时间到", "空滤维护时间到", "润滑油维护时间到", "发动机机滤维护时间到", "发动机油滤维护时间到", "发动机润滑油维护时间到", "维护8维护时间到", "维护9维护时间到", "维护10维护时间到", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public ShutDown_TW() As String = {"緊急停機報警", "發動機超速停機", "發動機欠速停機", "速度信號丟失報警", "保留", "保留", "保留", "保留", "起動失敗報警", "保留", "保留", "ECU報警停機", "保留", "保留", "溫度高輸入報警停機", "油壓低輸入報警停機", "ECU通信失敗報警停機", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "發動機溫度開路停機", "發動機溫度高停機", "發動機溫度低停機", "保留", "發動機油壓開路停機", "發動機油壓高停機", "發動機油壓低停機", "保留", "燃油位開路停機", "燃油位高報警停機", "燃油位低報警停機", "保留", "排氣壓力開路停機", "排氣壓力高報警停機", "排氣壓力低報警停機", "保留", "可編程傳感器1開路停機", "可編程1高報警停機", "可編程1低報警停機", "保留", "可編程傳感器2開路停機", "可編程2高報警停機", "可編程2低報警停機", "保留", "可編程傳感器3開路停機", "可編程3高報警停機", "可編程3低報警停機", "保留", "可編程傳感器4開路停機", "可編程4高報警停機", "可編程4低報警停機", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "輸入口1停機", "輸入口2停機", "輸入口3停機", "輸入口4停機", "輸入口5停機", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "授權時間到停機", "保留", "保留", "保留", "油濾器維護時間到", "油分器維護時間到", "空濾維護時間到", "潤滑油維護時間到", "發動機機濾維護時間到", "發動機油濾維護時間到", "發動機潤滑油維護時間到", "維護8維護時間到", "維護9維護時間到", "維護10維護時間到", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public ShutDown_E() As String = {"Emergency Stop", "Engine Overspeed Shut", "Engine Underspeed Shut", "Loss of Speed Signal", "Reserved", "Reserved", "Reserved", "Reserved", "Failed to Start", "Reserved", "Reserved", "ECU Shutdown", "Reserved", "Reserved", "High Temp. Shutdown", "Low Oil Press Shutdown", "ECU COM Fail Shutdown", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Temp Sensor Open Shut ", "High Temp Shutdown", "Low Temp Shutdown", "Reserved", "OP Sensor Open Shut", "High OP Shutdown", "Low OP Shutdown", "Reserved", "Fuel Level Open Shut", "HighFuelLevel Shutdown ", "Low FuelLevel Shutdown ", "Reserved", "DischargePressure Open", "HighDischargePressShut", "LowDischargePress Shut", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", "Flexible Sensor 3 Open", "Flexible Sensor 3 High", "Flexible Sensor 3 Low", "Reserved", "Flexible Sensor 4 Open", "Flexible Sensor 4 High", "Flexible Sensor 4 Low", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Input 1 Shutdown", "Input 2 Shutdown", "Input 3 Shutdown", "Input 4 Shutdown", "Input 5 Shutdown", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "End Of Mandate Time", "Reserved", "Reserved", "Reserved", "Oil Filter Time Over", "Oil Separator TimeOver", "Air Filter Time Over", "Lubrication Time Over", "Engine Oil Filter Over", "Fuel Filter Time Over", "EngineLubrication Over", "Maintenance 8 Over", "Maintenance 9 Over", "Maintenance 10 Over", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}

    '------事件日志-指示（indicate)------
    Public Indicate_C() As String = {"保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "输入口1指示", "输入口2指示", "输入口3指示", "输入口4指示", "输入口5指示", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "油滤器维护时间到", "油分器维护时间到", "空滤维护时间到", "润滑油维护时间到", "发动机机滤维护时间到", "发动机油滤维护时间到", "发动机润滑油维护时间到", "维护8维护时间到", "维护9维护时间到", "维护10维护时间到", "保留", "保留", "保留", "保留", "保留", "保留"}
    ''' <summary>
    ''' Indication texts start with a run of reserved slots and place the input indications and
    ''' maintenance items at lower positions than the shutdown and warning tables do. A position
    ''' taken from those tables therefore cannot index this one.
    ''' </summary>
    Public Indicate_TW() As String = {"保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "輸入口1指示", "輸入口2指示", "輸入口3指示", "輸入口4指示", "輸入口5指示", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "油濾器維護時間到", "油分器維護時間到", "空濾維護時間到", "潤滑油維護時間到", "發動機機濾維護時間到", "發動機油濾維護時間到", "發動機潤滑油維護時間到", "維護8維護時間到", "維護9維護時間到", "維護10維護時間到", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public Indicate_E() As String = {"Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Input 1 Indication", "Input 2 Indication", "Input 3 Indication", "Input 4 Indication", "Input 5 Indication", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Oil Filter Time Over", "Oil Separator TimeOver", "Air Filter Time Over", "Lubrication Time Over", "Engine Oil Filter Over", "Fuel Filter Time Over", "EngineLubrication Over", "Maintenance 8 Over", "Maintenance 9 Over", "Maintenance 10 Over", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}

    '------ 事件日志-警告（ Warning）------
    Public Warn_C() As String = {"发动机超速警告", "发动机欠速警告", "速度信号丢失警告", "保留", "保留", "保留", "保留", "保留", "停机失败警告", "充电失败警告", "电池过压警告", "电池欠压警告", "保留", "保留", "保留", "ECU警告", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "发动机温度开路警告", "发动机温度高警告", "发动机温度低警告", "保留", "发动机油压开路警告", "发动机油压高警告", "发动机油压低警告", "保留", "燃油位开路警告", "燃油位高警告", "燃油位低警告", "保留", "排气压力开路警告", "排气压力高警告", "排气压力低警告", "保留", "可编程传感器1开路警告", "可编程传感器1高警告", "可编程传感器1低警告", "保留", "可编程传感器2开路警告", "可编程传感器2高警告", "可编程传感器2低警告", "保留", "可编程传感器3开路警告", "可编程传感器3高警告", "可编程传感器3低警告", "保留", "可编程传感器4开路警告", "可编程传感器4高警告", "可编程传感器4低警告", "保留", "保留", "保留", "保留", "授权时间到警告", "保留", "保留", "保留", "保留", "输入口1警告", "输入口2警告", "输入口3警告", "输入口4警告", "输入口5警告", "保留", "保留", "保留", "保留", "保留", "电池亏电警告", "保留", "保留", "保留", "保留", "保留", "油滤器维护时间到", "油分器维护时间到", "空滤维护时间到", "润滑油维护时间到", "发动机机滤维护时间到", "发动机油滤维护时间到", "发动机润滑油维护时间到", "维护8维护时间到", "维护9维护时间到", "维护10维护时间到", "保留", "保留", "保留", "保留", "保留", "保留"}
    ''' <summary>
    ''' Warning texts use the same 96-position frame as the shutdown table. The sensor blocks at 24
    ''' to 55, inputs at 64 to 68 and maintenance at 80 to 89 sit in the same places, so those
    ''' positions mean the same source in both tables. Other positions differ: charge failure is 9,
    ''' battery over- and undervoltage are 10 and 11, the mandate-time warning is 59 rather than 76,
    ''' and starting-battery undervoltage is 74.
    ''' </summary>
    Public Warn_TW() As String = {"發動機超速警告", "發動機欠速警告", "速度信號丟失警告", "保留", "保留", "保留", "保留", "保留", "停機失敗警告", "充電失敗警告", "電池過壓警告", "電池欠壓警告", "保留", "保留", "保留", "ECU警告", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "發動機溫度開路警告", "發動機溫度高警告", "發動機溫度低警告", "保留", "發動機油壓開路警告", "發動機油壓高警告", "發動機油壓低警告", "保留", "燃油位開路警告", "燃油位高警告", "燃油位低警告", "保留", "排氣壓力開路警告", "排氣壓力高警告", "排氣壓力低警告", "保留", "可編程傳感器1開路警告", "可編程傳感器1高警告", "可編程傳感器1低警告", "保留", "可編程傳感器2開路警告", "可編程傳感器2高警告", "可編程傳感器2低警告", "保留", "可編程傳感器3開路警告", "可編程傳感器3高警告", "可編程傳感器3低警告", "保留", "可編程傳感器4開路警告", "可編程傳感器4高警告", "可編程傳感器4低警告", "保留", "保留", "保留", "保留", "授權時間到警告", "保留", "保留", "保留", "保留", "輸入口1警告", "輸入口2警告", "輸入口3警告", "輸入口4警告", "輸入口5警告", "保留", "保留", "保留", "保留", "保留", "電池虧電警告", "保留", "保留", "保留", "保留", "保留", "油濾器維護時間到", "油分器維護時間到", "空濾維護時間到", "潤滑油維護時間到", "發動機機濾維護時間到", "發動機油濾維護時間到", "發動機潤滑油維護時間到", "維護8維護時間到", "維護9維護時間到", "維護10維護時間到", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public Warn_E() As String = {"Over Speed Warn", "Under Speed Warn", "Loss of Speed Signal", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Failed to Stop", "Charge Alt Fail", "Battery Overvoltage", "Battery Undervoltage", "Reserved", "Reserved", "Reserved", "ECU Warn", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Temp Sensor Open Warn", "High Temp Warn", "Low Temp Warn", "Reserved", "OP Sensor Open Warn ", "High OP Warn", "Low OP Warn", "Reserved", "Fuel Level Open Warn", "High FuelLevel Warn ", "Low FuelLevel Warn", "Reserved", "DischargePressure Open", "HighDischargePressWarn", "LowDischargePress Warn", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", "Flexible Sensor 3 Open", "Flexible Sensor 3 High", "Flexible Sensor 3 Low", "Reserved", "Flexible Sensor 4 Open", "Flexible Sensor 4 High", "Flexible Sensor 4 Low", "Reserved", "Reserved", "Reserved", "Reserved", "End Of Mandate Time", "Reserved", "Reserved", "Reserved", "Reserved", "Input 1 Warn", "Input 2 Warn", "Input 3 Warn", "Input 4 Warn", "Input 5 Warn", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Bat.Start Undervolt", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Oil Filter Time Over", "Oil Separator TimeOver", "Air Filter Time Over", "Lubrication Time Over", "Engine Oil Filter Over", "Fuel Filter Time Over", "EngineLubrication Over", "Maintenance 8 Over", "Maintenance 9 Over", "Maintenance 10 Over", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}

    '------事件日志-报警（ Alarm）——警告报警、停机报警、指示报警------
    Public EventAlarmStr_C(47) As String
    ''' <summary>
    ''' The alarm event text arrays are declared with upper bound 47, so each has 48 elements, 0 to
    ''' 47, all Nothing at first. Reading an element before it is set yields Nothing rather than an
    ''' empty string.
    ''' </summary>
    Public EventAlarmStr_TW(47) As String
    Public EventAlarmStr_E(47) As String

End Module
