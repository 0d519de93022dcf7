<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GensState
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB array bounds are upper indexes, so each of these alarm text arrays holds 21 entries,
    ''' indexed 0 to 20.
    ''' </summary>
    Public Alarms1Str(20) As String
    Public Alarms2Str(20) As String
    Public Alarms3Str(20) As String
    Public Alarms4Str(20) As String
    Public Alarms5Str(20) As String
    ''' <summary>
    ''' Six slots each (indexes 0 to 5) for sensor, input and output text.
    ''' </summary>
    Dim ConfigSensorStr(5) As String
    Dim InputStr(5) As String
    Dim OutputStr(5) As String
    ''' <summary>
    ''' Ten slots (0 to 9), the same count as the ten maintenance labels that Linguister fills.
    ''' </summary>
    Dim WHStr(9) As String
    ''' <summary>
    ''' Five slots, indexes 0 to 4.
    ''' </summary>
    Dim AlarmLbl(4) As String
    Dim FlexibleFlowUnit As String
    Private FlowUnit As UInt16
    Private Capacity As Integer

    ''' <summary>
    ''' InitializeComponent creates every label, button and group box, so it must run before
    ''' Linguister or any other code touches those controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 各控件的语言文本；Load 随后把输入口、输出口、可编程传感器、维护和报警的名称记作默认名称。
    ''' </summary>
    Private Sub Linguister()
        GroupBox1.Text = Lan("发动机", "發動機", "Engine")
        LblC_11.Text = Lan("转速", "轉速", "Speed")
        LblC_12.Text = Lan("电压A-B", "電壓A-B", "Voltage A-B")
        LblC_13.Text = Lan("电压C-A", "電壓C-A", "Voltage C-A")

        GroupBox2.Text = Lan("传感器", "傳感器", "Sensors")
        LblC_20.Text = Lan("发动机温度", "發動機溫度", "Engine Temp.")
        LblC_21.Text = Lan("发动机油压", "發動機油壓", "Engine Oil Press.")
        LblC_22.Text = Lan("燃油位", "燃油位", "Fuel Level")
        LblC_23.Text = Lan("排气压力", "排氣壓力", "Discharge Press.")
        ' Positional arrays let one loop number the labels; the label at index i is shown as item
        ' i + 1.
        Dim flexible() As Label = {LblC_24, LblC_25, LblC_26, LblC_27}
        For i As Integer = 0 To 3
            ' The English text ends in a space and the Chinese texts do not, so the results read
            ' "Flexible Sensor 1" or "可编程传感器1".
            flexible(i).Text = Lan("可编程传感器", "可編程傳感器", "Flexible Sensor ") & (i + 1)
        Next

        GroupBox3.Text = Lan("ECU数据", "ECU數據", "ECU Data")
        LblC_31.Text = Lan("涡轮增压压力", "渦輪增壓壓力", "Boost Press.")
        LblC_32.Text = Lan("冷却液温度", "冷卻液溫度", "Coolant Temp.")
        LblC_33.Text = Lan("发动机油温", "發動機油溫", "Oil Temp.")
        LblC_34.Text = Lan("排气温度", "排氣溫度", "Exhaust Temp.")
        LblC_35.Text = Lan("进气歧管温度", "進氣歧管溫度", "Intake Manifold Temp.")
        LblC_36.Text = Lan("机油压力", "機油壓力", "Oil Press.")
        LblC_37.Text = Lan("油压百分比", "油壓百分比", "Oil Press. %")
        LblC_38.Text = Lan("燃油压力", "燃油壓力", "Fuel Press.")
        LblC_39.Text = Lan("实时油耗", "實時油耗", "Fuel Rate")
        LblC_310.Text = Lan("累计油耗", "累計油耗", "Total Fuel")
        LblC_311.Text = Lan("小时电量百分比", "小時電量百分比", "Hour Charge %")
        LblC_312.Text = Lan("实时电量百分比", "實時電量百分比", "Charge %")
        LblC_313.Text = Lan("是否充电", "是否充電", "Charging")

        GroupBox4.Text = Lan("输入口", "輸入口", "Inputs")
        LblC_411.Text = Lan("紧急停机", "緊急停機", "Emergency Stop")
        ' Input labels get numbers 1 to 5. The emergency stop label above keeps its own fixed
        ' text.
        Dim inputs() As Label = {LblC_41, LblC_42, LblC_43, LblC_44, LblC_45}
        For i As Integer = 0 To 4
            inputs(i).Text = Lan("输入口 ", "輸入口 ", "Input ") & (i + 1)
        Next

        GroupBox8.Text = Lan("输出口", "輸出口", "Outputs")
        LblC_Start.Text = Lan("起动输出", "起動輸出", "Crank Output")
        Dim outputs() As Label = {LblC_81, LblC_82, LblC_83, LblC_84, LblC_85, LblC_86}
        ' The loop bound 5 must match the six entries in outputs, or the loop fails with an index
        ' error or leaves the last labels unset.
        For i As Integer = 0 To 5
            outputs(i).Text = Lan("输出口 ", "輸出口 ", "Output ") & (i + 1)
        Next
        ' Six buttons get "Y" and six get "N", one of each for every output row.
        For Each btn As Button In New Button() {Btn_11, Btn_21, Btn_31, Btn_41, Btn_51, Btn_61}
            btn.Text = Lan("输出", "輸出", "Y")
        Next
        For Each btn As Button In New Button() {Btn_12, Btn_22, Btn_32, Btn_42, Btn_52, Btn_62}
            btn.Text = Lan("不输", "不輸", "N")
        Next

        GroupBox11.Text = Lan("状态及延时", "狀態及延時", "Status And Delay")
        LblC_111.Text = Lan("发动机状态", "發動機狀態", "Engine Status")
        LblC_112.Text = Lan("延时", "延時", "Delay")

        GroupBox5.Text = Lan("运行", "運行", "Run")
        LblC_51.Text = Lan("发动机运行时间", "發動機運行時間", "Running Time")
        LblC_52.Text = Lan("发动机停机时间", "發動機停機時間", "Stop Time")
        LblC_53.Text = Lan("总开机次数", "總開機次數", "Total Starts")

        GroupBox10.Text = Lan("模块日期和时间", "模塊日期和時間", "Module Date and Time")
        LblC_101.Text = Lan("日期", "日期", "Date")
        LblC_102.Text = Lan("时间", "時間", "Time")

        GroupBox12.Text = Lan("维护剩余时间", "維護剩餘時間", "Maintenance Remaining")
        Dim maintain() As Label = {LblC_1201, LblC_1202, LblC_1203, LblC_1204, LblC_1205, LblC_1206, LblC_1207, LblC_1208, LblC_1209, LblC_1210}
        For i As Integer = 0 To 9
            ' GetDisplayStr is passed a 1-based item number, so the label at index i shows
            ' maintenance item i + 1 in the chosen language.
            maintain(i).Text = GetDisplayStr(Maintain_name_C, Maintain_name_TW, Maintain_name_E, i + 1)
        Next

        GroupBox15.Text = Lan("报警", "報警", "Alarms")
        ' Alarm headings 1 and 4 take their text from Info with info_Text entries. Heading 5 takes
        ' an inline Lan text.
        Lbl_Alarm1.Text = Info(ParaSet_ACC4100.info_Text.停机报警)
        Lbl_Alarm4.Text = Info(ParaSet_ACC4100.info_Text.警告报警)
        Lbl_Alarm5.Text = Lan("指示", "指示", "Indication")
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing is True) and
            ' only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
