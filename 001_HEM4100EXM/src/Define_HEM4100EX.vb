' Holds the state shared across the HEM4100EX code: communication flags, password values and
' receive buffers, real-time and calibration arrays, six BigConfig configuration slots, display
' strings, curve and event record types, and the ZK group of Shared flags, strings, counters and
' address constants. It contains no procedures. Its data lives in module-level fields or Shared
' structure fields, so all code in the project reads and writes a single copy of each value.
' Option Strict Off lets assignments such as an Integer into a UInt16 compile without an explicit
' conversion.
Option Strict Off
Option Explicit On
Module Define_HEM4100EX

    '   通信数据定义
    Public ReadValueFlag As Boolean = False 'false--程序运行时用实时推送方式读数，点度量回放值时设置为false，以暂停握手信号
    Public IFWriteContrPassword As Boolean
    Public ContrPassword As UInt16
    Public ContrLockPassword As UInt16
    ''' <summary>
    ''' SoftPassword 0 and SoftLockPassword 318 equal the defaults SetInitvalue writes to Module
    ''' words 2 and 3, but they are separate literals, so changing one does not change the other.
    ''' </summary>
    Public SoftPassword As UInt16 = 0
    Public SoftLockPassword As UInt16 = 318

    ''' <summary>
    ''' InData and JZDataBuf are declared without bounds and stay Nothing until they are ReDim'd, so
    ''' indexing them before that throws.
    ''' </summary>
    Public InData() As UInt16
    Public Tmr_Rxd_Flag As Boolean

    Public WorkNum As Byte
    Public ReadModdataCount As Integer   '读刷新寄存器指令的计数。轮流读3个寄存器组，每个寄存器组读完至少1秒
    Public JZDataBuf() As Long
    ''' <summary>
    ''' &amp;H5F is the upper bound, so RealTimeData has 96 elements (0–95); likewise BitData has 19
    ''' elements and JZSJData has 20.
    ''' </summary>
    Public RealTimeData(&H5F) As UInt16
    Public BitData(18) As UInt16
    Public FlowUnit As Integer ' 运行时流量单位
    Public ConfigFlowUnit As Integer ' 配置时流量单位
    Public JZSJData(19) As UInt16
    Public JZFFFFEnable As Boolean = False

    '   组态数据定义
    Public BigConfig_Bypass As BigConfig
    Public BigConfig_Module As BigConfig
    Public BigConfig_Sensor As BigConfig
    Public BigConfig_Input As BigConfig
    Public BigConfig_Output As BigConfig
    Public BigConfig_String As BigConfig

    '仪表字符串
    Structure _Monitor_string '实时监测界面中的仪表字符串
        Dim 传感器1字符串 As String
        Dim 传感器2字符串 As String
        Dim 传感器3字符串 As String
        Dim 传感器4字符串 As String
        Dim 传感器5字符串 As String
    End Structure
    Structure _Config_string '组态界面中的仪表字符串
        Dim 传感器1字符串 As String
        Dim 传感器2字符串 As String
        Dim 传感器3字符串 As String
        Dim 传感器4字符串 As String
        Dim 传感器5字符串 As String
        Dim 传感器6字符串 As String
    End Structure
    Public Monitor_string As _Monitor_string
    Public Config_string As _Config_string
    '标定常数定义
    Public DisCurve As Curve
    Structure Curve
        ''' <summary>
        ''' Points has no size, so it must be ReDim'd or assigned before DisCurve.Points can be
        ''' indexed.
        ''' </summary>
        Dim Points() As System.Drawing.Point
    End Structure
    Enum Pressure_Unit As Byte
        kPa
        bar
        psi
        MPa
    End Enum

    Enum CurveType
        温度曲线
        油压曲线
        液位曲线
    End Enum

    Public PressureUnit As Pressure_Unit = Pressure_Unit.kPa

    '******************************************************************************************************************
    '以下是曲线设置界面中相关的变量定义
    Public Const EventAddr As UInteger = 10000

    Enum _Curve_DefineName
        自定义电阻曲线
        自定义4_20mA
        自定义0_5V
    End Enum

    Structure _CurveDefine
        Dim Curve_User As Boolean
        Dim Curve_DefineName As _Curve_DefineName
        Dim Curve_Index As Byte
        Dim Curve_Name As String
        Dim Curve_Caption As String
        Dim Sensor_ID As Integer
    End Structure

    Public Curve_Type As Byte
    Public Curve_曲线标题 As String

    Public Curve_CommBox As ComboBox
    Public RemoteControlFlag As Byte = 1 '远方控制标志
    Structure _EventRecord
        Dim EventType As String
        Dim EventItem As String
        Dim EventDate As String
        Dim EventTime As String
        Dim Event转速_入口温度 As String
        Dim Event水温_背压压力 As String
        Dim Event排压_出口温度 As String
        Dim Event排温_保留 As String
        Dim Event油压_保留 As String
        Dim Event燃油位_保留 As String
        Dim Event电池_保留 As String
        Dim Event加载_保留 As String
    End Structure

    ''' <summary>
    ''' This array is unsized like InData. Every _EventRecord field is a String, so event values are
    ''' held as text.
    ''' </summary>
    Public EventRecord() As _EventRecord
    '******************************************************************************************************************


    Structure ZK
        ''' <summary>
        ''' Shared members exist once for the whole program rather than once per ZK value, so they
        ''' act as globals reached through the ZK name; a ZK value itself carries only Reserve.
        ''' </summary>
        Public Shared ByteNum As String = ""
        Public Shared WriteZiKuFlag As Boolean = True
        Public Shared WStrWordUcodeFlag As Boolean
        Public Shared WriteChinese As Boolean
        Public Shared WriteOther As Boolean
        Public Shared WritingLang As Boolean
        Public Shared WritingZK As Boolean
        Public Shared WriteChineseFail As Boolean
        ''' <summary>
        ''' A Structure must declare at least one non-Shared field, and Reserve is the only one
        ''' here.
        ''' </summary>
        Public Reserve As Integer

        Public Shared MenuString As String
        Public Shared StrWord As String
        Public Shared StrWordUcode As String
        Public Shared OtherStrWordUcode As String
        Public Shared OtherStrWord As String
        Public Shared OtherStrAscUcode As String
        Public Shared OtherStrAsc As String
        Public Shared LabelStrWord As String
        Public Shared LabelStrWordUcode As String
        Public Shared LanguagePath As String '语言路径
        Public Shared LanguageNameStr As String '语言名称
        Public Shared ZK_Num_HZ As Integer
        Public Shared ZK_Num_OHZ As Integer
        Public Shared ZK_Num_OASC As Integer
        Public Shared ZK_Num_Label As Integer
        Public Const Chinese_Addr As ULong = &H803C800UL
        ''' <summary>
        ''' ChineseUcode_Addr is written in decimal while the other three addresses are hexadecimal;
        ''' the UL suffix types each literal as ULong.
        ''' </summary>
        Public Const ChineseUcode_Addr As ULong = 20000
        Public Const MainotherString_Addr As ULong = &H800C000UL
        Public Const Other_Addr As ULong = &H803E800UL
    End Structure
End Module
