Imports NorleNix.Common
Partial Public Class Frm_GensState

    ''' <summary>
    ''' Each tick rebuilds the whole status screen from the shared arrays RealTimeData and BitData
    ''' and the BigConfig settings. It checks the communication flags and refreshes the monitor
    ''' strings. It then writes the analogue readings, sensor captions, input and output lamps, the
    ''' run status and countdown, the run, stop and maintenance times, the clock, and last the
    ''' shutdown, warning and indication lists. The GoTo targets Enging and tingji let whole
    ''' sections be skipped. Nothing is returned; every result is written straight into controls.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer stays off while this tick runs, so a slow read or redraw cannot start a second
        ' tick on top of it. The Finally block turns it back on along every path, including the
        ' early Exit Sub and any exception.
        Timer1.Enabled = False
        '-----------定时读取------------
        If NorleNix.Common.ComCmd.WConfig = True Then
            ' The monitor-read flag is set to the opposite of WConfig on every tick, before the
            ' error check, so it is updated even on ticks that leave early. Nothing else in this
            ' method reads it.
            NorleNix.Common.ComCmd.ReadMonitorData = False
        Else
            NorleNix.Common.ComCmd.ReadMonitorData = True
        End If
        ' Capacity is reloaded from sensor setting 366 before the Try block, so it changes on
        ' every tick, including ticks that stop at the communication check. This method does not
        ' use it afterwards.
        Capacity = BigConfig_Sensor.ConfigList(366).ModValue
        Try
            ' On any communication error, the view is reset and the panels are disabled before
            ' leaving. The Finally block still restarts the timer.
            If ComData_Err = True Or Com_Err = True Then
                Call InitView()
                Me.GroupBox3.Enabled = False
                Panel2.Enabled = False
                Exit Sub
            Else
                ' Panel2 is switched back on here, so a panel disabled by an earlier failed tick
                ' becomes usable again on the first tick with no error flag. GroupBox3 is handled
                ' separately further down.
                Panel2.Enabled = True
            End If
            '读取字符串
            Get_Monitor_string()
            '转速
            If RealTimeData(2) = 32767 Then
                LblV_11.Text = "++++ r/min "
            ElseIf RealTimeData(2) = 32766 Then
                LblV_11.Text = "#### r/min "
            Else
                ' Speed has no scaling, so a word of 1500 shows as "1500 r/min ". Only the exact
                ' values 32767 and 32766 replace the number with "++++" or "####". Every other
                ' value, including 0, is printed.
                LblV_11.Text = RealTimeData(2) & " r/min "
            End If
            '交流电压相线电压A-B
            If RealTimeData(4) = 32767 Then
                ' The A-B line voltage comes from word 4 and the C-A voltage below comes from word
                ' 3, so the label order does not follow the word order.
                LblV_12.Text = "++++ V"
            ElseIf RealTimeData(4) = 32766 Then
                LblV_12.Text = "#### V"
            Else
                ' The word holds tenths of a volt, so 2305 shows as "230.5 V".
                LblV_12.Text = Format(RealTimeData(4) / 10#, "###0.0") & " V "
            End If

            '交流电压相线电压C-A
            If RealTimeData(3) = 32767 Then
                LblV_13.Text = "++++ V"
            ElseIf RealTimeData(3) = 32766 Then
                LblV_13.Text = "#### V"
            Else
                ' Word 3 uses the same tenths scaling. The "###0.0" pattern always prints at least
                ' one integer digit, so 5 shows as "0.5 V".
                LblV_13.Text = Format(RealTimeData(3) / 10#, "###0.0") & " V"
            End If
            ' When this engine setting is 0, the readings below are not filled in. Every LblV
            ' label in GroupBox3 shows "- - -", and the jump to Enging goes straight to the sensor
            ' section. The box is hidden only while RealTimeData(65) is 4000.
            If BigConfig_Engine.ConfigList(0).ModValue = 0 Then
                If RealTimeData(65) = 4000 Then
                    GroupBox3.Visible = False
                Else
                    GroupBox3.Visible = True
                End If
                GroupBox3.Enabled = False
                ' Every control in GroupBox3 must be a Label. Any other control type throws here,
                ' which ends the tick through the Catch.
                For Each ctl As Label In GroupBox3.Controls
                    ' Only labels whose names start with LblV are blanked. The caption labels in
                    ' the box keep their text, so the box still shows what each reading is.
                    If ctl.Name.StartsWith("LblV") Then
                        ctl.Text = "- - -"
                    End If
                Next
                ' The jump skips every reading from the turbo pressure through the charging flag.
                ' The dashes written above therefore stay in place until a tick runs with a
                ' non-zero engine setting.
                GoTo Enging
            End If
            ' This path sets Enabled but not Visible, so GroupBox3 keeps whatever visibility the
            ' zero-setting path last gave it.
            GroupBox3.Enabled = True
            '涡轮增压压力
            If RealTimeData(31) = 32767 Then
                LblV_31.Text = "++++kPa"
            ElseIf RealTimeData(31) = 32766 Then
                LblV_31.Text = "####kPa"
            Else
                ' Pressure words are printed as whole kPa with no scaling, so 150 shows as
                ' "150kPa".
                LblV_31.Text = RealTimeData(31) & "kPa"
            End If

            '发动机冷却液温度  
            If RealTimeData(32) = 32767 Then
                LblV_32.Text = "++++°C,++++°F"
            ElseIf RealTimeData(32) = 32766 Then
                LblV_32.Text = "####°C,####°F"
            Else
                ' Fahrenheit is 32 + °C × 1.8, rounded to a whole degree by "###". For example, 90
                ' °C shows as "90°C,194°F".
                LblV_32.Text = Cint16(RealTimeData(32)) & _
                "°C," & Format(32.0 + Cint16(RealTimeData(32)) * 1.8, "###") & "°F"
            End If

            '发动机油温
            If RealTimeData(33) = 32767 Then
                LblV_33.Text = "++++°C,++++°F"
            ElseIf RealTimeData(33) = 32766 Then
                LblV_33.Text = "####°C,####°F"
            Else
                ' All four temperature labels follow this pattern: Cint16 is applied to the word,
                ' and the result feeds both the Celsius figure and the Fahrenheit formula. A
                ' negative result keeps its sign, so -40 °C shows as "-40°C,-40°F".
                LblV_33.Text = Cint16(RealTimeData(33)) & _
                "°C," & Format(32.0 + Cint16(RealTimeData(33)) * 1.8, "###") & "°F"
            End If

            '排气温度
            If RealTimeData(34) = 32767 Then
                LblV_34.Text = "++++°C,++++°F"
            ElseIf RealTimeData(34) = 32766 Then
                LblV_34.Text = "####°C,####°F"
            Else
                LblV_34.Text = Cint16(RealTimeData(34)) & _
                "°C," & Format(32.0 + Cint16(RealTimeData(34)) * 1.8, "###") & "°F"
            End If

            '进气歧管温度
            If RealTimeData(36) = 32767 Then
                ' The pairing of labels and words crosses here: LblV_35 reads word 36, and LblV_36
                ' below reads word 35.
                LblV_35.Text = "++++°C,++++°F"
            ElseIf RealTimeData(36) = 32766 Then
                LblV_35.Text = "####°C,####°F"
            Else
                LblV_35.Text = Cint16(RealTimeData(36)) & _
                "°C," & Format(32.0 + Cint16(RealTimeData(36)) * 1.8, "###") & "°F"
            End If

            '机油压力
            If RealTimeData(35) = 32767 Then
                LblV_36.Text = "++++kPa"
            ElseIf RealTimeData(35) = 32766 Then
                LblV_36.Text = "####kPa"
            Else
                LblV_36.Text = RealTimeData(35) & "kPa"
            End If

            '油压百分比
            If RealTimeData(30) = 32767 Then
                LblV_37.Text = "++++%"
            ElseIf RealTimeData(30) = 32766 Then
                LblV_37.Text = "####%"
            Else
                ' Word 30 is printed as a raw whole percentage, so 85 shows as "85%".
                LblV_37.Text = RealTimeData(30) & "%"
            End If

            '燃油压力
            If RealTimeData(29) = 32767 Then
                LblV_38.Text = "++++kPa"
            ElseIf RealTimeData(29) = 32766 Then
                LblV_38.Text = "####kPa"
            Else
                LblV_38.Text = RealTimeData(29) & "kPa"
            End If

            '实时油耗
            If RealTimeData(37) = 32767 Then
                LblV_39.Text = "++++ L/h"
            ElseIf RealTimeData(37) = 32766 Then
                LblV_39.Text = "#### L/h"
            Else
                ' The word holds tenths of a litre per hour, so 125 shows as "12.5 L/h".
                LblV_39.Text = Format(RealTimeData(37) / 10#, "#######0.0") & " L/h"
            End If

            '累计油耗
            If (CInt(RealTimeData(39)) << 16) + RealTimeData(38) = 2147483647 Then
                ' Both checks compare the full 32-bit value against 2147483647 and 2147483646.
                ' That value is word 39 shifted left 16 bits plus word 38, so these markers depend
                ' on both words together, not on a single word of 32767.
                LblV_310.Text = "++++ L"
            ElseIf (CInt(RealTimeData(39)) << 16) + RealTimeData(38) = 2147483646 Then
                LblV_310.Text = "#### L"
            Else
                ' The total is printed as a whole number with no scaling. For example, word 39 = 1
                ' and word 38 = 5 give 65536 + 5, which shows as "65541 L".
                LblV_310.Text = (CInt(RealTimeData(39)) << 16) + RealTimeData(38) & " L"
            End If

            '小时电量百分比
            If RealTimeData(42) = 32767 Then
                LblV_311.Text = "++++ %"
            ElseIf RealTimeData(42) = 32766 Then
                LblV_311.Text = "#### %"
            Else
                ' Word 42, like word 43 below, passes through Cint16 before printing and has no
                ' decimal scaling.
                LblV_311.Text = Cint16(RealTimeData(42)) & " %"
            End If

            '实时电量百分比
            If RealTimeData(43) = 32767 Then
                LblV_312.Text = "++++ %"
            ElseIf RealTimeData(43) = 32766 Then
                LblV_312.Text = "#### %"
            Else
                LblV_312.Text = Cint16(RealTimeData(43)) & " %"
            End If

            '是否充电
            If RealTimeData(44) = &H7FFE Then
                ' &H7FFE is the same value, 32766, that shows "####" elsewhere, but here it shows
                ' dashes. Any other value keeps only its low two bits: 1 gives Yes, 0 gives No,
                ' and 2 or 3 give dashes. For example, 5 And 3 is 1, so 5 shows Yes.
                LblV_313.Text = "- - -"
            ElseIf (RealTimeData(44) And 3) = 1 Then
                LblV_313.Text = "Yes"
            ElseIf (RealTimeData(44) And 3) = 0 Then
                LblV_313.Text = "No"
            Else
                LblV_313.Text = "- - -"
            End If
Enging:
            '发动机冷却液温度
            If BigConfig_Engine.ConfigList(0).ModValue = 0 Then
                ' Control reaches this point either in order or by the jump. With engine setting 0
                ' the two panels are hidden, but the code below still writes LblV_20 and LblV_21.
                PanelLblC_20.Visible = False
                PanelLblC_21.Visible = False
            Else
                PanelLblC_20.Visible = True
                PanelLblC_21.Visible = True
            End If

            '发动机冷却液温度
            If BigConfig_Sensor.ConfigList(1).ModValue = 0 Then
                ' When sensor setting 1 is 0, both labels are disabled. The text is set to the
                ' same string as in the 32767 case, whatever word 10 holds.
                LblC_20.Enabled = False
                LblV_20.Enabled = False
                LblV_20.Text = "++++°C,++++°F"
            Else
                If RealTimeData(10) = 32767 Then
                    LblV_20.Text = "++++°C,++++°F"
                ElseIf RealTimeData(10) = 32766 Then
                    LblV_20.Text = "####°C,####°F"
                Else
                    LblV_20.Text = Cint16(RealTimeData(10)) & _
                    "°C," & Format(32.0 + Cint16(RealTimeData(10)) * 1.8, "###") & "°F"
                End If
                LblC_20.Enabled = True
                LblV_20.Enabled = True
            End If

            '发动机油压力
            If BigConfig_Sensor.ConfigList(53).ModValue = 0 Then
                ' Oil pressure works like the coolant temperature above. Sensor setting 53
                ' switches it and word 12 supplies the value; when it is off, the text is the
                ' 32767 string.
                LblC_21.Enabled = False
                LblV_21.Enabled = False
                LblV_21.Text = "++++kPa,++++bar,++++psi"
            Else
                If RealTimeData(12) = 32767 Then
                    LblV_21.Text = "++++kPa,++++bar,++++psi"
                ElseIf RealTimeData(12) = 32766 Then
                    LblV_21.Text = "####kPa,####bar,####psi"
                Else
                    ' One bar is 100 kPa and one kPa is about 0.145 psi, so 350 kPa shows as
                    ' "350kPa,3.50bar,50.75psi".
                    LblV_21.Text = RealTimeData(12) & "kPa," & Format(RealTimeData(12) / 100.0, "0.00") & "bar," & _
                    Format(RealTimeData(12) * 0.145, "0.00") & "psi"
                End If
                LblC_21.Enabled = True
                LblV_21.Enabled = True
            End If

            '传感器3
            Call ReadConfigSensor(Config_Sensor.传感器3类型, Config_Sensor.传感器3曲线类型, Config_Sensor.传感器3显示单位, JianKong.传感器3数值, LblC_22, LblV_22, True)


            '传感器4
            Call ReadConfigSensor(Config_Sensor.传感器4类型, Config_Sensor.传感器4曲线类型, Config_Sensor.传感器4显示单位, JianKong.传感器4数值, LblC_23, LblV_23, False)


            '传感器5
            If BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(360).ModValue = 1 And BigConfig_Sensor.ConfigList(184).ModValue = 1 And BigConfig_Sensor.ConfigList(185).ModValue <> 0 Then
                ' Sensor 5's caption comes from the first rule that holds: copy LblC_20's caption,
                ' copy LblC_21's caption, use the Info text, or fall back to the monitor string.
                ' Sensors 6 to 8 repeat this, comparing settings 360, 367 and 370 with 2, 3 and 4.
                ' Each sensor's own pair of settings sits 44 entries after the last: 184/185,
                ' 228/229, 272/273 and 316/317.
                LblC_24.Text = LblC_20.Text
            ElseIf BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(367).ModValue = 1 And BigConfig_Sensor.ConfigList(184).ModValue = 2 And BigConfig_Sensor.ConfigList(185).ModValue <> 0 Then
                LblC_24.Text = LblC_21.Text
            ElseIf BigConfig_Sensor.ConfigList(370).ModValue = 1 And BigConfig_Sensor.ConfigList(184).ModValue = 3 And BigConfig_Sensor.ConfigList(185).ModValue <> 0 Then
                ' This rule does not test the engine setting, so it can apply whether or not the
                ' engine readings are shown.
                LblC_24.Text = Info(ParaSet_ACC4100.info_Text.排气温度)
            Else
                ' Trim makes a blank or space-only monitor string count as empty, and then the
                ' fixed text ConfigSensorStr(0) is used. Sensors 6 to 8 use entries 1 to 3.
                If Trim(Monitor_string.传感器5字符串) = "" Then
                    LblC_24.Text = ConfigSensorStr(0)
                Else
                    LblC_24.Text = Monitor_string.传感器5字符串
                End If

            End If
            ' The caption is settled before this call. The call receives the caption and value
            ' labels, sensor 5's type, curve and unit settings, and its monitor value. Sensors 4
            ' to 8 pass False as the last argument, and only sensor 3 passes True.
            Call ReadConfigSensor(Config_Sensor.传感器5类型, Config_Sensor.传感器5曲线类型, Config_Sensor.传感器5显示单位, JianKong.传感器5数值, LblC_24, LblV_24, False)


            '传感器6
            If BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(360).ModValue = 2 And BigConfig_Sensor.ConfigList(228).ModValue = 1 And BigConfig_Sensor.ConfigList(229).ModValue <> 0 Then
                ' This is the same rule set as sensor 5, testing for 2 and using settings 228 and
                ' 229.
                LblC_25.Text = LblC_20.Text
            ElseIf BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(367).ModValue = 2 And BigConfig_Sensor.ConfigList(228).ModValue = 2 And BigConfig_Sensor.ConfigList(229).ModValue <> 0 Then
                LblC_25.Text = LblC_21.Text
            ElseIf BigConfig_Sensor.ConfigList(370).ModValue = 2 And BigConfig_Sensor.ConfigList(228).ModValue = 3 And BigConfig_Sensor.ConfigList(229).ModValue <> 0 Then
                LblC_25.Text = Info(ParaSet_ACC4100.info_Text.排气温度)
            Else
                If Trim(Monitor_string.传感器6字符串) = "" Then
                    LblC_25.Text = ConfigSensorStr(1)
                Else
                    LblC_25.Text = Monitor_string.传感器6字符串
                End If

            End If

            Call ReadConfigSensor(Config_Sensor.传感器6类型, Config_Sensor.传感器6曲线类型, Config_Sensor.传感器6显示单位, JianKong.传感器6数值, LblC_25, LblV_25, False)

            '传感器7
            If BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(360).ModValue = 3 And BigConfig_Sensor.ConfigList(272).ModValue = 1 And BigConfig_Sensor.ConfigList(273).ModValue <> 0 Then
                ' Sensor 7 tests for 3 and uses settings 272 and 273.
                LblC_26.Text = LblC_20.Text
            ElseIf BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(367).ModValue = 3 And BigConfig_Sensor.ConfigList(272).ModValue = 2 And BigConfig_Sensor.ConfigList(273).ModValue <> 0 Then
                LblC_26.Text = LblC_21.Text
            ElseIf BigConfig_Sensor.ConfigList(370).ModValue = 3 And BigConfig_Sensor.ConfigList(272).ModValue = 3 And BigConfig_Sensor.ConfigList(273).ModValue <> 0 Then
                LblC_26.Text = Info(ParaSet_ACC4100.info_Text.排气温度)
            Else
                If Trim(Monitor_string.传感器7字符串) = "" Then
                    LblC_26.Text = ConfigSensorStr(2)
                Else
                    LblC_26.Text = Monitor_string.传感器7字符串
                End If

            End If

            Call ReadConfigSensor(Config_Sensor.传感器7类型, Config_Sensor.传感器7曲线类型, Config_Sensor.传感器7显示单位, JianKong.传感器7数值, LblC_26, LblV_26, False)

            '传感器8
            If BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(360).ModValue = 4 And BigConfig_Sensor.ConfigList(316).ModValue = 1 And BigConfig_Sensor.ConfigList(317).ModValue <> 0 Then
                ' Sensor 8 tests for 4 and uses settings 316 and 317.
                LblC_27.Text = LblC_20.Text
            ElseIf BigConfig_Engine.ConfigList(0).ModValue = 0 And BigConfig_Sensor.ConfigList(367).ModValue = 4 And BigConfig_Sensor.ConfigList(316).ModValue = 2 And BigConfig_Sensor.ConfigList(317).ModValue <> 0 Then
                LblC_27.Text = LblC_21.Text
            ElseIf BigConfig_Sensor.ConfigList(370).ModValue = 4 And BigConfig_Sensor.ConfigList(316).ModValue = 3 And BigConfig_Sensor.ConfigList(317).ModValue <> 0 Then
                LblC_27.Text = Info(ParaSet_ACC4100.info_Text.排气温度)
            Else
                If Trim(Monitor_string.传感器8字符串) = "" Then
                    LblC_27.Text = ConfigSensorStr(3)
                Else
                    LblC_27.Text = Monitor_string.传感器8字符串
                End If
            End If

            Call ReadConfigSensor(Config_Sensor.传感器8类型, Config_Sensor.传感器8曲线类型, Config_Sensor.传感器8显示单位, JianKong.传感器8数值, LblC_27, LblV_27, False)

            'lbc_41开关量输入口1设置
            LblC_41.Text = GetInputString(Config_Input.开关量输入口1设置, Monitor_string.开关量输入口1显示字符串, 1)


            'lbc_42开关量输入口2设置
            LblC_42.Text = GetInputString(Config_Input.开关量输入口2设置, Monitor_string.开关量输入口2显示字符串, 2)
            'lbc_43开关量输入口3设置
            LblC_43.Text = GetInputString(Config_Input.开关量输入口3设置, Monitor_string.开关量输入口3显示字符串, 3)
            'lbc_44开关量输入口4设置
            LblC_44.Text = GetInputString(Config_Input.开关量输入口4设置, Monitor_string.开关量输入口4显示字符串, 4)

            'lbc_45开关量输入口5设置
            LblC_45.Text = GetInputString(Config_Input.开关量输入口5设置, Monitor_string.开关量输入口5显示字符串, 5)

            '盘头灯状态显示
            For k As Byte = 0 To Panel_Input.Controls.Count - 1
                ' Controls(k) drives input k + 1, found by enum name; for example, k = 0 looks up
                ' 输入口1状态. The panel's child order must match the input order. A panel with more
                ' controls than enum members makes Enum.Parse throw.
                DigitalDisplayN(Panel_Input.Controls(k), BitData(35), CInt(System.Enum.Parse(GetType(JianKong35), "输入口" & k + 1 & "状态")))
            Next
            ' Bit 0 of BitData(35) selects which of the two 急停 images is shown.
            If BitDataN(BitData(35), 0) = True Then
                Pic_Stop.Image = My.Resources.Resources.急停_合
            Else
                Pic_Stop.Image = My.Resources.Resources.急停_断
            End If

            ' Each output caption comes from the port's setting and its 1-based port number, and
            ' the LblC_8x labels run 1 to 6 in the same order.
            LblC_81.Text = GetOutputString(Config_Output.开关量输出口1设置, 1)
            LblC_82.Text = GetOutputString(Config_Output.开关量输出口2设置, 2)
            LblC_83.Text = GetOutputString(Config_Output.开关量输出口3设置, 3)
            LblC_84.Text = GetOutputString(Config_Output.开关量输出口4设置, 4)
            LblC_85.Text = GetOutputString(Config_Output.开关量输出口5设置, 5)
            LblC_86.Text = GetOutputString(Config_Output.开关量输出口6设置, 6)

            For k As Byte = 0 To Panel_Output.Controls.Count - 1
                ' Outputs use the same name lookup; for example, k = 2 looks up 可编程输出口3状态.
                LedDisplayN1(Panel_Output.Controls(k), BitData(37), CInt(System.Enum.Parse(GetType(JianKong37), "可编程输出口" & k + 1 & "状态")))
            Next
            ' Pic_Start always uses bit 1 of BitData(37), separately from the panel loop.
            LedDisplayN1(Pic_Start, BitData(37), 1)

            '禁止输出显示
            RemoteOutput(Config_Output.开关量输出口1设置, Btn_11, Btn_12)
            RemoteOutput(Config_Output.开关量输出口2设置, Btn_21, Btn_22)
            RemoteOutput(Config_Output.开关量输出口3设置, Btn_31, Btn_32)
            RemoteOutput(Config_Output.开关量输出口4设置, Btn_41, Btn_42)
            RemoteOutput(Config_Output.开关量输出口5设置, Btn_51, Btn_52)
            RemoteOutput(Config_Output.开关量输出口6设置, Btn_61, Btn_62)


            '发电机工作状态
            If BitDataN(BitData(43), 6) = True Then
                ' Bit 6 of BitData(43) switches the lamp between the red and gray images. It has
                ' no effect on the status text below.
                PictureBox7.Image = My.Resources.Resources.Led_Q_red
            Else
                PictureBox7.Image = My.Resources.Resources.Led_Q_gray
            End If

            ' Bit 8 of BitData(43) takes precedence over every other status text and hides the
            ' countdown.
            If BitDataN(BitData(43), 8) = True Then
                ' The language picks one of three fixed strings. Any value other than the two
                ' Chinese settings gets English.
                If Language = _Language.中文 Then
                    LblV_111.Text = "怠速运行"
                ElseIf Language = _Language.繁体 Then
                    LblV_111.Text = "怠速運行"
                Else
                    LblV_111.Text = "Idle Runing"
                End If
                ' The countdown labels are hidden, but their text is left as it was.
                LblC_112.Visible = False
                LblV_112.Visible = False
            Else
                ' When RealTimeData(46) is 0, the status text comes from the chain of flag checks
                ' below. The first flag that is set wins, so the order sets the priority. The
                ' three language chains must keep the same flags in the same order. GensState_C,
                ' GensState_TW and GensState_E are used only when no flag is set.
                If RealTimeData(46) = 0 Then
                    If Language = _Language.中文 Then
                        ' Priority in the chain mixes two words. The order is word 43 bit 9,
                        ' module setting 8 equal to 1, word 43 bits 10 and 11, word 0 bits 11 and
                        ' 10, word 43 bits 12 to 15, and last word 0 bit 9. For example, with word
                        ' 43 bit 10 and word 0 bit 11 both set, the word 43 bit 10 text is shown.
                        If BitDataN(BitData(43), 9) = True Then
                            LblV_111.Text = "报警停机禁止"
                        ElseIf BigConfig_Module.ConfigList(8).ModValue = 1 Then
                            LblV_111.Text = "越控模式"
                        ElseIf BitDataN(BitData(43), 10) = True Then
                            LblV_111.Text = "仪表模式"
                        ElseIf BitDataN(BitData(43), 11) = True Then
                            LblV_111.Text = "怠速模式"
                        ElseIf BitDataN(BitData(0), 11) = True Then
                            LblV_111.Text = "停机模式"
                        ElseIf BitDataN(BitData(0), 10) = True Then
                            LblV_111.Text = "手动模式"
                        ElseIf BitDataN(BitData(43), 12) = True Then
                            LblV_111.Text = "自动停机禁止"
                        ElseIf BitDataN(BitData(43), 13) = True Then
                            LblV_111.Text = "自动开机禁止"
                        ElseIf BitDataN(BitData(43), 14) = True Then
                            LblV_111.Text = "定时开机禁止"
                        ElseIf BitDataN(BitData(43), 15) = True Then
                            LblV_111.Text = "在定时不开机时间内"
                        ElseIf BitDataN(BitData(0), 9) = True Then
                            LblV_111.Text = "自动模式"
                        Else
                            ' This branch only runs when RealTimeData(46) is 0, so the fallback
                            ' always reads entry 0 of the table.
                            LblV_111.Text = GensState_C(RealTimeData(46))
                        End If
                    ElseIf Language = _Language.繁体 Then
                        If BitDataN(BitData(43), 9) = True Then
                            LblV_111.Text = "報警停機禁止"
                        ElseIf BigConfig_Module.ConfigList(8).ModValue = 1 Then
                            LblV_111.Text = "越控模式"
                        ElseIf BitDataN(BitData(43), 10) = True Then
                            LblV_111.Text = "儀錶模式"
                        ElseIf BitDataN(BitData(43), 11) = True Then
                            LblV_111.Text = "怠速模式"
                        ElseIf BitDataN(BitData(0), 11) = True Then
                            LblV_111.Text = "停機模式"
                        ElseIf BitDataN(BitData(0), 10) = True Then
                            LblV_111.Text = "手動模式"
                        ElseIf BitDataN(BitData(43), 12) = True Then
                            LblV_111.Text = "自動停機禁止"
                        ElseIf BitDataN(BitData(43), 13) = True Then
                            LblV_111.Text = "自動開機禁止"
                        ElseIf BitDataN(BitData(43), 14) = True Then
                            LblV_111.Text = "定時開機禁止"
                        ElseIf BitDataN(BitData(43), 15) = True Then
                            LblV_111.Text = "在定時不開機時間內"
                        ElseIf BitDataN(BitData(0), 9) = True Then
                            LblV_111.Text = "自動模式"
                        Else
                            LblV_111.Text = GensState_TW(RealTimeData(46))
                        End If
                    Else
                        If BitDataN(BitData(43), 9) = True Then
                            LblV_111.Text = "Alarm Stop Inhibit"
                        ElseIf BigConfig_Module.ConfigList(8).ModValue = 1 Then
                            LblV_111.Text = "Override Mode"
                        ElseIf BitDataN(BitData(43), 10) = True Then
                            LblV_111.Text = "Instrument Mode"
                        ElseIf BitDataN(BitData(43), 11) = True Then
                            LblV_111.Text = "Idle Speed Mode"
                        ElseIf BitDataN(BitData(0), 11) = True Then
                            LblV_111.Text = "Stop Mode"
                        ElseIf BitDataN(BitData(0), 10) = True Then
                            LblV_111.Text = "Manual Mode"
                        ElseIf BitDataN(BitData(43), 12) = True Then
                            LblV_111.Text = "Auto Stop Inhibit"
                        ElseIf BitDataN(BitData(43), 13) = True Then
                            LblV_111.Text = "Auto Start Inhibit"
                        ElseIf BitDataN(BitData(43), 14) = True Then
                            LblV_111.Text = "Scheduled Run Inhibit"
                        ElseIf BitDataN(BitData(43), 15) = True Then
                            LblV_111.Text = "In Scheduled Not Run"
                        ElseIf BitDataN(BitData(0), 9) = True Then
                            LblV_111.Text = "Auto Mode"
                        Else
                            LblV_111.Text = GensState_E(RealTimeData(46))
                        End If
                    End If
                    LblC_112.Visible = False
                    LblV_112.Visible = False
                    ' This skips the countdown, which is shown only for non-zero states.
                    GoTo tingji
                End If
                ' A non-zero state is used directly as the table index. A state past the end of
                ' the table throws, and the rest of the tick is then skipped through the Catch.
                If Language = _Language.中文 Then
                    LblV_111.Text = GensState_C(RealTimeData(46))
                ElseIf Language = _Language.繁体 Then
                    LblV_111.Text = GensState_TW(RealTimeData(46))
                Else
                    LblV_111.Text = GensState_E(RealTimeData(46))
                End If
                ' These states show no countdown, and the jump keeps LblV_112 from being written.
                Select Case RealTimeData(46)
                    ' States 8, 9 and 14 keep the countdown hidden and leave its text unchanged.
                    Case 0, 8, 9, 14
                        LblC_112.Visible = False
                        LblV_112.Visible = False
                        GoTo tingji
                End Select

                ' The countdown text is still written when RealTimeData(47) is 0; only its
                ' visibility changes.
                If RealTimeData(47) = 0 Then
                    LblC_112.Visible = False
                    LblV_112.Visible = False
                Else
                    LblC_112.Visible = True
                    LblV_112.Visible = True
                End If
                ' The value is printed as whole seconds, so 30 shows as "30 s".
                LblV_112.Text = RealTimeData(47) & " s"
            End If


            '发电机工作状态
tingji:


            '发动机运行时间
            LblV_51.Text = Format(RealTimeData(80), "######0:") & Format(RealTimeData(81), "00:") & Format(RealTimeData(82), "00")

            '发动机停机时间
            LblV_52.Text = Format(RealTimeData(53), "######0:") & Format(RealTimeData(54), "00:") & Format(RealTimeData(55), "00")

            '总开机次数
            LblV_53.Text = RealTimeData(56)


            '维护时间
            If BigConfig_Maintain.ConfigList(0).ModValue = 0 Then
                ' Each maintenance slot is switched by a setting 20 entries after the previous
                ' one: 0, 20, 40 and so on up to 180. A slot whose setting is 0 shows dashes
                ' instead of a time.
                LblV_1201.Text = "- - -"
            Else
                ' The time is three words joined with colons: hours with at least one digit, then
                ' minutes and seconds padded to two digits. For example, 12, 5 and 7 give
                ' "12:05:07".
                LblV_1201.Text = Format(RealTimeData(87), "######0:") & Format(RealTimeData(88), "00:") & Format(RealTimeData(89), "00")
            End If


            If BigConfig_Maintain.ConfigList(20).ModValue = 0 Then
                LblV_1202.Text = "- - -"
            Else
                LblV_1202.Text = Format(RealTimeData(90), "######0:") & Format(RealTimeData(91), "00:") & Format(RealTimeData(92), "00")
            End If


            If BigConfig_Maintain.ConfigList(40).ModValue = 0 Then
                LblV_1203.Text = "- - -"
            Else
                LblV_1203.Text = Format(RealTimeData(93), "######0:") & Format(RealTimeData(94), "00:") & Format(RealTimeData(95), "00")
            End If


            If BigConfig_Maintain.ConfigList(60).ModValue = 0 Then
                LblV_1204.Text = "- - -"
            Else
                LblV_1204.Text = Format(RealTimeData(96), "######0:") & Format(RealTimeData(97), "00:") & Format(RealTimeData(98), "00")
            End If


            If BigConfig_Maintain.ConfigList(80).ModValue = 0 Then
                LblV_1205.Text = "- - -"
            Else
                LblV_1205.Text = Format(RealTimeData(99), "######0:") & Format(RealTimeData(100), "00:") & Format(RealTimeData(101), "00")
            End If


            If BigConfig_Maintain.ConfigList(100).ModValue = 0 Then
                LblV_1206.Text = "- - -"
            Else
                ' Slots 1 to 5 use words 87 to 101, three words per slot. Slot 6 starts again at
                ' word 112, and slots 6 to 10 use words 112 to 126.
                LblV_1206.Text = Format(RealTimeData(112), "######0:") & Format(RealTimeData(113), "00:") & Format(RealTimeData(114), "00")
            End If


            If BigConfig_Maintain.ConfigList(120).ModValue = 0 Then
                LblV_1207.Text = "- - -"
            Else
                LblV_1207.Text = Format(RealTimeData(115), "######0:") & Format(RealTimeData(116), "00:") & Format(RealTimeData(117), "00")
            End If


            If BigConfig_Maintain.ConfigList(140).ModValue = 0 Then
                LblV_1208.Text = "- - -"
            Else
                LblV_1208.Text = Format(RealTimeData(118), "######0:") & Format(RealTimeData(119), "00:") & Format(RealTimeData(120), "00")
            End If


            If BigConfig_Maintain.ConfigList(160).ModValue = 0 Then
                LblV_1209.Text = "- - -"
            Else
                LblV_1209.Text = Format(RealTimeData(121), "######0:") & Format(RealTimeData(122), "00:") & Format(RealTimeData(123), "00")
            End If


            If BigConfig_Maintain.ConfigList(180).ModValue = 0 Then
                LblV_1210.Text = "- - -"
            Else
                LblV_1210.Text = Format(RealTimeData(124), "######0:") & Format(RealTimeData(125), "00:") & Format(RealTimeData(126), "00")
            End If


            '维护标签
            If Trim(Monitor_string.维护1标签) = "" Or BigConfig_Maintain.ConfigList(0).ModValue = 0 Then
                ' The default text WHStr is used when the label is blank or the slot is switched
                ' off, so a disabled slot never shows its custom label. Slot k uses WHStr(k - 1).
                LblC_1201.Text = WHStr(0)
            Else
                LblC_1201.Text = Monitor_string.维护1标签
            End If
            If Trim(Monitor_string.维护2标签) = "" Or BigConfig_Maintain.ConfigList(20).ModValue = 0 Then
                LblC_1202.Text = WHStr(1)
            Else
                LblC_1202.Text = Monitor_string.维护2标签
            End If
            If Trim(Monitor_string.维护3标签) = "" Or BigConfig_Maintain.ConfigList(40).ModValue = 0 Then
                LblC_1203.Text = WHStr(2)
            Else
                LblC_1203.Text = Monitor_string.维护3标签
            End If
            If Trim(Monitor_string.维护4标签) = "" Or BigConfig_Maintain.ConfigList(60).ModValue = 0 Then
                LblC_1204.Text = WHStr(3)
            Else
                LblC_1204.Text = Monitor_string.维护4标签
            End If
            If Trim(Monitor_string.维护5标签) = "" Or BigConfig_Maintain.ConfigList(80).ModValue = 0 Then
                LblC_1205.Text = WHStr(4)
            Else
                LblC_1205.Text = Monitor_string.维护5标签
            End If
            If Trim(Monitor_string.维护6标签) = "" Or BigConfig_Maintain.ConfigList(100).ModValue = 0 Then
                LblC_1206.Text = WHStr(5)
            Else
                LblC_1206.Text = Monitor_string.维护6标签
            End If
            If Trim(Monitor_string.维护7标签) = "" Or BigConfig_Maintain.ConfigList(120).ModValue = 0 Then
                LblC_1207.Text = WHStr(6)
            Else
                LblC_1207.Text = Monitor_string.维护7标签
            End If
            If Trim(Monitor_string.维护8标签) = "" Or BigConfig_Maintain.ConfigList(140).ModValue = 0 Then
                LblC_1208.Text = WHStr(7)
            Else
                LblC_1208.Text = Monitor_string.维护8标签
            End If
            If Trim(Monitor_string.维护9标签) = "" Or BigConfig_Maintain.ConfigList(160).ModValue = 0 Then
                LblC_1209.Text = WHStr(8)
            Else
                LblC_1209.Text = Monitor_string.维护9标签
            End If
            If Trim(Monitor_string.维护10标签) = "" Or BigConfig_Maintain.ConfigList(180).ModValue = 0 Then
                LblC_1210.Text = WHStr(9)
            Else
                LblC_1210.Text = Monitor_string.维护10标签
            End If


            '时钟
            LblV_101.Text = "20" & Format(RealTimeData(73) Mod 100, "00") & "-" & Format(RealTimeData(74) Mod 100, "00") & "-" & Format(RealTimeData(75) Mod 100, "00") & "(" & RealTimeData(76) & ")"
            ' Every date and time field keeps only its last two digits and is padded to two, so 7
            ' becomes "07" and 123 becomes "23". The date above also prefixes "20" and appends
            ' word 76, unpadded, in brackets.
            LblV_102.Text = Format(RealTimeData(77) Mod 100, "00") & ":" & Format(RealTimeData(78) Mod 100, "00") & ":" & Format(RealTimeData(79) Mod 100, "00")

            ' These hold the shutdown, warning and indication lists, and each one is created new
            ' on every tick.
            Dim shutdownAlarms(0 To 95) As String
            ' Slots past each count stay Nothing, and the 20-entry comparisons below read those
            ' slots as well.
            Dim warningAlarms(0 To 95) As String
            Dim indications(0 To 63) As String
            ' This runs on every tick, before the language tables below are read.
            InitUserCustomStringInArray()
            ' i and n are reused by every alarm loop, and i keeps its value from one loop to the
            ' next, which the BitData(25) warning loop relies on.
            Dim i, n As UShort
            ' Byte counts are wide enough. After masking, at most 91 shutdown, 91 warning and 59
            ' indication bits can be set.
            Dim shutdownCount As Byte = 0
            Dim warningCount As Byte = 0
            Dim indicationCount As Byte = 0

            '关机报警
            Dim alarmTexts(0 To 95) As String
            ' The table is copied from the array for the current language, so a language change
            ' shows on the next tick. The 96 texts match six 16-bit words.
            If Language = _Language.中文 Then
                ' Each language copies the whole 96-entry table, so the texts always match the
                ' language selected on this tick.
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = ShutDown_C_real(i)
                Next
            ElseIf Language = _Language.繁体 Then
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = ShutDown_TW_real(i)
                Next
            Else
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = ShutDown_E_real(i)
                Next
            End If
            ' This clears bits 11 to 15 of the sixth shutdown word in the shared BitData array
            ' itself. Only shutdown texts 80 to 90 can come from that word.
            BitData(6) = BitData(6) And &H7FF
            ' Six status words, BitData(1) to BitData(6), give 96 bits. Bit n of word 1 + i
            ' selects text i * 16 + n; for example, BitData(3) bit 2 gives entry 34. The list
            ' follows bit order, not the order in which alarms occurred.
            For i = 0 To 5
                For n = 0 To 15
                    If BitDataN(BitData(1 + i), n) = True Then
                        shutdownAlarms(shutdownCount) = alarmTexts(i * 16 + n)
                        shutdownCount += 1
                    End If
                Next
            Next

            If shutdownCount > 0 Then
                ListBox1.Visible = True
                Lbl_Alarm1.Visible = True
                ' The header shows the AlarmLbl(0) text followed by the count, so three shutdown
                ' alarms add "(3)".
                Lbl_Alarm1.Text = AlarmLbl(0) & "(" & shutdownCount & ")"
                ' Swapping the two colours on each tick makes the header blink at the timer
                ' interval while any shutdown alarm is present.
                If Lbl_Alarm1.BackColor = Color.Red Then
                    Lbl_Alarm1.BackColor = Color.White
                    Lbl_Alarm1.ForeColor = Color.Red
                Else
                    Lbl_Alarm1.BackColor = Color.Red
                    Lbl_Alarm1.ForeColor = Color.White
                End If
                ' Only the first 20 entries are compared with the stored copy. The list is cleared
                ' and refilled only when one of them differs, not on every tick. shutdownAlarms is a
                ' new array each tick, so keeping its reference keeps this tick's list.
                For n = 0 To 19
                    ' Alarms1Str must hold at least 20 entries before the first shutdown tick,
                    ' because all 20 are indexed; after the first refill it is a 96-entry array.
                    ' The same holds for Alarms4Str and Alarms5Str below.
                    If Alarms1Str(n) <> shutdownAlarms(n) Then
                        ListBox1.Items.Clear()
                        Alarms1Str = shutdownAlarms
                        ' On a difference, the whole list is rebuilt from entries 0 to count - 1
                        ' and the loop stops. Ticks with no difference leave the items, and so the
                        ' selection, untouched.
                        For i = 1 To shutdownCount
                            ListBox1.Items.Add(shutdownAlarms(i - 1))
                        Next
                        Exit For
                    End If
                Next

            Else
                ' Hiding the list does not clear its items or Alarms1Str. If the same alarms
                ' return, the first 20 entries match and the old items show again without a
                ' refill.
                ListBox1.Visible = False
                Lbl_Alarm1.Visible = False
            End If

            '警告报警
            alarmTexts = New String(0 To 95) {}
            ' A fresh 96-entry array replaces the shutdown texts, and the same language choice is
            ' repeated for the warning table.
            If Language = _Language.中文 Then
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = Warn_C_real(i)
                Next
            ElseIf Language = _Language.繁体 Then
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = Warn_TW_real(i)
                Next
            Else
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = Warn_E_real(i)
                Next
            End If
            ' Warnings come from BitData(20) to BitData(24), which give texts 0 to 79, and then
            ' from the low 11 bits of BitData(25).
            For i = 0 To 4
                For n = 0 To 15
                    ' Bit n of BitData(20 + i) selects text i * 16 + n. For example, BitData(22)
                    ' bit 4 gives entry 36.
                    If BitDataN(BitData(20 + i), n) = True Then
                        warningAlarms(warningCount) = alarmTexts(i * 16 + n)
                        warningCount += 1
                    End If
                Next
            Next
            ' Bits 11 to 15 of BitData(25) are skipped by the loop bound alone. Unlike the
            ' shutdown and indication words, the shared word itself is therefore not changed.
            For n = 0 To 10
                If BitDataN(BitData(25), n) = True Then
                    ' After the loop above, i is 5, so bit n of BitData(25) selects warning text
                    ' 80 + n. Bits 0 to 10 give entries 80 to 90.
                    warningAlarms(warningCount) = alarmTexts(i * 16 + n)
                    warningCount += 1
                End If
            Next

            If warningCount > 0 Then
                ListBox4.Visible = True
                Lbl_Alarm4.Visible = True
                ' Warnings use AlarmLbl(3) and indications below use AlarmLbl(4). This method does
                ' not use entries 1 and 2.
                Lbl_Alarm4.Text = AlarmLbl(3) & "(" & warningCount & ")"
                ' The warning header blinks between yellow and white. Unlike the other two
                ' headers, only its background changes.
                If Lbl_Alarm4.BackColor = Color.Yellow Then
                    Lbl_Alarm4.BackColor = Color.White
                Else
                    Lbl_Alarm4.BackColor = Color.Yellow
                End If

                For n = 0 To 19

                    ' The rule is the same as for the shutdown list: only the first 20 entries are
                    ' compared, and Alarms4Str then holds this tick's array.
                    If Alarms4Str(n) <> warningAlarms(n) Then
                        ListBox4.Items.Clear()
                        Alarms4Str = warningAlarms
                        For i = 1 To warningCount
                            ListBox4.Items.Add(warningAlarms(i - 1))
                        Next
                        Exit For
                    End If
                Next

            Else
                ListBox4.Visible = False
                Lbl_Alarm4.Visible = False
            End If

            '自定义导入
            alarmTexts = New String(0 To 63) {}
            ' The indication table has 64 entries, four words of 16 bits, and is copied for the
            ' current language the same way.
            If Language = _Language.中文 Then
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = Indicate_C_real(i)
                Next
            ElseIf Language = _Language.繁体 Then
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = Indicate_TW_real(i)
                Next
            Else
                For i = 0 To UBound(alarmTexts)
                    alarmTexts(i) = Indicate_E_real(i)
                Next
            End If
            ' The fourth indication word is masked the same way: only bits 0 to 10 of BitData(34),
            ' texts 48 to 58, can be listed.
            BitData(34) = BitData(34) And &H7FF
            ' Indications come from BitData(31) to BitData(34), 64 texts in all, with bit n of
            ' word 31 + i giving text i × 16 + n.
            For i = 0 To 3
                For n = 0 To 15
                    If BitDataN(BitData(31 + i), n) = True Then
                        ' After the mask on BitData(34), at most 59 bits can be set, so the count
                        ' stays inside the 64-slot array.
                        indications(indicationCount) = alarmTexts(i * 16 + n)
                        indicationCount += 1
                    End If
                Next
            Next

            If indicationCount > 0 Then
                ListBox5.Visible = True
                Lbl_Alarm5.Visible = True
                Lbl_Alarm5.Text = AlarmLbl(4) & "(" & indicationCount & ")"
                ' The indication header blinks between lime green and white and swaps its text
                ' colour, the same way as the shutdown header.
                If Lbl_Alarm5.BackColor = Color.LimeGreen Then
                    Lbl_Alarm5.BackColor = Color.White
                    Lbl_Alarm5.ForeColor = Color.LimeGreen
                Else
                    Lbl_Alarm5.BackColor = Color.LimeGreen
                    Lbl_Alarm5.ForeColor = Color.White
                End If
                For n = 0 To 19
                    If Alarms5Str(n) <> indications(n) Then
                        ListBox5.Items.Clear()
                        Alarms5Str = indications
                        For i = 1 To indicationCount
                            ListBox5.Items.Add(indications(i - 1))
                        Next
                        Exit For
                    End If
                Next
            Else
                ' As with the other lists, hiding keeps the items and Alarms5Str. The next set of
                ' indications causes a refill only if its first 20 entries differ.
                ListBox5.Visible = False
                Lbl_Alarm5.Visible = False
            End If

        Catch ex As Exception
        Finally
            ' This runs after Exit Sub and after the empty Catch as well, so a refresh that fails
            ' or is cut short is tried again on the next tick and the screen keeps updating.
            Timer1.Enabled = True
        End Try


    End Sub

End Class
