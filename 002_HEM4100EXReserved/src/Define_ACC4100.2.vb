Module Define_ACC4100
    '记录已读信息标志
    Public ReadValueFlag As Boolean
    '写控制器密码标志
    Public IFWriteContrPassword As Boolean
#Region "自定义泛型类"
    ''' <summary>
    ''' One shared collection per settings group. SaveFile writes each under an element named by its
    ''' Name, and LoadFile finds it again by that name.
    ''' </summary>
    Public BigConfig_Module As New BigConfig
    Public BigConfig_Timer As New BigConfig  '定时器小循环泛型集
    Public BigConfig_Engine As New BigConfig  '发动机小循环泛型集
    Public BigConfig_Sensor As New BigConfig  '模拟量小循环泛型集
    Public BigConfig_Input As New BigConfig  '数字输入小循环泛型集
    Public BigConfig_Alt As New BigConfig  '选择性配置泛型集
    Public BigConfig_Output As New BigConfig     '输出口小循环泛型集
    Public BigConfig_Maintain As New BigConfig   '维护小循环泛型集
#End Region
    Public Config_Other As New Config_Other_struct     '其他设置
    Public Config_string As New Config_string_struct  '控制器字符串
End Module
