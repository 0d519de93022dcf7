''' <summary>
''' 传感器页面的一路传感器(第 n 路，从 Base 起)，各字按 AI1 的 InitValue 说明：0 类型、1 曲线(随类型)、
''' 2 告警使能(0 为开)、3 关机使能(0 为开)、4 压力源、5 源通道、6 单位(随类型)、7 告警依据、8 告警切换、
''' 9 告警怠速、10 告警使能(0 为开)、11/12 告警设置/复位值、13 告警延时、14 告警动作时间、
''' 15/16 关机设置/复位值、17 关机延时、18-25 关机动作时间、26-33 减载动作时间、34-43 标签；
''' 第 1 路另有 44-51 手动加载和减载速度。
''' </summary>
Module SensorRows
    ''' <summary>
    ''' The eight step labels are used in order, both for the shutdown times at offsets 18-25 and
    ''' for the derate times at offsets 26-33.
    ''' </summary>
    Private ReadOnly Steps() As String = {"idle", "750 RPM", "1200 RPM", "1500 RPM", "1800 RPM", "2100 RPM", "75%", "85-105%"}

    ''' <summary>
    ''' Any n outside 1-7, including 0 and values above 8, falls through to the sensor 8 string.
    ''' </summary>
    Private Function GetLabel(ByVal n As Integer) As String
        Select Case n
            Case 1 : Return Config_string.传感器1字符串
            Case 2 : Return Config_string.传感器2字符串
            Case 3 : Return Config_string.传感器3字符串
            Case 4 : Return Config_string.传感器4字符串
            Case 5 : Return Config_string.传感器5字符串
            Case 6 : Return Config_string.传感器6字符串
            Case 7 : Return Config_string.传感器7字符串
            Case Else : Return Config_string.传感器8字符串
        End Select
    End Function

    ''' <summary>
    ''' Like GetLabel, any n outside 1-7 writes the sensor 8 string.
    ''' </summary>
    Private Sub SetLabel(ByVal n As Integer, ByVal v As String)
        Select Case n
            Case 1 : Config_string.传感器1字符串 = v
            Case 2 : Config_string.传感器2字符串 = v
            Case 3 : Config_string.传感器3字符串 = v
            Case 4 : Config_string.传感器4字符串 = v
            Case 5 : Config_string.传感器5字符串 = v
            Case 6 : Config_string.传感器6字符串 = v
            Case 7 : Config_string.传感器7字符串 = v
            Case Else : Config_string.传感器8字符串 = v
        End Select
    End Sub

    ''' <summary>
    ''' 按类型给曲线和单位下拉框换上相应的选项表：1、3 温度，2、4 压力，5 液位；固定的第 1-4 路用电阻曲线表，
    ''' 可编程的第 5-8 路用电阻/电流/电压曲线表，第 4 路排气压力的单位另有 MPa。
    ''' </summary>
    Private Sub FillByType(ByVal type As Integer, ByVal n As Integer, ByVal curve As ComboBox, ByVal unit As ComboBox)
        ' Both indices are captured first so the previous choice can be restored after the item
        ' lists change.
        Dim curveIndex As Integer = curve.SelectedIndex
        Dim unitIndex As Integer = unit.SelectedIndex
        ' Channels 5-8 are the programmable ones and take the RIU curve tables. Channels 1-4 take
        ' the resistance tables.
        Dim riu As Boolean = n > 4
        Select Case type
            Case 1, 3
                ' IIf picks the table for each language separately, so the tables passed for all
                ' three languages always come from the same family.
                AddComboItem(curve, IIf(riu, TemperatureCureTypeRIU_C, TemperatureCureTypeRes_C), IIf(riu, TemperatureCureTypeRIU_TW, TemperatureCureTypeRes_TW), IIf(riu, TemperatureCureTypeRIU_E, TemperatureCureTypeRes_E))
                AddComboItem(unit, TempUnit_C, TempUnit_TW, TempUnit_E)
            Case 2, 4
                AddComboItem(curve, IIf(riu, PressureCureTypeRIU_C, PressureCureTypeRes_C), IIf(riu, PressureCureTypeRIU_TW, PressureCureTypeRes_TW), IIf(riu, PressureCureTypeRIU_E, PressureCureTypeRes_E))
                ' Only channel 4 gets the water pressure unit list. Other pressure channels get
                ' the ordinary pressure units.
                If n = 4 Then
                    AddComboItem(unit, WaterPressureUnit_C, WaterPressureUnit_TW, WaterPressureUnit_E)
                Else
                    AddComboItem(unit, PressureUnit_C, PressureUnit_TW, PressureUnit_E)
                End If
            Case 5
                AddComboItem(curve, IIf(riu, LevelCureTypeRIU_C, LevelCureTypeRes_C), IIf(riu, LevelCureTypeRIU_TW, LevelCureTypeRes_TW), IIf(riu, LevelCureTypeRIU_E, LevelCureTypeRes_E))
                AddComboItem(unit, LevelUnit_C, LevelUnit_TW, LevelUnit_E)
            ' Type 0, and any index other than 1-5, empties both lists, so no curve or unit can be
            ' chosen.
            Case Else
                curve.Items.Clear()
                unit.Items.Clear()
        End Select
        ' An old index is kept only if it still fits the new list. For example, unit index 2 on a
        ' two-item list becomes -1, because 2 < 2 is false.
        curve.SelectedIndex = IIf(curveIndex < curve.Items.Count, curveIndex, -1)
        unit.SelectedIndex = IIf(unitIndex < unit.Items.Count, unitIndex, -1)
    End Sub

    ''' <summary>
    ''' base is the channel's first word in the Sensor block. n (1-8) selects the name string, the
    ''' RIU or resistance tables, and channel 4's special unit list. Offsets 0-33 are bound to
    ''' words, while offsets 34-43 are reached only through the name string.
    ''' </summary>
    Public Sub AddChannel(ByVal rows As ConfigRows, ByVal base As Integer, ByVal n As Integer)
        Dim t As BigConfig = BigConfig_Sensor
        rows.NewGroup("传感器设置", "傳感器設置", "Sensor Set")
        Dim type As ComboBox = rows.Combo(t, base, Lan("传感器类型", "傳感器類型", "Sensor Type"), SensorType_C, SensorType_TW, SensorType_E)
        ' The curve and unit combos start with empty lists. They get items only when the type
        ' combo's SelectedIndexChanged fires FillByType.
        Dim curve As ComboBox = rows.Combo(t, base + 1, Lan("曲线", "曲線", "Curve"), {}, {}, {})
        rows.Number(t, base + 4, Lan("压力源", "壓力源", "Pressure Source"), 0, 65535)
        rows.Number(t, base + 5, Lan("源压力通道", "源壓力通道", "Source Channel"), 0, 65535)
        Dim unit As ComboBox = rows.Combo(t, base + 6, Lan("单位", "單位", "Unit"), {}, {}, {})
        ' The handler is attached when the controls are built, before any Load-time read. Each
        ' later type change refills the curve and unit lists.
        AddHandler type.SelectedIndexChanged, Sub() FillByType(type.SelectedIndex, n, curve, unit)
        rows.LabelText(Lan("传感器名称", "傳感器名稱", "Sensor Name"), Info(ParaSet_ACC4100.info_Text.输入传感器名称), Function() GetLabel(n), Sub(v) SetLabel(n, v))

        rows.NewGroup("告警", "告警", "Warning")
        ' Offsets 2, 3 and 10 are the only checks given a 0 argument. The summary above marks 0 as
        ' enabled for these words.
        rows.Check(t, base + 2, Lan("告警使能", "告警使能", "Warning Enable"), 0)
        rows.Check(t, base + 10, Lan("告警使能(设置点)", "告警使能(設置點)", "Warning Set Point Enable"), 0)
        ' The basis is limited to 0-3. The label names 1, 2 and 3, and 0 has no name.
        rows.Number(t, base + 7, Lan("告警依据(1 油压/2 转速/3 功率)", "告警依據(1 油壓/2 轉速/3 功率)", "Alarm Basis (1 Oil/2 Speed/3 Power)"), 0, 3)
        rows.Check(t, base + 8, Lan("告警切换控制器", "告警切換控制器", "Alarm Switches Controller"))
        rows.Check(t, base + 9, Lan("告警产生怠速", "告警產生怠速", "Alarm to Idle"))
        rows.Number(t, base + 11, Lan("告警设置值", "告警設置值", "Warning Set"), 0, 65535)
        rows.Number(t, base + 12, Lan("告警复位值", "告警復位值", "Warning Reset"), 0, 65535)
        rows.Number(t, base + 13, Lan("告警延时", "告警延時", "Warning Delay"), 0, 65535, "s")
        rows.Number(t, base + 14, Lan("告警动作时间", "告警動作時間", "Warning Action Time"), 0, 65535)

        rows.NewGroup("关机", "關機", "Shutdown")
        rows.Check(t, base + 3, Lan("关机使能", "關機使能", "Shutdown Enable"), 0)
        rows.Number(t, base + 15, Lan("关机设置值", "關機設置值", "Shutdown Set"), 0, 65535)
        rows.Number(t, base + 16, Lan("关机复位值", "關機復位值", "Shutdown Reset"), 0, 65535)
        rows.Number(t, base + 17, Lan("关机延时", "關機延時", "Shutdown Delay"), 0, 65535, "s")
        For i As Integer = 0 To 7
            ' Shutdown time i goes to offset 18 + i with label Steps(i). For channel 2 (base 52),
            ' i = 2 writes word 72 and is labelled 1200 RPM.
            rows.Number(t, base + 18 + i, Lan("关机动作时间 ", "關機動作時間 ", "Shutdown Time ") & Steps(i), 0, 65535)
        Next
        rows.NewGroup("减载", "減載", "Derate")
        For i As Integer = 0 To 7
            ' Derate times use offsets 26-33 with the same labels. i = 7 goes to offset 33 and is
            ' labelled 85-105%.
            rows.Number(t, base + 26 + i, Lan("减载动作时间 ", "減載動作時間 ", "Derate Time ") & Steps(i), 0, 65535)
        Next
    End Sub
End Module
