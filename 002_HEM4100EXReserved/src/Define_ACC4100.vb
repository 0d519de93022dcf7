''' <summary>
''' Holds the program-wide shared state for working with the controller: communication flags and
''' packet buffers, real-time and bit data arrays, configuration holders, curve and sensor
''' definitions, event records, and the ZK font-library settings. Because this is a Module, every
''' Public member can be reached from anywhere in the project without qualification. There is
''' exactly one copy of each member, so any routine that writes a flag or buffer here changes it for
''' every reader. No logic lives here, and the order in which flags are set and cleared is decided
''' by the code that uses them.
''' </summary>
Module Define_ACC4100
    '记录已读信息标志
    Public ReadValueFlag As Boolean = False    '用来设定后台轮流读数据 
    Public SoftPassword As UShort = 0           '电脑端软件密码
    '写控制器密码标志
    Public IFWriteContrPassword As Boolean
    Public ContrPassword As UShort

    ''' <summary>
    ''' InData has no bounds, so it is Nothing until a ReDim or an assignment gives it storage, and
    ''' it must not be indexed before that.
    ''' </summary>
    Public InData() As UShort         '发送接收数据包 
    Public Tmr_Rxd_Flag As Boolean    '接收数据包完成时，置1

#Region "自定义泛型类"
    Public BigConfig_Timer As BigConfig       '设置定时器结构
    Public BigConfig_Engine As BigConfig      '设置发动机结构
    Public BigConfig_Module As BigConfig      '设置模块结构
    Public BigConfig_Sensor As BigConfig     '设置传感器结构
    Public BigConfig_Input As BigConfig     '设置输入结构
    Public BigConfig_Output As BigConfig     '设置输出结构
    Public BigConfig_Maintain As BigConfig     '设置维护结构
    Public BigConfig_String As BigConfig     '设置字符串结构
    Public BigConfig_Alt As BigConfig  '选择性配置泛型集
#End Region
    Public Config_Other As New Config_Other_struct     '其他设置
    Public Class Config_Other_struct
    End Class

    ''' <summary>
    ''' An upper bound of 126 gives 127 elements, indexed 0 through 126.
    ''' </summary>
    Public RealTimeData(126) As UShort         '控制系统传上来的实时数据
    ''' <summary>
    ''' 48 elements, indexed 0 to 47.
    ''' </summary>
    Public BitData(47) As UShort

    Public Const EventAddr As UInt32 = 10000        '事件起始地址
    Public WorkNum As Byte               'remote control
    ''' <summary>
    ''' 25 elements, indexed 0 to 24.
    ''' </summary>
    Public JZSJData(24) As UShort      '记忆数据

    Public ReadModdataCount As Integer     '读取记录数据指针
    ''' <summary>
    ''' Like InData, this array is unsized and stays Nothing until it is allocated; each element is
    ''' a 64-bit Long.
    ''' </summary>
    Public JZDataBuf() As Long

    Public JZFFFFEnable As Boolean = False

    ''' <summary>
    ''' The enum is backed by Byte, so a unit fits in one byte, with values running from 0 to 3.
    ''' </summary>
    Public Enum Pressure_Unit As Byte        '压力显示单位
        kPa = 0
        bar = 1
        psi = 2
        MPa = 3
    End Enum

    ''' <summary>
    ''' Starts as kPa (0) until it is changed.
    ''' </summary>
    Public PressureUnit As Pressure_Unit = Pressure_Unit.kPa

    Public RemoteControlFlag As Byte = 1

    Public Curve_Type As Byte
    Public Curve_Caption As String
    Public Curve_CommBox As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' _CurveDefine is a Structure, so copying CurveDefine into a local gives an independent copy;
    ''' members must be changed through this field for other code to see the change.
    ''' </summary>
    Public CurveDefine As _CurveDefine
    ''' <summary>
    ''' CurveType and _Curve_Type use the same numbering 0 to 2 as the first three _Sensor_Type
    ''' members, so converting between them by value keeps 温度, 油压 and 液位 matched.
    ''' </summary>
    Public Enum CurveType
        温度曲线 = 0
        油压曲线 = 1
        液位曲线 = 2
    End Enum
    Public Enum _Curve_Type
        温度 = 0
        油压 = 1
        液位 = 2
    End Enum
    Public Structure _CurveDefine
        ''' <summary>
        ''' _Sensor_Type counts from 0, so a stored value of 1 here is 油压 (1), and 温度 is 0.
        ''' </summary>
        Public Sensor_Type As _Sensor_Type             '1--温度;2--油压;3--液位
        Public Sensor_Type_Specific As _Sensor_Type         '改动2013.03.29 2转4，预留，不做任何操作
        Public Curve_User As Boolean
        Public Curve_DefineName As _Curve_DefineName  '1--电阻自定义曲线;2--4_20mA定义曲线;3--0_5V定义曲线
        Public Curve_Index As Byte              '用户定义第几条曲线；1__10；
        Public Curve_Name As String              '自定义曲线名字
        Public Curve_Caption As String
        Public Sensor_ID As Integer     '1--温度;2--油压;3--液位
    End Structure
    ''' <summary>
    ''' 可编程 = 3 has no matching member in CurveType or _Curve_Type.
    ''' </summary>
    Public Enum _Sensor_Type
        温度 = 0
        油压 = 1
        液位 = 2
        可编程 = 3
    End Enum
    Public Enum _Curve_DefineName
        自定义电阻曲线 = 0
        自定义4_20mA = 1
        自定义0_5V = 2

    End Enum

    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventDate As String
        Public EventTime As String
        Public EventValue As String
    End Structure
    ''' <summary>
    ''' Unsized, so it is Nothing until allocated.
    ''' </summary>
    Public EventRecord() As _EventRecord
    Public Structure Curve
        Public Points() As Point
    End Structure
    ''' <summary>
    ''' Has 16 fields, and the only maintenance labels are 维护8 to 维护10.
    ''' </summary>
    Public Structure _Config_string
        Public 传感器1字符串 As String
        Public 传感器2字符串 As String
        Public 传感器3字符串 As String
        Public 传感器4字符串 As String
        Public 传感器5字符串 As String
        Public 传感器6字符串 As String
        Public 传感器7字符串 As String
        Public 传感器8字符串 As String
        Public 开关量输入口1显示字符串 As String
        Public 开关量输入口2显示字符串 As String
        Public 开关量输入口3显示字符串 As String
        Public 开关量输入口4显示字符串 As String
        Public 开关量输入口5显示字符串 As String
        Public 维护8标签 As String
        Public 维护9标签 As String
        Public 维护10标签 As String
    End Structure
    ''' <summary>
    ''' Has 23 fields; compared with _Config_string it adds 维护1 to 维护7.
    ''' </summary>
    Public Structure _Monitor_string
        Public 传感器1字符串 As String
        Public 传感器2字符串 As String
        Public 传感器3字符串 As String
        Public 传感器4字符串 As String
        Public 传感器5字符串 As String
        Public 传感器6字符串 As String
        Public 传感器7字符串 As String
        Public 传感器8字符串 As String
        Public 开关量输入口1显示字符串 As String
        Public 开关量输入口2显示字符串 As String
        Public 开关量输入口3显示字符串 As String
        Public 开关量输入口4显示字符串 As String
        Public 开关量输入口5显示字符串 As String
        Public 维护1标签 As String
        Public 维护2标签 As String
        Public 维护3标签 As String
        Public 维护4标签 As String
        Public 维护5标签 As String
        Public 维护6标签 As String
        Public 维护7标签 As String
        Public 维护8标签 As String
        Public 维护9标签 As String
        Public 维护10标签 As String
    End Structure
    Public Config_string As _Config_string
    Public Monitor_string As _Monitor_string

    Public DisCurve As Curve
    Public ConfigFlowUnit As Integer
    Public FlowUnit As Integer
    ''' <summary>
    ''' Nearly every member is Shared, so each is reached as ZK.Name and exists once, however many
    ''' ZK values are created.
    ''' </summary>
    Public Structure ZK
        Public Shared ByteNum As String = ""  '20130810IO板能发送的最大字节？

        Public Shared MenuString As String
        Public Shared StrWord As String        '2013.07.26
        Public Shared StrWordUcode As String
        Public Shared OtherStrWordUcode As String        '2013.07.26
        Public Shared OtherStrWord As String       '2013.07.26
        Public Shared OtherStrAscUcode As String   '2013.07.26
        Public Shared OtherStrAsc As String       '2013.07.26
        Public Shared LabelStrWord As String       '2014.09.19
        Public Shared LabelStrWordUcode As String  '2014.09.19
        Public Shared ZK_Num_HZ As Integer   '2013.07.26
        Public Shared ZK_Num_OHZ As Integer  '2013.07.26
        Public Shared ZK_Num_OASC As Integer
        Public Shared ZK_Num_Label As Integer      '2014.09.19
        Public Shared WStrWordUcodeFlag As Boolean
        ''' <summary>
        ''' Starts True, unlike the other Boolean flags in ZK, which start False.
        ''' </summary>
        Public Shared WriteZiKuFlag As Boolean = True
        ''' <summary>
        ''' These Const addresses are fixed at compile time and cannot be reassigned at run time.
        ''' </summary>
        Public Const Chinese_Addr As ULong = &H803C800
        Public Const Other_Addr As ULong = &H803E800
        Public Const MainotherString_Addr As ULong = &H8038000
        Public Const ChineseUcode_Addr As ULong = &H4E20
        Public Shared WriteChinese As Boolean
        Public Shared WriteOther As Boolean
        ''' <summary>
        ''' Reserve is the only instance member, and a VB Structure must declare at least one, so
        ''' removing it stops ZK from compiling.
        ''' </summary>
        Dim Reserve As Integer
        Public Shared WritingLang As Boolean
        Public Shared WritingZK As Boolean
        Public Shared WriteChineseFail As Boolean
        Public Shared LanguagePath As String
        Public Shared LanguageNameStr As String
    End Structure

End Module
