''' <summary>
''' ACC4100 connects one controller model to the shared NorleNix.Common framework. The constructor
''' sets the model's names, resets its values and hooks the receive timer. LoadTree builds a
''' localized navigation tree, and TreeViewEvents maps that tree's node keys to editor forms shown
''' inside the MDI window. SaveFile and LoadFile store the Define_ACC4100 config groups and the
''' custom label strings as an XML ".hgm" file, and Main_Cycle chains the base cycle with the
''' model's own work. The shared field fr links these parts: tree selection replaces it, and both
''' file methods toggle its Enabled state, so they expect an editor form to be open already.
''' </summary>
Public Class ACC4100
    Inherits NorleNix.Common
    Public Sub New(ByVal _Name As String)
        ' One argument feeds ContrConfigName, ContrMonitorName and ModName. SaveFile later writes
        ' ContrConfigName as ConName, so the name passed here is the name stored in saved files.
        ContrConfigName = _Name
        ContrMonitorName = ContrConfigName
        ModName = _Name
        ' Initial values are set before the timer handler is attached, so a tick that fires once
        ' the handler is live already finds the model's values set.
        InitValue_ACC4100.SetInitvalue()
        ' Removing the handler before adding it keeps a single subscription to Tmr_Rxd.Tick when
        ' more than one instance is built, so one tick does not run Common_ACC4100.Tmr_Rxd_Tick
        ' several times.
        RemoveHandler Tmr_Rxd.Tick, AddressOf Common_ACC4100.Tmr_Rxd_Tick
        AddHandler Tmr_Rxd.Tick, AddressOf Common_ACC4100.Tmr_Rxd_Tick
    End Sub

    ''' <summary>
    ''' Rebuilds the whole navigation tree in Simplified Chinese, Traditional Chinese or, for any
    ''' other Language value, English. Node keys are the same in every branch and only the display
    ''' texts differ. TreeViewEvents matches on these keys, so renaming a key here means renaming it
    ''' there too.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        ' Clearing first means a repeated call, such as after a language switch, replaces the tree
        ' instead of appending a second copy.
        TV.Nodes.Clear()
        Select Case Language
            Case _Language.Chinese
                TV.Nodes.Add("Config", "模块配置")
                ' Child lists are reached by key through TV.Nodes("Config"), which only works
                ' because the parent was added on the previous line with that key.
                With TV.Nodes("Config").Nodes
                    .Add("Module", "模块设置")
                    .Add("Timer", "定时器设置")
                    .Add("Engine", "发动机设置")
                    .Add("Sensor", "传感器设置")
                    .Add("Input", "输入口设置")
                    .Add("Output", "输出口设置")
                    .Add("Alt", "选择性配置")
                    .Add("Maintenance", "维护设置")
                End With
                ' The Engine, Sensor, Output, Alt and Maintenance groups get their children only
                ' after the first-level list exists, because each With looks its parent up by key.
                With TV.Nodes("Config").Nodes("Engine").Nodes
                    .Add("EngineSet", "发动机选项")
                    .Add("EngineBat", "发动机电池电压")
                    .Add("EngineSpend", "发动机转速")
                End With
                With TV.Nodes("Config").Nodes("Sensor").Nodes
                    .Add("TemperatureSensor", "发动机温度(ECU)设置")
                    .Add("PressureSensor", "发动机油压(ECU)设置")
                    .Add("FuelLevelSensor", "燃油位传感器设置")
                    .Add("OutletPressSensor", "排气压力传感器设置")
                    ' These keys contain spaces and are compared literally in TreeViewEvents, so
                    ' "Flexible Sensor 1" must match exactly there.
                    .Add("Flexible Sensor 1", "可编程传感器1")
                    .Add("Flexible Sensor 2", "可编程传感器2")
                    .Add("Flexible Sensor 3", "可编程传感器3")
                    .Add("Flexible Sensor 4", "可编程传感器4")
                    .Add("TempCorrelate", "发动机温度关联设置")
                    .Add("PressureCorrelate", "发动机油压关联设置")
                    .Add("ExhaustTempCorrelate", "排气温度显示关联设置")
                End With

                With TV.Nodes("Config").Nodes("Output").Nodes
                    .Add("Relay Outputs", "继电器输出口设置")
                    .Add("Custom Period 1", "自定义时间段输出1")
                    .Add("Custom Period 2", "自定义时间段输出2")
                    .Add("Custom Period 3", "自定义时间段输出3")
                    .Add("Custom Period 4", "自定义时间段输出4")
                    .Add("Custom Period 5", "自定义时间段输出5")
                    .Add("Custom Period 6", "自定义时间段输出6")
                    .Add("Custom Combined 1-2", "自定义组合输出1-2")
                    .Add("Custom Combined 3-4", "自定义组合输出3-4")
                    .Add("Custom Combined 5-6", "自定义组合输出5-6")
                End With
                With TV.Nodes("Config").Nodes("Alt").Nodes
                    .Add("Alt1", "选择性配置1设置")
                    .Add("Alt2", "选择性配置2设置")
                    .Add("Alt3", "选择性配置3设置")
                End With
                ' The keys Maintenance1 to Maintenance10 become Tag values 1 to 10 on the
                ' maintenance form, so the number in each key is the index that form receives.
                With TV.Nodes("Config").Nodes("Maintenance").Nodes
                    .Add("Maintenance1", "油滤器维护设置")
                    .Add("Maintenance2", "油分器维护设置")
                    .Add("Maintenance3", "空滤维护设置")
                    .Add("Maintenance4", "润滑油维护设置")
                    .Add("Maintenance5", "发动机机滤维护设置")
                    .Add("Maintenance6", "发动机油滤维护设置")
                    .Add("Maintenance7", "发动机润滑油维护设置")
                    .Add("Maintenance8", "维护设置8")
                    .Add("Maintenance9", "维护设置9")
                    .Add("Maintenance10", "维护设置10")
                End With

                ' Monitor and Adjust are added as separate roots after Config. TV.Nodes(0)
                ' therefore stays the Config root, which the method expands at its end.
                TV.Nodes.Add("Monitor", "模块监控")
                With TV.Nodes("Monitor").Nodes
                    .Add("Engine Status", "发动机状态")
                    .Add("Event Log and Module Info", "历史记录及模块信息")
                End With
            
                TV.Nodes.Add("Adjust", "模块校准")
                With TV.Nodes("Adjust").Nodes
                    .Add("TimeAdjust", "日期/时间及累计数据")
                    .Add("DataAdjust", "数据校准")
                End With
                
            ' Same structure and keys as the Simplified Chinese branch, with Traditional Chinese
            ' texts.
            Case _Language.TraditionalChinese
                TV.Nodes.Add("Config", "模塊配置")
                With TV.Nodes("Config").Nodes
                    .Add("Module", "模塊設置")
                    .Add("Timer", "定時器設置")
                    .Add("Engine", "發動機設置")
                    .Add("Sensor", "傳感器設置")
                    .Add("Input", "輸入口設置")
                    .Add("Output", "輸出口設置")
                    .Add("Alt", "選擇性配置")
                    .Add("Maintenance", "維護設置")
                End With
                With TV.Nodes("Config").Nodes("Engine").Nodes
                    .Add("EngineSet", "發動機選項")
                    .Add("EngineBat", "發動機電池電壓")
                    .Add("EngineSpend", "發動機轉速")
                End With
                With TV.Nodes("Config").Nodes("Sensor").Nodes
                    .Add("TemperatureSensor", "發動機溫度(ECU)設置")
                    .Add("PressureSensor", "發動機油壓(ECU)設置")
                    .Add("FuelLevelSensor", "燃油位傳感器設置")
                    .Add("OutletPressSensor", "排氣壓力傳感器設置")
                    .Add("Flexible Sensor 1", "可編程傳感器1")
                    .Add("Flexible Sensor 2", "可編程傳感器2")
                    .Add("Flexible Sensor 3", "可編程傳感器3")
                    .Add("Flexible Sensor 4", "可編程傳感器4")
                    .Add("TempCorrelate", "發動機溫度關聯設置")
                    .Add("PressureCorrelate", "發動機油壓關聯設置")
                    .Add("ExhaustTempCorrelate", "排氣溫度顯示關聯設置")
                End With
                With TV.Nodes("Config").Nodes("Output").Nodes
                    .Add("Relay Outputs", "繼電器輸出口設置")
                    .Add("Custom Period 1", "自定義時間段輸出1")
                    .Add("Custom Period 2", "自定義時間段輸出2")
                    .Add("Custom Period 3", "自定義時間段輸出3")
                    .Add("Custom Period 4", "自定義時間段輸出4")
                    .Add("Custom Period 5", "自定義時間段輸出5")
                    .Add("Custom Period 6", "自定義時間段輸出6")
                    .Add("Custom Combined 1-2", "自定義組合輸出1-2")
                    .Add("Custom Combined 3-4", "自定義組合輸出3-4")
                    .Add("Custom Combined 5-6", "自定義組合輸出5-6")
                End With
                With TV.Nodes("Config").Nodes("Alt").Nodes
                    .Add("Alt1", "選擇性配置1設置")
                    .Add("Alt2", "選擇性配置2設置")
                    .Add("Alt3", "選擇性配置3設置")
                End With
                With TV.Nodes("Config").Nodes("Maintenance").Nodes
                    .Add("Maintenance1", "油濾器維護設置")
                    .Add("Maintenance2", "油分器維護設置")
                    .Add("Maintenance3", "空濾維護設置")
                    .Add("Maintenance4", "潤滑油維護設置")
                    .Add("Maintenance5", "發動機機濾維護設置")
                    .Add("Maintenance6", "發動機油濾維護設置")
                    .Add("Maintenance7", "發動機潤滑油維護設置")
                    .Add("Maintenance8", "維護設置8")
                    .Add("Maintenance9", "維護設置9")
                    .Add("Maintenance10", "維護設置10")
                End With
                TV.Nodes.Add("Monitor", "模塊監控")
                With TV.Nodes("Monitor").Nodes
                    .Add("Engine Status", "發動機狀態")
                    .Add("Event Log and Module Info", "歷史記錄及模塊信息")
                End With
                TV.Nodes.Add("Adjust", "模塊校準")
                With TV.Nodes("Adjust").Nodes
                    .Add("TimeAdjust", "日期/時間及累計數據")
                    .Add("DataAdjust", "數據校準")
                End With

            ' Any language value not handled above falls through to English, so a new language
            ' value shows English labels until it gets its own branch.
            Case Else
                TV.Nodes.Add("Config", "Module Config")
                With TV.Nodes("Config").Nodes
                    .Add("Module", "Module Set")
                    .Add("Timer", "Timers Set")
                    .Add("Engine", "Engine Set")
                    .Add("Sensor", "Sensor Set")
                    .Add("Input", "Digital Inputs Set")
                    .Add("Output", "Relay Outputs Set")
                    .Add("Alt", "Alt. Config Set")
                    .Add("Maintenance", "Maintenance Set")
                End With
                With TV.Nodes("Config").Nodes("Engine").Nodes
                    .Add("EngineSet", "Engine Options")
                    .Add("EngineBat", "Engine Battery Voltage")
                    .Add("EngineSpend", "Engine Speed ")
                End With
                With TV.Nodes("Config").Nodes("Sensor").Nodes
                    .Add("TemperatureSensor", "EngineTempSensor(ECU)")
                    .Add("PressureSensor", "Engine OP Sensor(ECU)")
                    .Add("FuelLevelSensor", "Fuel Level Sensor")
                    .Add("OutletPressSensor", "DischargePress Sensor")
                    .Add("Flexible Sensor 1", "Flexible Sensor 1")
                    .Add("Flexible Sensor 2", "Flexible Sensor 2")
                    .Add("Flexible Sensor 3", "Flexible Sensor 3")
                    .Add("Flexible Sensor 4", "Flexible Sensor 4")
                    .Add("TempCorrelate", "Engine Temp Correlate")
                    .Add("PressureCorrelate", "Engine OP Correlate")
                    .Add("ExhaustTempCorrelate", "ExhaustTemp Correlate")
                End With
                With TV.Nodes("Config").Nodes("Output").Nodes
                    .Add("Relay Outputs", "Relay Outputs")
                    .Add("Custom Period 1", "Custom Period 1")
                    .Add("Custom Period 2", "Custom Period 2")
                    .Add("Custom Period 3", "Custom Period 3")
                    .Add("Custom Period 4", "Custom Period 4")
                    .Add("Custom Period 5", "Custom Period 5")
                    .Add("Custom Period 6", "Custom Period 6")
                    .Add("Custom Combined 1-2", "Custom Combined 1-2")
                    .Add("Custom Combined 3-4", "Custom Combined 3-4")
                    .Add("Custom Combined 5-6", "Custom Combined 5-6")
                End With
                With TV.Nodes("Config").Nodes("Alt").Nodes
                    .Add("Alt1", "Alt. Config 1 Set")
                    .Add("Alt2", "Alt. Config 2 Set")
                    .Add("Alt3", "Alt. Config 3 Set")
                End With
                With TV.Nodes("Config").Nodes("Maintenance").Nodes
                    .Add("Maintenance1", "Oil Filter Set")
                    .Add("Maintenance2", "Oil Separator Set")
                    .Add("Maintenance3", "Air Filter Set")
                    .Add("Maintenance4", "Lubrication Set")
                    .Add("Maintenance5", "Engine Oil Filter Set")
                    .Add("Maintenance6", "Fuel Filter Set")
                    .Add("Maintenance7", "EngineLubrication Set")
                    .Add("Maintenance8", "Maintenance 8 Set")
                    .Add("Maintenance9", "Maintenance 9 Set")
                    .Add("Maintenance10", "Maintenance 10 Set")

                End With

                TV.Nodes.Add("Monitor", "Module Monitoring")
                With TV.Nodes("Monitor").Nodes
                    .Add("Engine Status", "Engine Status")
                    .Add("Event Log and Module Info", "Event Log and Module Info")
                End With

                TV.Nodes.Add("Adjust", "Module Calibrate")
                With TV.Nodes("Adjust").Nodes
                    .Add("TimeAdjust", "Date/Time and Accumulation")
                    .Add("DataAdjust", "Data Calibrate")
                End With


                If TV.Nodes("Adjust").Nodes(0).Name = " " Then
                    With TV.Nodes("Adjust").Nodes
                        .Add("TimeAdjust", "Date/Time and Accumulation")
                    End With
                End If


        End Select

        ' Only the first root, Config, is expanded and selected. Monitor and Adjust stay collapsed
        ' until the user opens them.
        TV.Nodes(0).Expand()
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    ''' <summary>
    ''' Swaps the MDI editor for the selected node. The old form is closed, a new one is chosen by
    ''' the node's key, and the new form is shaped and shown maximized with the node's display text
    ''' as its caption.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Only one editor is open at a time. The previous form in fr is closed before fr is
        ' pointed at the new one.
        If fr IsNot Nothing Then
            fr.Close()
        End If
        ' The heading takes the localized node text, while the Select below uses the
        ' language-independent Name, so the form choice is the same in every language.
        TopLabel.Text = e.Node.Text
        ' Each group key shares a case with its first child, so selecting "Config", "Engine",
        ' "Sensor", "Output", "Monitor" or "Adjust" opens the same form as that group's first
        ' entry.
        Select Case e.Node.Name
            Case "Config", "Module" : fr = New Frm_Module
            Case "Timer" : fr = New Frm_StateDelay
            Case "Engine", "EngineSet" : fr = New Frm_Engine
            Case "EngineBat" : fr = New Frm_Volt
            Case "EngineSpend" : fr = New Frm_Engine_Speed
            Case "Sensor", "TemperatureSensor" : fr = New Frm_Sensor_1ECUTemp
            Case "PressureSensor" : fr = New Frm_Sensor_2ECUOilPress
            Case "FuelLevelSensor" : fr = New Frm_Sensor_3FuelLevel
            Case "OutletPressSensor" : fr = New Frm_Sensor_4DischargePressure
            ' The four flexible sensors share one form class and differ only by Tag. Keys
            ' "Flexible Sensor 1" to "Flexible Sensor 4" give Tag 0 to 3, a zero-based index.
            Case "Flexible Sensor 1"
                fr = New Frm_Sensor_5_8
                fr.Tag = 0
            Case "Flexible Sensor 2"
                fr = New Frm_Sensor_5_8
                fr.Tag = 1
            Case "Flexible Sensor 3"
                fr = New Frm_Sensor_5_8
                fr.Tag = 2
            Case "Flexible Sensor 4"
                fr = New Frm_Sensor_5_8
                fr.Tag = 3
            Case "TempCorrelate" : fr = New Frm_Sensor_9TempCorrelate
            Case "PressureCorrelate" : fr = New Frm_10EngineOPCorrelate
            Case "ExhaustTempCorrelate" : fr = New Frm_11ExhaustTempCorrelate
            Case "Input" : fr = New Frm_Input
            Case "Output", "Relay Outputs" : fr = New Frm_Output
            ' Custom Period 1 to 6 all build Frm_Out_Delay_User, and the three Custom Combined
            ' keys all build Frm_Out_Relay_Com. None of these cases sets a Tag; only the caption
            ' assigned from e.Node.Text below differs.
            Case "Custom Period 1" : fr = New Frm_Out_Delay_User
            Case "Custom Period 2" : fr = New Frm_Out_Delay_User
            Case "Custom Period 3" : fr = New Frm_Out_Delay_User
            Case "Custom Period 4" : fr = New Frm_Out_Delay_User
            Case "Custom Period 5" : fr = New Frm_Out_Delay_User
            Case "Custom Period 6" : fr = New Frm_Out_Delay_User
            Case "Custom Combined 1-2" : fr = New Frm_Out_Relay_Com
            Case "Custom Combined 3-4" : fr = New Frm_Out_Relay_Com
            Case "Custom Combined 5-6" : fr = New Frm_Out_Relay_Com
            ' The Alt forms take zero-based Tags: "Alt" and "Alt1" give 0, "Alt2" gives 1 and
            ' "Alt3" gives 2.
            Case "Alt1", "Alt" : fr = New Frm_Alt : fr.Tag = 0
            Case "Alt2" : fr = New Frm_Alt : fr.Tag = 1
            Case "Alt3" : fr = New Frm_Alt : fr.Tag = 2
            ' The maintenance Tags are one-based, unlike Alt and the flexible sensors. For
            ' example, "Maintenance" and "Maintenance1" both give Tag 1, and "Maintenance10" gives
            ' Tag 10.
            Case "Maintenance1", "Maintenance" : fr = New Frm_Maintain : fr.Tag = 1
            Case "Maintenance2" : fr = New Frm_Maintain : fr.Tag = 2
            Case "Maintenance3" : fr = New Frm_Maintain : fr.Tag = 3
            Case "Maintenance4" : fr = New Frm_Maintain : fr.Tag = 4
            Case "Maintenance5" : fr = New Frm_Maintain : fr.Tag = 5
            Case "Maintenance6" : fr = New Frm_Maintain : fr.Tag = 6
            Case "Maintenance7" : fr = New Frm_Maintain : fr.Tag = 7
            Case "Maintenance8" : fr = New Frm_Maintain : fr.Tag = 8
            Case "Maintenance9" : fr = New Frm_Maintain : fr.Tag = 9
            Case "Maintenance10" : fr = New Frm_Maintain : fr.Tag = 10
            Case "Monitor", "Engine Status" : fr = New Frm_GensState
            Case "Event Log and Module Info" : fr = New Frm_Event
            Case "Adjust", "TimeAdjust" : fr = New Frm_Calibrate_DateTime()
            Case "DataAdjust" : fr = New Frm_Calibrate_VoltCurrent
        End Select
        ' This guard stops the form setup when fr holds no form after the Select.
        If fr Is Nothing Then
            Exit Sub
        End If
        ' Caption, scrolling and sizing are set before Show, so the form appears already shaped.
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        ' Making the form an MDI child of Frm_MDI shows it inside the main window, not as a
        ' separate top-level window.
        fr.MdiParent = Frm_MDI
        ' Without a control box the user has no close button on the child. The form is replaced
        ' through the next tree selection, which calls fr.Close above.
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()


    End Sub

    ''' <summary>
    ''' Writes the current configuration to an XML file and returns True only after every element
    ''' has been written and flushed. It returns False at once for a name that is too short or lacks
    ''' the ".hgm" extension. Exceptions from creating or writing the file are not caught here and
    ''' reach the caller.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim I As Integer = 0
        Dim b As Boolean = False
        ' The extension test takes the last four characters, compared in lowercase. For example,
        ' "a.HGM" has length 5, so Mid(…, 2, 4) gives ".HGM", which becomes ".hgm" and passes. Any
        ' name shorter than five characters returns False before that test.
        If Len(FileName) < 5 Then Return b

        '非*.hgm结尾文件，不保存

        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then
            Return b
        End If
        ' ReadValueFlag is cleared before writing. Only a successful LoadFile sets it back to
        ' True.
        ReadValueFlag = False

        ' Switching the open editor off and back on leaves it enabled but raises its
        ' EnabledChanged notification twice. This needs fr to hold a form, since it is used
        ' without a check.
        fr.Enabled = False
        fr.Enabled = True
        ' Indented output puts each element on its own line. LoadFile does not depend on the
        ' layout.
        Dim Setting As System.Xml.XmlWriterSettings = New System.Xml.XmlWriterSettings()
        Setting.Indent = True
        ' The Using block closes the writer on both normal and exceptional exit. If an exception
        ' occurs, b stays False, but the exception still propagates.
        Using write As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(FileName, Setting)
            ' Layout: Controller holds Info (Version, ConName, IFWriteContrPassword) and Config.
            ' Config holds one element per config group, then Strs.
            write.WriteStartElement("Controller")
            write.WriteStartElement("Info")
            write.WriteElementString("Version", Application.ProductVersion)
            write.WriteElementString("ConName", ContrConfigName)
            ' The password flag is stored as 1 or 0. LoadFile reads it back with Val, so a stored
            ' 1 gives True and anything else gives False.
            write.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword = True, 1, 0))
            write.WriteEndElement()
            write.WriteStartElement("Config")
            ' Each group element is named by BigConfig.Name. LoadFile finds the group again by
            ' that same name, so changing a Name makes older files skip that group on load.
            write.WriteStartElement(Define_ACC4100.BigConfig_Module.Name) '-----------------------------------------

            I = 0
            ' Children are numbered N0001, N0002 and so on in ConfigList order, restarting at 1
            ' for each group. For example, the 12th entry becomes element N0012 with its value in
            ' the Value attribute.
            For Each cfg In Define_ACC4100.BigConfig_Module.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                ' On load each value goes through CUShort, so only stored values from 0 to 65535
                ' can be read back without an overflow.
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next
            write.WriteEndElement()
            ' Each group below follows the same pattern: reset I, write one numbered child per
            ' ConfigList entry, then close the group element.
            write.WriteStartElement(Define_ACC4100.BigConfig_Timer.Name) '-----------------------------------------

            I = 0
            For Each cfg In Define_ACC4100.BigConfig_Timer.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(Define_ACC4100.BigConfig_Engine.Name) '-----------------------------------------

            I = 0
            For Each cfg In Define_ACC4100.BigConfig_Engine.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(Define_ACC4100.BigConfig_Sensor.Name)    '-----------------------------------------

            I = 0
            For Each cfg In Define_ACC4100.BigConfig_Sensor.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next

            write.WriteEndElement()
            write.WriteStartElement(Define_ACC4100.BigConfig_Input.Name)    '-----------------------------------------


            I = 0
            For Each cfg In Define_ACC4100.BigConfig_Input.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next

            write.WriteEndElement()
            write.WriteStartElement(Define_ACC4100.BigConfig_Output.Name)    '-----------------------------------------
            I = 0
            For Each cfg In Define_ACC4100.BigConfig_Output.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next

            write.WriteEndElement()
            write.WriteStartElement(Define_ACC4100.BigConfig_Maintain.Name) '-----------------------------------------


            I = 0
            For Each cfg In Define_ACC4100.BigConfig_Maintain.ConfigList
                I += 1
                write.WriteStartElement("N" + Format(I, "0000"))
                write.WriteAttributeString("Value", CUInt(cfg.IndataValue))
                write.WriteEndElement()
            Next

            write.WriteEndElement()
            ' Strs is opened before Config is closed, so the label strings sit inside Config.
            ' LoadFile finds each label with a "//" search, so the nesting does not affect
            ' reading.
            write.WriteStartElement("Strs")
            write.WriteStartElement("Sensor1Str")
            write.WriteAttributeString("Value", Config_string.传感器5字符串)
            write.WriteEndElement()
            write.WriteStartElement("Sensor2Str")
            write.WriteAttributeString("Value", Config_string.传感器6字符串)
            write.WriteEndElement()
            write.WriteStartElement("Sensor3Str")
            write.WriteAttributeString("Value", Config_string.传感器7字符串)
            write.WriteEndElement()
            write.WriteStartElement("Sensor4Str")
            write.WriteAttributeString("Value", Config_string.传感器8字符串)
            write.WriteEndElement()
            write.WriteStartElement("Input1Str")
            write.WriteAttributeString("Value", Config_string.开关量输入口1显示字符串)
            write.WriteEndElement()
            write.WriteStartElement("Input2Str")
            write.WriteAttributeString("Value", Config_string.开关量输入口2显示字符串)
            write.WriteEndElement()
            write.WriteStartElement("Input3Str")
            write.WriteAttributeString("Value", Config_string.开关量输入口3显示字符串)
            write.WriteEndElement()
            write.WriteStartElement("Input4Str")
            write.WriteAttributeString("Value", Config_string.开关量输入口4显示字符串)
            write.WriteEndElement()
            write.WriteStartElement("Input5Str")
            write.WriteAttributeString("Value", Config_string.开关量输入口5显示字符串)
            write.WriteEndElement()
            write.WriteStartElement("Maintain8Str")
            write.WriteAttributeString("Value", Config_string.维护8标签)
            write.WriteEndElement()
            write.WriteStartElement("Maintain9Str")
            write.WriteAttributeString("Value", Config_string.维护9标签)
            write.WriteEndElement()
            write.WriteStartElement("Maintain10Str")
            write.WriteAttributeString("Value", Config_string.维护10标签)
            write.WriteEndElement()

            write.WriteEndElement()

            ' The two final WriteEndElement calls close Config and then the Controller root.
            ' Without them the document would be left unfinished.
            write.WriteEndElement() '结束config
            write.WriteEndElement() '结束gencon
            write.Flush()
            ' b is set only after Flush, so True means every element has been handed to the
            ' writer.
            b = True
        End Using
        Return b
    End Function

    ''' <summary>
    ''' Reads a ".hgm" XML file back into the config groups and label strings. It returns False if
    ''' the file cannot be parsed, names a model other than the two accepted ones, or has a missing
    ''' ConName or IFWriteContrPassword element, or a missing or out-of-range config value. Values
    ''' assigned before such a failure stay in place.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean

        Dim xmlDoc As New System.Xml.XmlDocument
        ' With no resolver, XmlDocument does not fetch external resources such as a DTD named in
        ' the file.
        xmlDoc.XmlResolver = Nothing
        Try
            ' A missing file or malformed XML throws here and is caught by the outer Catch, which
            ' returns False before anything has been changed.
            xmlDoc.Load(FileName)
            Dim root As System.Xml.XmlNode = xmlDoc.SelectSingleNode("//ConName")

            ' Both accepted ConName values map ModName to "HEM4100EX_Reserved". A file whose
            ' ConName is any other value, including one saved under a different constructor name,
            ' is rejected. If the ConName element is missing, root is Nothing and the resulting
            ' exception also returns False.
            If root.InnerText = "HEM4100EX_Reserved" Or root.InnerText = "HEM4100EX_Other" Then
                ModName = "HEM4100EX_Reserved"
            Else
                Return False
            End If
            ' From here on, state is changed as loading proceeds. A failure after this point
            ' returns False, but ReadOrNot, the form title and any groups already loaded keep
            ' their new values.
            ReadOrNot = True
            frmMain.Text = ModName & "  V" & Application.ProductVersion
            root = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            ' Val reads the leading number of the text. For example, "1" gives True and "0" or
            ' empty text gives False.
            IFWriteContrPassword = IIf(Val(root.InnerText) = 1, True, False)
            ' The load order differs from the save order. This is harmless because each group is
            ' found by its element name, not by its position.
            LoadBigConfig(Define_ACC4100.BigConfig_Timer, xmlDoc)
            LoadBigConfig(Define_ACC4100.BigConfig_Engine, xmlDoc)
            LoadBigConfig(Define_ACC4100.BigConfig_Module, xmlDoc)
            LoadBigConfig(Define_ACC4100.BigConfig_Sensor, xmlDoc)
            LoadBigConfig(Define_ACC4100.BigConfig_Input, xmlDoc)
            LoadBigConfig(Define_ACC4100.BigConfig_Output, xmlDoc)
            LoadBigConfig(Define_ACC4100.BigConfig_Maintain, xmlDoc)

            ' Label strings are optional. A missing element throws at the first gap and the empty
            ' Catch ends the block. For example, in a file without Input3Str, the four sensor
            ' strings and Input1 to Input2 are updated, while Input3 to Input5 and the three
            ' maintenance labels keep their previous values.
            Try
                Config_string.传感器5字符串 = xmlDoc.SelectSingleNode("//Sensor1Str").Attributes("Value").Value
                Config_string.传感器6字符串 = xmlDoc.SelectSingleNode("//Sensor2Str").Attributes("Value").Value
                Config_string.传感器7字符串 = xmlDoc.SelectSingleNode("//Sensor3Str").Attributes("Value").Value
                Config_string.传感器8字符串 = xmlDoc.SelectSingleNode("//Sensor4Str").Attributes("Value").Value
                Config_string.开关量输入口1显示字符串 = xmlDoc.SelectSingleNode("//Input1Str").Attributes("Value").Value
                Config_string.开关量输入口2显示字符串 = xmlDoc.SelectSingleNode("//Input2Str").Attributes("Value").Value
                Config_string.开关量输入口3显示字符串 = xmlDoc.SelectSingleNode("//Input3Str").Attributes("Value").Value
                Config_string.开关量输入口4显示字符串 = xmlDoc.SelectSingleNode("//Input4Str").Attributes("Value").Value
                Config_string.开关量输入口5显示字符串 = xmlDoc.SelectSingleNode("//Input5Str").Attributes("Value").Value
                Config_string.维护8标签 = xmlDoc.SelectSingleNode("//Maintain8Str").Attributes("Value").Value
                Config_string.维护9标签 = xmlDoc.SelectSingleNode("//Maintain9Str").Attributes("Value").Value
                Config_string.维护10标签 = xmlDoc.SelectSingleNode("//Maintain10Str").Attributes("Value").Value
            Catch ex As Exception
            End Try
            ' ReadValueFlag becomes True only after all groups have loaded. This pairs with
            ' SaveFile, which clears it.
            ReadValueFlag = True

            ' The open editor is toggled, just as in SaveFile, so its EnabledChanged notification
            ' is raised after new values are in place. fr must hold a form here too.
            fr.Enabled = False
            fr.Enabled = True
            Return True
        Catch ex As Exception
            ' A failure anywhere in the outer Try, including a config value that CUShort cannot
            ' convert, ends up here.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies one group's stored values into its ConfigList by position. The first child element
    ''' goes to ConfigList(0), the second to ConfigList(1), and so on. The N-number names written by
    ''' SaveFile are not checked.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As System.Xml.XmlDocument)
        Dim I As Integer = 0
        ' The "//" search returns the first element with the group's name anywhere in the
        ' document, so each group name must be unique in the file.
        Dim RootNode As System.Xml.XmlNode = xmlDoc.SelectSingleNode("//" + BigCon.Name)
        ' A group absent from the file is skipped. Its entries keep their current values, so files
        ' written with fewer groups still load.
        If RootNode Is Nothing Then Exit Sub
        For Each xChildNode As System.Xml.XmlNode In RootNode.ChildNodes
            ' Val takes the leading number, so "12abc" becomes 12 and text without a number
            ' becomes 0. CUShort then rejects anything outside 0 to 65535. A child without a Value
            ' attribute, or more children than ConfigList has entries, throws back to LoadFile.
            ' Fewer children leave the remaining entries unchanged.
            BigCon.ConfigList(I).IndataValue = CUShort(Val(xChildNode.Attributes("Value").Value))
            I += 1
        Next
    End Sub


    ''' <summary>
    ''' The base cycle runs first on each call, followed by this model's own big cycle, so the
    ''' model's work happens after the shared processing in every cycle.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        WorkMain_ACC4100.Main_BigCycle()
    End Sub
End Class
