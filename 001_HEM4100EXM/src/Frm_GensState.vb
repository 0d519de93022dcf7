' Shows a live status panel for one monitored module, redrawn on each Timer1 tick from the shared
' BitData flag words and RealTimeData values, and sends remote commands by setting
' ComCmd.RemoteControl. Timer1_Tick either blanks the view through InitView while a communication
' error flag is set, or fills the LEDs, sensor readings, input/output states, run times, bypass
' status, module clock and two alarm lists. Frm_GensState_Load runs Linguister first and then
' saves the translated captions into InputStr, OutputStr and AlarmLbl; InitView and the alarm
' headers reuse those saved captions. Text is chosen by the global Language setting, with _C, _TW
' and _E tables for Simplified Chinese, Traditional Chinese and English.
Imports NorleNix.Common

Public Class Frm_GensState
    ''' <summary>
    ''' Unit text appended to the back-pressure reading. It keeps its last value when
    ''' ConfigList(17).ModValue is outside 0 to 2, so it stays empty until one of those values has
    ''' been seen.
    ''' </summary>
    Public PressUnit As String = ""
    Public Alarms1Str() As String = New String(20) {}
    Public Alarms2Str() As String = New String(20) {}
    Public Alarms3Str() As String = New String(20) {}
    Public Alarms4Str() As String = New String(20) {}
    Public Alarms5Str() As String = New String(20) {}
    Private ConfigSensorStr(5) As String
    ''' <summary>
    ''' Input captions as set by Linguister, saved at Load so that InitView can put them back after
    ''' the tick has replaced them with configured descriptions.
    ''' </summary>
    Private InputStr(5) As String
    Private OutputStr(7) As String
    ''' <summary>
    ''' Alarm header captions saved at Load. Only slots 0 and 3 are filled, and the tick adds the
    ''' item count to them.
    ''' </summary>
    Private AlarmLbl(4) As String

    ''' <summary>
    ''' Written only by ReadConfigSensor, and only when the sensor type value is 4.
    ''' </summary>
    Dim FlexibleFlowUnit As String 'FLEXIBLE SENSOR UNIT
    Dim FlowUnit As UInt16
    Private Capacity As Integer

    ''' <summary>
    ''' Refreshes the whole view once per tick. The timer is stopped on entry and restarted in
    ''' Finally, which also runs after each Exit Sub and after a caught exception, so a slow refresh
    ''' never overlaps the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ' Monitor reads are switched off while ComCmd.WConfig is set and switched back on for
        ' every other tick.
        If ComCmd.WConfig Then ComCmd.ReadMonitorData = False Else ComCmd.ReadMonitorData = True

        Try
            ' While either error flag is set, the view shows placeholders and Panel2 is disabled,
            ' so its command controls cannot be used.
            If ComData_Err Or Com_Err Then
                InitView()
                Panel2.Enabled = False

                Exit Sub
            Else
                Panel2.Enabled = True

                '**************************************************************
                '             RefreshEninge
                '**************************************************************

                '////////////EngineManual///////
                PictureBox_LED_Manual.Image = IIf(BitDataN(BitData(0), 10), My.Resources.Led_Q_red, _
                                                   My.Resources.Led_Q_gray)
                '////////////EngineAuto///////
                PictureBox_LED_Auto.Image = IIf(BitDataN(BitData(0), 9), My.Resources.Led_Q_red, _
                                                    My.Resources.Led_Q_gray)
                '////////////////////////////////////////////////////
                PictureBox_LED_Close.Image = IIf(BitDataN(BitData(17), 7), My.Resources.Led_Q_red, _
                                                    My.Resources.Led_Q_gray)
                '////////////////////////////////////////////////////
                PictureBox_LED_Open.Image = IIf(BitDataN(BitData(17), 6), My.Resources.Led_Q_red, _
                                                    My.Resources.Led_Q_gray)

                ' Called before the labels below read RealTimeData.
                Get_Monitor_string()


                ' Label2 and Label4 show the lower index before the slash, while Label7 through
                ' Label12 show the higher index first.
                Label2.Text = RealTimeData(6) & "/" & RealTimeData(8)
                Label4.Text = RealTimeData(7) & "/" & RealTimeData(9)

                Label7.Text = RealTimeData(11) & "/" & RealTimeData(10)
                Label8.Text = RealTimeData(13) & "/" & RealTimeData(12)
                Label11.Text = RealTimeData(15) & "/" & RealTimeData(14)
                Label12.Text = RealTimeData(17) & "/" & RealTimeData(16)

                ' The two reserved raw values are shown as "++++" and "####" rather than as
                ' numbers. The same test is used for every reading on this form.
                If RealTimeData(5) = &H7FFF Then
                    LblV_11.Text = "++++"
                ElseIf RealTimeData(5) = &H7FFE Then
                    LblV_11.Text = "####"
                Else
                    Select Case BigConfig_Bypass.ConfigList(17).ModValue
                        Case 0
                            PressUnit = "kPa"
                        Case 1
                            PressUnit = "bar"
                        Case 2
                            PressUnit = "psi"
                    End Select

                    ' The raw value is printed as it is with the configured unit appended, with no
                    ' conversion. For example, 250 with ModValue 1 shows "250bar".
                    LblV_11.Text = Format(RealTimeData(5), "0") & PressUnit

                End If
                If RealTimeData(3) = &H7FFF Then
                    LblV_12.Text = "++++"
                ElseIf RealTimeData(3) = &H7FFE Then
                    LblV_12.Text = "####"
                Else
                    ' ConfigList(16).ModValue 1 selects Fahrenheit, and any other value selects
                    ' Celsius, whose unit string carries a trailing space.
                    LblV_12.Text = Cint16(RealTimeData(3)) & IIf(BigConfig_Bypass.ConfigList(16).ModValue = 1, "℉", "℃ ")
                End If
                If RealTimeData(4) = &H7FFF Then
                    LblV_13.Text = "++++"
                ElseIf RealTimeData(4) = &H7FFE Then
                    LblV_13.Text = "####"
                Else
                    LblV_13.Text = Cint16(RealTimeData(4)) & IIf(BigConfig_Bypass.ConfigList(16).ModValue = 1, "℉", "℃ ")
                End If

                '**************************************************************
                ' "Digital Input configuration1"
                '**************************************************************
                LblC_41.Text = GetInputString(Config_Input.开关量输入口1设置, "", 1)
                ' Each label gets its slot number followed by the configured input description,
                ' which is built by GetInputString.
                LblC_42.Text = GetInputString(Config_Input.开关量输入口2设置, "", 2)
                LblC_43.Text = GetInputString(Config_Input.开关量输入口3设置, "", 3)
                LblC_44.Text = GetInputString(Config_Input.开关量输入口4设置, "", 4)
                LblC_45.Text = GetInputString(Config_Input.开关量输入口5设置, "", 5)


                ' The last argument selects which input in BitData(15) drives each picture box,
                ' numbered 1 to 5.
                DigitalDisplayN(Pic_Input1, BitData(15), 1)
                DigitalDisplayN(Pic_Input2, BitData(15), 2)
                DigitalDisplayN(Pic_Input3, BitData(15), 3)
                DigitalDisplayN(Pic_Input4, BitData(15), 4)
                DigitalDisplayN(Pic_Input5, BitData(15), 5)

                '**************************************************************
                ' "DigitalOutputconfiguration1"
                '**************************************************************
                LblC_81.Text = GetOutputString(Config_Output.开关量输出口1设置, 1)
                LblC_82.Text = GetOutputString(Config_Output.开关量输出口2设置, 2)
                LblC_83.Text = GetOutputString(Config_Output.开关量输出口3设置, 3)

                ' Outputs 1 to 3 take positions 2 to 4 of BitData(16), and the fourth and fifth
                ' picture boxes take positions 0 and 1.
                LedDisplayN1(Pic_Output1, BitData(16), 2)
                LedDisplayN1(Pic_Output2, BitData(16), 3)
                LedDisplayN1(Pic_Output3, BitData(16), 4)
                LedDisplayN1(Pic_Output4, BitData(16), 0)
                LedDisplayN1(Pic_Output5, BitData(16), 1)


                ' The colons are copied literally by the numeric format. For example, hours 123,
                ' minutes 5 and seconds 7 show as "123:05:07".
                LblV_51.Text = Format(RealTimeData(44), "######0:") & Format(RealTimeData(45), "00:") & Format(RealTimeData(46), "00")
                LblV_52.Text = Format(RealTimeData(47), "######0:") & Format(RealTimeData(48), "00:") & Format(RealTimeData(49), "00")

                PictureBox1.Image = IIf(BitDataN(BitData(17), 4), My.Resources.LED亮, My.Resources.Green_Ulight)

                ' The delay is shown only when RealTimeData(37) is 1 or 2. For example, 2 with
                ' RealTimeData(38) = 15 gives "15s".
                If (RealTimeData(37) = 1) Or (RealTimeData(37) = 2) Then LblV_114.Text = RealTimeData(38) & "s" Else LblV_114.Text = "- - -"

                ' Simplified Chinese selects the _C tables, Traditional Chinese the _TW tables and
                ' any other language the _E tables. Every language lookup on this form follows this
                ' rule.
                If Language = _Language.中文 Then
                    BypassStatus = BypassStatus_C
                ElseIf Language = _Language.繁体 Then
                    BypassStatus = BypassStatus_TW
                Else
                    BypassStatus = BypassStatus_E
                End If

                ' RealTimeData(37) indexes the status table directly. If it falls outside the
                ' table, the exception is caught, the tick ends silently, and the labels below
                ' keep their previous text.
                LblV_113.Text = BypassStatus(RealTimeData(37))

                ' Each clock field is reduced Mod 100 and zero-padded, and the century is fixed at
                ' "20". For example, 24, 3 and 5 give "2024-03-05", followed by RealTimeData(67)
                ' in parentheses without any formatting.
                LblV_101.Text = "20" & Format(RealTimeData(64) Mod 100, "00") & "-" & _
                    Format(RealTimeData(65) Mod 100, "00") & "-" & _
                    Format(RealTimeData(66) Mod 100, "00") & "(" & _
                    RealTimeData(67) & ")"
                LblV_102.Text = Format(RealTimeData(68) Mod 100, "00") & ":" & _
                    Format(RealTimeData(69) Mod 100, "00") & ":" & _
                    Format(RealTimeData(70) Mod 100, "00")

                '***************************************************
                Dim MonitorAlarmList As List(Of String) = New List(Of String)

                If BitDataN(BitData(1), 1) Then MonitorAlarmList.Add(GetStr(UseStr.背压压力高报警))

                ' The ListBox is refilled only when the count differs or an entry is missing, so
                ' an unchanged alarm set is not cleared on every tick.
                If (MonitorAlarmList.Count <> ListBox1.Items.Count) Then
                    ListBox1.Items.Clear()
                    ListBox1.Items.AddRange(MonitorAlarmList.ToArray)
                Else
                    For Each Str As String In MonitorAlarmList
                        If Not ListBox1.Items.Contains(Str) Then
                            ListBox1.Items.Clear()
                            ListBox1.Items.AddRange(MonitorAlarmList.ToArray)
                            Exit For
                        End If
                    Next
                End If
                If ListBox1.Items.Count > 0 Then
                    ListBox1.Visible = True
                    Lbl_Alarm1.Visible = True
                    Lbl_Alarm1.Text = AlarmLbl(0) & "(" & ListBox1.Items.Count & ")"
                    ' The header colors swap on each tick, so while alarms exist the header blinks
                    ' at the timer interval.
                    If (Lbl_Alarm1.BackColor = Color.Red) Then
                        Lbl_Alarm1.BackColor = Color.White
                        Lbl_Alarm1.ForeColor = Color.Red
                    Else
                        Lbl_Alarm1.BackColor = Color.Red
                        Lbl_Alarm1.ForeColor = Color.White
                    End If
                Else
                    ListBox1.Visible = False
                    Lbl_Alarm1.Visible = False
                End If
                MonitorAlarmList.Clear()
                ' Six flag positions in BitData(8) and BitData(9) each add one open-circuit
                ' warning, in a fixed order.
                If BitDataN(BitData(8), 8) Then MonitorAlarmList.Add(GetStr(UseStr.传感器1开路))
                If BitDataN(BitData(8), 12) Then MonitorAlarmList.Add(GetStr(UseStr.传感器2开路))
                If BitDataN(BitData(9), 0) Then MonitorAlarmList.Add(GetStr(UseStr.传感器3开路))
                If BitDataN(BitData(9), 4) Then MonitorAlarmList.Add(GetStr(UseStr.传感器4开路))
                If BitDataN(BitData(9), 8) Then MonitorAlarmList.Add(GetStr(UseStr.K型传感器1开路))
                If BitDataN(BitData(9), 12) Then MonitorAlarmList.Add(GetStr(UseStr.K型传感器2开路))
                If (MonitorAlarmList.Count <> ListBox4.Items.Count) Then
                    ListBox4.Items.Clear()
                    ListBox4.Items.AddRange(MonitorAlarmList.ToArray)
                Else
                    For Each Str As String In MonitorAlarmList
                        If Not ListBox4.Items.Contains(Str) Then
                            ListBox4.Items.Clear()
                            ListBox4.Items.AddRange(MonitorAlarmList.ToArray)
                            Exit For
                        End If
                    Next
                End If
                If ListBox4.Items.Count > 0 Then
                    ListBox4.Visible = True
                    Lbl_Alarm4.Visible = True
                    Lbl_Alarm4.Text = AlarmLbl(3) & "(" & ListBox4.Items.Count & ")"
                    ' Only the background toggles here, between yellow and white, so the warning
                    ' header blinks without changing its text color.
                    If (Lbl_Alarm4.BackColor = Color.Yellow) Then
                        Lbl_Alarm4.BackColor = Color.White
                    Else
                        Lbl_Alarm4.BackColor = Color.Yellow
                    End If
                Else
                    ListBox4.Visible = False
                    Lbl_Alarm4.Visible = False
                End If
            End If
            Exit Sub
        Catch ex As Exception
            Exit Sub
        Finally
            Timer1.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the configured function of one input in the language table, drops the first three
    ''' characters of the entry, and puts the slot number and two spaces in front. For example, an
    ''' entry of 10 characters keeps characters 4 to 10. An entry shorter than three characters
    ''' makes the Mid length negative, and Mid then throws.
    ''' </summary>
    Private Function GetInputString(ByVal Index As Mod_Enum_HEM4100EX.Config_Input, ByVal MonitorStr As String, ByVal ID As Byte) As String
        Dim Value As String

        If Language = _Language.中文 Then
            Value = Input_C(BigConfig_Input.ConfigList(Index).ModValue)
        ElseIf Language = _Language.繁体 Then
            Value = Input_TW(BigConfig_Input.ConfigList(Index).ModValue)
        Else
            Value = Input_E(BigConfig_Input.ConfigList(Index).ModValue)
        End If
        Value = ID & "  " & Mid(Value, 4, Value.Length - 3)

        ' Every caller passes an empty MonitorStr, so the table text is returned in both branches.
        If BigConfig_Input.ConfigList(Index).ModValue = 0 Then
            Return IIf(Trim(MonitorStr) = "", Value, ID & "  " & MonitorStr)
        Else
            Return Value
        End If
    End Function
    ''' <summary>
    ''' Builds the text the same way as GetInputString, but with a single space after the slot
    ''' number and no monitor text branch.
    ''' </summary>
    Private Function GetOutputString(ByVal Index As Mod_Enum_HEM4100EX.Config_Output, ByVal ID As Byte) As String
        Dim Value As String

        If Language = _Language.中文 Then
            Value = Output_C(BigConfig_Output.ConfigList(Index).ModValue)
        ElseIf Language = _Language.繁体 Then
            Value = Output_TW(BigConfig_Output.ConfigList(Index).ModValue)
        Else
            Value = Output_E(BigConfig_Output.ConfigList(Index).ModValue)
        End If
        Value = ID & " " & Mid(Value, 4, Value.Length - 3)


        Return Value
    End Function
    ''' <summary>
    ''' Shows both remote buttons only when the output's configured value is 24, and hides them for
    ''' any other value.
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As Mod_Enum_HEM4100EX.Config_Output, ByVal btn1 As Button, ByVal btn2 As Button)
        If BigConfig_Output.ConfigList(Index).ModValue = 24 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Disables both labels and shows "- - -" when either the sensor type or the curve type is 0.
    ''' Otherwise it formats the reading by sensor type. Types 3 and 4, and any other value, leave
    ''' LblV.Text as it was.
    ''' </summary>
    Private Sub ReadConfigSensor(ByVal SensorType As Config_Sensor, ByVal CurveType As Config_Sensor, ByVal CurveUnit As Config_Sensor, ByVal SensorValue As JianKong, ByVal LblC As Label, ByVal LblV As Label, Optional ByVal FuelFlag As Boolean = False)
        If (BigConfig_Sensor.ConfigList(SensorType).ModValue = 0) Or (BigConfig_Sensor.ConfigList(CurveType).ModValue = 0) Then
            LblC.Enabled = False
            LblV.Enabled = False
            LblV.Text = "- - -"
            Exit Sub
        End If

        ' The flow unit follows CurveUnit only for sensor type 4: 0 gives m³/h and 1 gives L/s.
        ' Any other combination keeps the previous unit.
        If (BigConfig_Sensor.ConfigList(SensorType).ModValue = 4) And (BigConfig_Sensor.ConfigList(CurveUnit).ModValue = 0) Then
            FlexibleFlowUnit = "m³/h"
        ElseIf (BigConfig_Sensor.ConfigList(SensorType).ModValue = 4) And (BigConfig_Sensor.ConfigList(CurveUnit).ModValue = 1) Then
            FlexibleFlowUnit = "L/s"
        End If
        LblC.Enabled = True
        LblV.Enabled = True

        Select Case BigConfig_Sensor.ConfigList(SensorType).ModValue
            Case 1
                If RealTimeData(SensorValue) = &H7FFF Then
                    LblV.Text = "++++°C,++++°F"
                ElseIf RealTimeData(SensorValue) = &H7FFE Then
                    LblV.Text = "####°C,####°F"
                Else
                    ' Fahrenheit is computed as 32 + °C × 1.8 and formatted without decimals. For
                    ' example, 25 gives "25°C,77°F".
                    LblV.Text = Cint16(RealTimeData(SensorValue)) & "°C," & Format(32.0 + (Cint16(RealTimeData(SensorValue)) * 1.8), "###") & "°F"
                End If
            Case 2
                If RealTimeData(SensorValue) = &H7FFF Then
                    LblV.Text = "++++kPa,++++bar,++++psi"
                ElseIf RealTimeData(SensorValue) = &H7FFE Then
                    LblV.Text = "####kPa,####bar,####psi"
                Else
                    ' Bar is computed as kPa / 100 and psi as kPa × 0.145. For example, 250 gives
                    ' "250kPa,2.50bar,36.25psi".
                    LblV.Text = RealTimeData(SensorValue) & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") & _
                        "bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "psi"
                End If
            Case 3
        End Select

    End Sub
    ''' <summary>
    ''' Puts every indicator into its idle image and every value label into a placeholder. It then
    ''' restores the input and output captions saved at Load and hides both alarm lists and their
    ''' headers.
    ''' </summary>
    Private Sub InitView()
        '//////////////////////////////////////////////
        PictureBox_LED_Manual.Image = My.Resources.Led_Q_gray
        PictureBox_LED_Auto.Image = My.Resources.Led_Q_gray
        PictureBox_LED_Close.Image = My.Resources.Led_Q_gray
        PictureBox_LED_Open.Image = My.Resources.Led_Q_gray

        PictureBox1.Image = My.Resources.Green_Ulight

        LblV_114.Text = "- - -"
        LblV_113.Text = "- - -"

        Label2.Text = "- - -"
        Label4.Text = "- - -"

        Label7.Text = "- - -"
        Label8.Text = "- - -"
        Label11.Text = "- - -"
        Label12.Text = "- - -"

        ' Each child control is cast to Label, so these group boxes must hold only labels; any
        ' other child makes the loop throw. Only labels whose names start with "LblV" are cleared,
        ' and the captions are left alone.
        For Each ctlLbl As Label In GroupBox1.Controls
            If ctlLbl.Name.StartsWith("LblV") Then ctlLbl.Text = "- - -"
        Next

        For Each ctlLbl As Label In GroupBox5.Controls
            If ctlLbl.Name.StartsWith("LblV") Then ctlLbl.Text = "- - -"
        Next
        For Each ctlLbl As Label In GroupBox11.Controls
            If ctlLbl.Name.StartsWith("LblV") Then ctlLbl.Text = "- - -"
        Next

        LblV_101.Text = "XX-XX-XX"
        LblV_102.Text = "XX:XX:XX"

        ' The same rule applies here: every child of the input and output panels must be a
        ' PictureBox.
        For Each obj As PictureBox In Panel_Input.Controls
            obj.Image = My.Resources.开关_断

        Next
        For Each obj As PictureBox In Panel_Output.Controls
            obj.Image = My.Resources.Green_Ulight

        Next

        LblC_41.Text = InputStr(0)
        LblC_42.Text = InputStr(1)
        LblC_43.Text = InputStr(2)
        LblC_44.Text = InputStr(3)
        LblC_45.Text = InputStr(4)

        LblC_81.Text = OutputStr(0)
        LblC_82.Text = OutputStr(1)
        LblC_83.Text = OutputStr(2)


        ListBox1.Visible = False
        ListBox4.Visible = False

        Lbl_Alarm1.Visible = False
        Lbl_Alarm4.Visible = False

    End Sub

    ''' <summary>
    ''' Linguister must run before the captions are saved below, so that InputStr, OutputStr and
    ''' AlarmLbl keep the text in the chosen language.
    ''' </summary>
    Private Sub Frm_GensState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Enabled = True
        ReadModdataCount = -1

        Linguister()

        ' Each command picture box is moved into its frame picture box, so the location (3, 2) is
        ' measured from that frame's corner.
        PictureBoxManual.Controls.Add(PictureBox_Manual)
        PictureBoxBypassOpen.Controls.Add(PictureBox_Load)
        PictureBoxReset.Controls.Add(PictureBox_Reset)
        PictureBoxAuto.Controls.Add(PictureBox_Auto)
        PictureBoxBypassClose.Controls.Add(PictureBox_Unload)

        PictureBox_Manual.Location = New Point(3, 2)
        PictureBox_Load.Location = New Point(3, 2)
        PictureBox_Reset.Location = New Point(3, 2)
        PictureBox_Auto.Location = New Point(3, 2)
        PictureBox_Unload.Location = New Point(3, 2)

        InputStr(0) = LblC_41.Text
        InputStr(1) = LblC_42.Text
        InputStr(2) = LblC_43.Text
        InputStr(3) = LblC_44.Text
        InputStr(4) = LblC_45.Text

        LblC_41.Width = 200
        LblC_42.Width = 200
        LblC_43.Width = 200
        LblC_44.Width = 200
        LblC_45.Width = 200

        OutputStr(0) = LblC_81.Text
        OutputStr(1) = LblC_82.Text
        OutputStr(2) = LblC_83.Text

        AlarmLbl(0) = Lbl_Alarm1.Text
        AlarmLbl(3) = Lbl_Alarm4.Text
    End Sub
    ''' <summary>
    ''' Handles all six output buttons. RemoteControlFlag is 1 by default, and WorkNum becomes 3
    ''' unless it is already 4.
    ''' </summary>
    Private Sub Btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
          Btn_11.Click, Btn_12.Click, Btn_21.Click, Btn_22.Click, Btn_31.Click, Btn_32.Click
        Dim btn As Button
        Try
            btn = CType(sender, Button)

            RemoteControlFlag = 1
            If WorkNum <> 4 Then WorkNum = 3
            ' Btn_x1 and Btn_x2 of each pair send the same command code. Only RemoteControlFlag
            ' tells them apart (1 for the first, 0 for the second), so it must be set before the
            ' code.
            Select Case btn.Name
                Case Btn_11.Name
                    ComCmd.RemoteControl = 18
                Case Btn_12.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 18

                Case Btn_21.Name
                    ComCmd.RemoteControl = 19

                Case Btn_22.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 19

                Case Btn_31.Name
                    ComCmd.RemoteControl = 20
                Case Btn_32.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 20

            End Select
            Exit Sub
        Catch ex As Exception
            ' A failure in the handler is shown in a message box titled with ModName instead of
            ' being passed on.
            MsgBox(ex.ToString, MsgBoxStyle.Information, ModName)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Only stores the command code for the clicked picture box in ComCmd.RemoteControl, and sends
    ''' no flag with it.
    ''' </summary>
    Private Sub PictureBox_Auto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       PictureBox_Auto.Click, PictureBox_Manual.Click, PictureBox_Reset.Click, _
       PictureBox_Load.Click, PictureBox_Unload.Click
        Dim pic As PictureBox
        pic = CType(sender, PictureBox)

        Select Case pic.Name
            Case PictureBox_Auto.Name
                ComCmd.RemoteControl = 4
            Case PictureBox_Manual.Name
                ComCmd.RemoteControl = 5
            Case PictureBox_Reset.Name
                ComCmd.RemoteControl = 13
            Case PictureBox_Load.Name
                ComCmd.RemoteControl = 6
            Case PictureBox_Unload.Name
                ComCmd.RemoteControl = 7

        End Select
    End Sub

    Private Sub PictureBox_Auto_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        PictureBox_Auto.MouseDown, PictureBox_Manual.MouseDown, PictureBox_Reset.MouseDown, _
        PictureBox_Load.MouseDown, PictureBox_Unload.MouseDown
        Dim pic As PictureBox
        pic = CType(sender, PictureBox)
        ' Pressing uses alpha 100, which is darker than the hover shade of alpha 50 in the same
        ' color.
        pic.BackColor = Color.FromArgb(100, 172, 0, 247)
    End Sub
    ''' <summary>
    ''' Chooses one of three tooltip texts with the same language rule used everywhere else on this
    ''' form.
    ''' </summary>
    Private Sub SetTip(ByRef pic As PictureBox, ByVal str_C As String, ByVal str_TW As String, ByVal str_E As String)

        If Language = _Language.中文 Then
            ToolTip1.SetToolTip(pic, str_C)
        ElseIf Language = _Language.繁体 Then
            ToolTip1.SetToolTip(pic, str_TW)
        Else
            ToolTip1.SetToolTip(pic, str_E)
        End If

    End Sub
    ''' <summary>
    ''' Hovering tints the box, shows the hand cursor, and sets a tooltip that matches the command
    ''' of that box.
    ''' </summary>
    Private Sub PictureBox_Auto_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBox_Auto.MouseEnter, PictureBox_Manual.MouseEnter, PictureBox_Reset.MouseEnter, _
        PictureBox_Load.MouseEnter, PictureBox_Unload.MouseEnter
        Dim pic As PictureBox
        pic = CType(sender, PictureBox)
        pic.BackColor = Color.FromArgb(50, 172, 0, 247)
        pic.Cursor = Cursors.Hand

        Select Case pic.Name
            Case PictureBox_Auto.Name
                SetTip(pic, "自动", "自動", "Auto")
            Case PictureBox_Manual.Name
                SetTip(pic, "手动", "手動", "Manual")
            Case PictureBox_Reset.Name
                SetTip(pic, "报警复位", "報警復位", "Alarm Reset")
            Case PictureBox_Unload.Name
                SetTip(pic, "卸载", "卸載", "UnLoad")
            Case PictureBox_Load.Name
                SetTip(pic, "加载", "加载", "OnLoad")
        End Select

    End Sub
    Private Sub PictureBox_Auto_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBox_Auto.MouseLeave, PictureBox_Manual.MouseLeave, PictureBox_Reset.MouseLeave, _
        PictureBox_Load.MouseLeave, PictureBox_Unload.MouseLeave
        Dim pic As PictureBox

        pic = CType(sender, PictureBox)
        pic.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Releasing the button goes back to the hover shade, because the pointer is still over the
    ''' box.
    ''' </summary>
    Private Sub PictureBox_Auto_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       PictureBox_Auto.MouseUp, PictureBox_Manual.MouseUp, PictureBox_Reset.MouseUp, _
       PictureBox_Load.MouseUp, PictureBox_Unload.MouseUp
        Dim pic As PictureBox
        pic = CType(sender, PictureBox)
        pic.BackColor = Color.FromArgb(50, 172, 0, 247)
    End Sub

    ''' <summary>
    ''' Centers Panel1 horizontally when the form is wider than the panel. The Double result is
    ''' rounded when it is stored in Left, so 1000 and 801 give 99.5, which rounds to 100. A
    ''' narrower form pins the panel 10 pixels from the left.
    ''' </summary>
    Private Sub Frm_GensState_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Width > Panel1.Width Then
            Panel1.Left = (Me.Width - Panel1.Width) / 2
        Else
            Panel1.Left = 10
        End If
    End Sub

    ''' <summary>
    ''' Sets every fixed caption and button text for the current language and selects the matching
    ''' BypassStatus table. The tick selects that table again on each refresh.
    ''' </summary>
    Private Sub Linguister()
        If Language = _Language.中文 Then
            GroupBox1.Text = "传感器信息"
            LblC_11.Text = "背压压力"
            LblC_12.Text = "入口温度"
            LblC_13.Text = "出口温度"

            GroupBox4.Text = "输入口"
            LblC_41.Text = "输入口 1"
            LblC_42.Text = "输入口 2"
            LblC_43.Text = "输入口 3"
            LblC_44.Text = "输入口 4"
            LblC_45.Text = "输入口 5"

            GroupBox5.Text = "运行"
            LblC_51.Text = "本次运行"
            LblC_52.Text = "累计运行"

            GroupBox8.Text = "输出口"
            LblC_81.Text = "输出口 1"
            LblC_82.Text = "输出口 2"
            LblC_83.Text = "输出口 3"
            LblC_84.Text = "旁通阀开输出"
            LblC_85.Text = "旁通阀关输出"
            Btn_11.Text = "输出"
            Btn_12.Text = "不输"
            Btn_21.Text = "输出"
            Btn_22.Text = "不输"
            Btn_31.Text = "输出"
            Btn_32.Text = "不输"

            GroupBox10.Text = "模块日期和时间"
            LblC_101.Text = "日期"
            LblC_102.Text = "时间"

            GroupBox11.Text = "状态及延时"
            LblC_111.Text = "发动机状态"
            LblC_112.Text = "延时"
            LblC_113.Text = "旁通阀开关状态"
            LblC_114.Text = "延时"

            GroupBox15.Text = "报警"
            Lbl_Alarm1.Text = "报警"

            Lbl_Alarm4.Text = "警  告"
            BypassStatus = BypassStatus_C
        ElseIf Language = _Language.繁体 Then
            GroupBox1.Text = "感測器資訊"
            LblC_11.Text = "背壓壓力"
            LblC_12.Text = "入口溫度"
            LblC_13.Text = "出口溫度"

            GroupBox4.Text = "輸入口"
            LblC_41.Text = "輸入口 1"
            LblC_42.Text = "輸入口 2"
            LblC_43.Text = "輸入口 3"
            LblC_44.Text = "輸入口 4"
            LblC_45.Text = "輸入口 5"

            GroupBox5.Text = "運行"
            LblC_51.Text = "本次運行"
            LblC_52.Text = "累計運行"

            GroupBox8.Text = "輸出口"
            LblC_81.Text = "輸出口 1"
            LblC_82.Text = "輸出口 2"
            LblC_83.Text = "輸出口 3"
            LblC_84.Text = "旁通閥開輸出"
            LblC_85.Text = "旁通閥關輸出"

            Btn_11.Text = "輸出"
            Btn_12.Text = "不輸"
            Btn_21.Text = "輸出"
            Btn_22.Text = "不輸"
            Btn_31.Text = "輸出"
            Btn_32.Text = "不輸"

            GroupBox10.Text = "模塊日期和時間"
            LblC_101.Text = "日期"
            LblC_102.Text = "時間"

            GroupBox11.Text = "狀態及延時"
            LblC_111.Text = "發動機狀態"
            LblC_112.Text = "延時"
            LblC_113.Text = "旁通閥開關狀態"
            LblC_114.Text = "延時"

            GroupBox15.Text = "報警"
            Lbl_Alarm1.Text = "報警"

            Lbl_Alarm4.Text = "警  告"
            BypassStatus = BypassStatus_TW
        Else
            GroupBox1.Text = "Sensor"
            LblC_11.Text = "Back Pressure"
            LblC_12.Text = "Inlet Temp."
            LblC_13.Text = "Outlet Temp."

            GroupBox4.Text = "Inputs"
            LblC_41.Text = "Input 1"
            LblC_42.Text = "Input 2"
            LblC_43.Text = "Input 3"
            LblC_44.Text = "Input 4"
            LblC_45.Text = "Input 5"


            GroupBox5.Text = "Run"
            LblC_51.Text = "Running Time"
            LblC_52.Text = "TotalRunningTime"

            GroupBox8.Text = "Outputs"
            LblC_81.Text = "Output 1"
            LblC_82.Text = "Output 2"
            LblC_83.Text = "Output 3"
            LblC_84.Text = "SOLENOID VALVE OPEN"
            LblC_85.Text = "SOLENOID VALVE CLOSE"
            Btn_11.Text = "Y"
            Btn_12.Text = "N"
            Btn_21.Text = "Y"
            Btn_22.Text = "N"
            Btn_31.Text = "Y"
            Btn_32.Text = "N"

            GroupBox10.Text = "Module Date and Time"
            LblC_101.Text = "Date"
            LblC_102.Text = "Time"

            GroupBox11.Text = "Status And Delay"
            LblC_111.Text = "Engine Status"
            LblC_112.Text = "Delay"
            LblC_113.Text = "Bypass Status"
            LblC_114.Text = "Delay"


            GroupBox15.Text = "Alarms"
            Lbl_Alarm1.Text = "Alarms"

            Lbl_Alarm4.Text = "Warn"
            BypassStatus = BypassStatus_E

        End If
    End Sub

    ''' <summary>
    ''' Each value is an index into UseStr_C, UseStr_TW and UseStr_E, so the three arrays must keep
    ''' the same order and hold all seven entries.
    ''' </summary>
    Private Enum UseStr
        背压压力高报警 = 0
        传感器1开路 = 1
        传感器2开路 = 2
        传感器3开路 = 3
        传感器4开路 = 4
        K型传感器1开路 = 5
        K型传感器2开路 = 6
    End Enum
    Dim UseStr_C() As String = {"压力高报警", "传感器1开路", "传感器2开路", "传感器3开路", "传感器4开路", "K型传感器1开路", "K型传感器2开路"}
    Dim UseStr_TW() As String = {"壓力高報警", "感測器1開路", "感測器2開路", "感測器3開路", "感測器4開路", "K型感測器1開路", "K型感測器2開路"}
    Dim UseStr_E() As String = {"High Press.Alarm", "AUX. Sensor1 Open", "AUX. Sensor2 Open", "AUX. Sensor3 Open", "AUX. Sensor4 Open", "Sensor K1 Open", "Sensor K2 Open"}

    ''' <summary>
    ''' Returns the alarm text for one UseStr value in the current language. A value outside 0 to 6
    ''' would be out of range for the arrays.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Language = _Language.中文 Then
            Return UseStr_C(_UseStr)
        ElseIf Language = _Language.繁体 Then
            Return UseStr_TW(_UseStr)
        Else
            Return UseStr_E(_UseStr)
        End If
    End Function
End Class
