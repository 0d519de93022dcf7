''' <summary>
''' 寄存器地址与偏移量。状态字 0-47，监控数据紧接其后(48 起 127 个)；配置块取互不重叠的空闲区：
''' 模块 1100、传感器 1200、输入 2000、输出 2500 与 HEM4100EX 相同，定时器 3000、发动机 3100、
''' 维护 3200 为本控制器所选；出厂校准 9000(25 个)，事件记录 10000，字库 20000。
''' </summary>
Module Mod_Enum_ACC4100
    Public JianKongAddr As UShort = 48          '监控数据起始地址
    Public CompanyJZAddr As UShort = 9000       '出厂校准数据起始地址

    Public Addr_Config_Timer As UShort = 3000     '14 个
    Public Addr_Config_Engine As UShort = 3100    '57 个
    Public Addr_Config_Module As UShort = 1100    '25 个
    Public Addr_Config_Sensor As UShort = 1200    '371 个
    Public Addr_Config_Input As UShort = 2000     '75 个
    Public Addr_Config_Output As UShort = 2500    '86 个
    Public Addr_Config_Maintain As UShort = 3200  '200 个

    ''' <summary>
    ''' RealTimeData 中的位置：传感器1在 10，传感器2在 12，其后每路隔 2。
    ''' </summary>
    Enum JianKong
        传感器3数值 = 14
        传感器4数值 = 16
        传感器5数值 = 18
        传感器6数值 = 20
        传感器7数值 = 22
        传感器8数值 = 24
    End Enum

    ''' <summary>
    ''' BitData(35)：bit0 为急停，输入口 n 为 bit n。
    ''' </summary>
    Enum JianKong35
        紧急输入口状态 = 0
        输入口1状态
        输入口2状态
        输入口3状态
        输入口4状态
        输入口5状态
    End Enum

    ''' <summary>
    ''' BitData(37)：bit1 为启动输出，可编程输出口 n 为 bit n+1。
    ''' </summary>
    Enum JianKong37
        启动输出状态 = 1
        可编程输出口1状态
        可编程输出口2状态
        可编程输出口3状态
        可编程输出口4状态
        可编程输出口5状态
        可编程输出口6状态
    End Enum

    ''' <summary>
    ''' 每路输入 15 个：设置、有效类型、有效范围、有效动作、延时，后 10 个为显示字符串。
    ''' </summary>
    Enum Config_Input
        开关量输入口1设置 = 0
        开关量输入口2设置 = 15
        开关量输入口3设置 = 30
        开关量输入口4设置 = 45
        开关量输入口5设置 = 60
    End Enum

    ''' <summary>
    ''' 每路输出 2 个：有效类型在前，设置(功能)在后。
    ''' </summary>
    Enum Config_Output
        开关量输出口1设置 = 1
        开关量输出口2设置 = 3
        开关量输出口3设置 = 5
        开关量输出口4设置 = 7
        开关量输出口5设置 = 9
        开关量输出口6设置 = 11
    End Enum

    ''' <summary>
    ''' 传感器3起每路 44 个：偏移 0 类型，1 曲线，6 显示单位。
    ''' </summary>
    Enum Config_Sensor
        传感器3类型 = 96
        传感器3曲线类型 = 97
        传感器3显示单位 = 102
        传感器4类型 = 140
        传感器4曲线类型 = 141
        传感器4显示单位 = 146
        传感器5类型 = 184
        传感器5曲线类型 = 185
        传感器5显示单位 = 190
        传感器6类型 = 228
        传感器6曲线类型 = 229
        传感器6显示单位 = 234
        传感器7类型 = 272
        传感器7曲线类型 = 273
        传感器7显示单位 = 278
        传感器8类型 = 316
        传感器8曲线类型 = 317
        传感器8显示单位 = 322
    End Enum
End Module
