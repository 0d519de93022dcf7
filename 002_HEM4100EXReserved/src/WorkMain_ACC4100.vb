' Runs the device's communication as a step machine: each call to Main_BigCycle advances a
' persistent step counter and performs one step, so it only does work when it is called again and
' again. Step 2 polls status bits, real-time values and alarm type into Define_ACC4100 arrays. It
' then picks the next step from command flags in STDLLCOMMON.ComCmd, which are set by other code:
' remote control, configuration read or write, event log, WriteJZData register writes, font flash
' and Unicode string transfers. A step hands off by setting WorkNum one below its target, because
' the next call increments first. Any failure sets WorkNum to 0, so the next call runs the reset
' in step 1.
Imports STDLLCOMMON = NorleNix.Common

''' <summary>
''' Declares no fields of its own, so the steps below pass information to each other only through
''' Define_ACC4100, STDLLCOMMON.ComCmd and the other shared STDLLCOMMON members.
''' </summary>
Module WorkMain_ACC4100

    ''' <summary>
    ''' Worked cycle after a failure: WorkNum 0 becomes 1 and runs the reset. That sets 12, so the
    ''' next call reads strings in case 13. The call after that reaches 14, which falls to Case Else
    ''' and sets 1. The following call is 2, the poll. From the poll, either a command is dispatched
    ''' or WorkNum is set to 1 so polling repeats.
    ''' </summary>
    Public Sub Main_BigCycle()
        ' The increment comes before the override and before the Select, so a case that sets
        ' WorkNum to N is followed by case N + 1 on the next call, not by case N.
        WorkNum = WorkNum + 1

        ' While any WriteJZData is pending, every call goes straight to case 9 in this same call,
        ' ahead of polling and all other commands. Case 9 clears WriteJZData on every exit path,
        ' and that is what ends this override.
        If STDLLCOMMON.ComCmd.WriteJZData > 0 Then
            WorkNum = 9
        End If
        Select Case WorkNum

            ' Reached only when WorkNum was 0, at start or after a step failed. It drops every
            ' pending command, so a failed operation is not retried. It also sets RLCDDisPlay,
            ' RModeConfig and ReadUcode to True so those run on the following passes.
            Case 1
                STDLLCOMMON.ComCmd.RConfig = False
                STDLLCOMMON.ComCmd.WConfig = False
                STDLLCOMMON.ComCmd.RData = 0
                STDLLCOMMON.ComCmd.WriteClearFlash = False
                STDLLCOMMON.ComCmd.WriteChars = False
                STDLLCOMMON.ComCmd.RLCDDisPlay = True
                STDLLCOMMON.ComCmd.RModeConfig = True
                STDLLCOMMON.ComCmd.ReadUcode = True
                STDLLCOMMON.ComCmd.ClearLabelStrWord = False

                STDLLCOMMON.ComCmd.WriteJZData = 0
                STDLLCOMMON.ComCmd.RemoteControl = 0
                STDLLCOMMON.ComCmd.ReadEventLog = False
                STDLLCOMMON.ComCmd.ClrEventLog = False
                STDLLCOMMON.ComCmd.WritePicture = False
                STDLLCOMMON.AlarmType = STDLLCOMMON._AlarmType.OtherAlarm
                STDLLCOMMON.ProgressBar.Visible = False
                STDLLCOMMON.ProgressBar.Value = 0
                If STDLLCOMMON.Com_Err = False Then  ' 写配置后不刷新连接状态
                    STDLLCOMMON.Com_Refresh = True
                End If
                ' 12 sends the next call to case 13, which reads the Unicode tables because
                ' ReadUcode was just set. Case 14 then hits Case Else, and polling starts at case
                ' 2.
                Define_ACC4100.WorkNum = 12
            Case 2
                ' Reads 48 registers from address 0 with code 3. Every ReadWriteData read returns
                ' its words in the shared InData buffer, and the next read overwrites them, so
                ' they are copied into BitData at once.
                If Not (ReadWriteData(STDLLCOMMON.ModAddr, 3, 0, 48, 0)) Then
                    Define_ACC4100.WorkNum = 0
                    Exit Sub
                End If

                Dim i As Integer
                For i = 0 To 47

                    Define_ACC4100.BitData(i) = Define_ACC4100.InData(i)
                Next i

                ' The second read overwrites InData with 127 registers from JianKongAddr; indexes
                ' 0 to 126 are kept in RealTimeData.
                If Not (ReadWriteData(STDLLCOMMON.ModAddr, 3, Mod_Enum_ACC4100.JianKongAddr, 127, 0)) Then
                    Define_ACC4100.WorkNum = 0
                    Exit Sub
                End If

                For i = 0 To 126
                    Define_ACC4100.RealTimeData(i) = Define_ACC4100.InData(i)
                Next i
                ' Element 65 of the real-time block is what SetMonitorName receives on every poll.
                STDLLCOMMON.SetMonitorName(Define_ACC4100.RealTimeData(65))

                ' Bits 1 to 4 of BitData(0) are tested in this order, and the first one set
                ' decides the alarm type. For example, with bits 2 and 3 both set the result is
                ' ShutdownAlarm. With none of the four set it is OtherAlarm.
                If STDLLCOMMON.BitByteN(Define_ACC4100.BitData(0), 1) Then
                    STDLLCOMMON.AlarmType = STDLLCOMMON._AlarmType.WarningAlarm
                ElseIf STDLLCOMMON.BitByteN(Define_ACC4100.BitData(0), 2) Then
                    STDLLCOMMON.AlarmType = STDLLCOMMON._AlarmType.ShutdownAlarm
                ElseIf STDLLCOMMON.BitByteN(Define_ACC4100.BitData(0), 3) Then
                    STDLLCOMMON.AlarmType = STDLLCOMMON._AlarmType.TripAlarm
                ElseIf STDLLCOMMON.BitByteN(Define_ACC4100.BitData(0), 4) Then
                    STDLLCOMMON.AlarmType = STDLLCOMMON._AlarmType.TripAndStopAlarm
                Else
                    STDLLCOMMON.AlarmType = STDLLCOMMON._AlarmType.OtherAlarm
                End If

                ' Only while ReadJZData is True: 25 registers from CompanyJZAddr go into
                ' JZSJData(0..24). A failed read aborts the poll to step 0, like the reads above.
                If (STDLLCOMMON.ComCmd.ReadJZData = True) Then
                    If Not (ReadWriteData(STDLLCOMMON.ModAddr, 3, Mod_Enum_ACC4100.CompanyJZAddr, 25, 0)) Then
                        Define_ACC4100.WorkNum = 0
                        Exit Sub
                    End If

                    For i = 0 To 24

                        Define_ACC4100.JZSJData(i) = Define_ACC4100.InData(i)
                    Next i
                End If
                ' With ReadMonitorData False no dispatch happens and WorkNum stays 2. The next
                ' calls then walk through cases 3 to 13 in order, each acting only if its own flag
                ' is set, before Case Else brings polling back.
                If (STDLLCOMMON.ComCmd.ReadMonitorData = False) Then
                Else

                    ' Countdown that limits the group refresh: when the counter reaches 0 it is
                    ' reset to 15. For example, a counter of 1 becomes 0 and triggers a refresh,
                    ' and the next fourteen monitored passes only count 15 down to 1.
                    Define_ACC4100.ReadModdataCount = Define_ACC4100.ReadModdataCount - 1
                    If (Define_ACC4100.ReadModdataCount <= 0) Then
                        Define_ACC4100.ReadModdataCount = 15
                        STDLLCOMMON.debugPrint("#############################################################################开始读取监控配置", False)

                        ' Each group's ReadModValue must succeed before the next one runs. The
                        ' first failure sends the machine to step 0, and the groups after it are
                        ' not refreshed in that pass.
                        If (Not Define_ACC4100.BigConfig_Engine.ReadModValue()) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If

                        If (Not Define_ACC4100.BigConfig_Module.ReadModValue()) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If

                        If (Not Define_ACC4100.BigConfig_Input.ReadModValue()) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If

                        If (Not Define_ACC4100.BigConfig_Output.ReadModValue()) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If


                        If (Not Define_ACC4100.BigConfig_Sensor.ReadModValue()) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If

                        If (Not Define_ACC4100.BigConfig_Maintain.ReadModValue()) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If

                    End If


                    ' Chooses one step in this priority order, writing one less than the target
                    ' case. Example: WConfig and ReadEventLog both set gives 5, so case 6 writes
                    ' the configuration. Then, since WorkNum simply counts up, case 7 reads the
                    ' event log on the following call.
                    If STDLLCOMMON.ComCmd.RModeConfig = True Then
                        Define_ACC4100.WorkNum = 2
                    ElseIf STDLLCOMMON.ComCmd.RemoteControl <> 0 Then
                        Define_ACC4100.WorkNum = 3

                    ElseIf STDLLCOMMON.ComCmd.RConfig Then
                        Define_ACC4100.WorkNum = 4

                    ElseIf STDLLCOMMON.ComCmd.WConfig Then
                        Define_ACC4100.WorkNum = 5

                    ElseIf STDLLCOMMON.ComCmd.ReadEventLog Then
                        Define_ACC4100.WorkNum = 6

                    ElseIf STDLLCOMMON.ComCmd.ClrEventLog Then
                        Define_ACC4100.WorkNum = 7

                    ElseIf STDLLCOMMON.ComCmd.WriteJZData = ULong.MaxValue Then
                        Define_ACC4100.WorkNum = 8
                    ElseIf STDLLCOMMON.ComCmd.WriteClearFlash Then
                        Define_ACC4100.WorkNum = 9
                    ElseIf STDLLCOMMON.ComCmd.WriteChars Then
                        Define_ACC4100.WorkNum = 10
                    ElseIf STDLLCOMMON.ComCmd.WriteLangString Then
                        Define_ACC4100.WorkNum = 11
                    ElseIf STDLLCOMMON.ComCmd.ReadUcode Or STDLLCOMMON.ComCmd.ClearLabelStrWord Then
                        Define_ACC4100.WorkNum = 12

                    Else
                        ' Nothing pending: 1 makes the next call land in case 2 again, skipping
                        ' the reset in case 1.
                        Define_ACC4100.WorkNum = 1
                    End If

                End If
            Case 3
                ' The reset in case 1 sets RModeConfig, so the first dispatch after a reset lands
                ' here. This case only clears the flag, and the counter then walks on through the
                ' later cases.
                If STDLLCOMMON.ComCmd.RModeConfig = True Then
                    STDLLCOMMON.ComCmd.RModeConfig = False

                End If
            Case 4
                ' RemoteControl holds a number starting at 1, with 0 meaning no command. The
                ' address sent is one lower, so a RemoteControl of 3 is sent as 2.
                If STDLLCOMMON.ComCmd.RemoteControl <> 0 Then
                    ' While RemoteControlFlag is 0 the value written is 0. Once a command succeeds
                    ' the flag becomes 1, so later commands write 65280 (hex FF00) unless other
                    ' code resets the flag.
                    If Define_ACC4100.RemoteControlFlag = 0 Then
                        If Not (ReadWriteData(STDLLCOMMON.ModAddr, 5, CUShort(STDLLCOMMON.ComCmd.RemoteControl - 1), 0, 0)) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If
                    Else
                        If Not (ReadWriteData(STDLLCOMMON.ModAddr, 5, CUShort(STDLLCOMMON.ComCmd.RemoteControl - 1), 65280, 0)) Then
                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If
                    End If
                    Define_ACC4100.RemoteControlFlag = 1
                    ' Cleared only after a successful write. On failure the command stays set
                    ' until case 1 clears it on the next call.
                    STDLLCOMMON.ComCmd.RemoteControl = 0
                End If
            Case 5

                ' The gate on ReadUcode holds the read back until case 13 has read the string
                ' tables. RConfig stays set meanwhile, so the dispatcher returns here on a later
                ' poll.
                If ((STDLLCOMMON.ComCmd.RConfig = True) And (STDLLCOMMON.ComCmd.ReadUcode = False)) Then
                    ' Com_Hold leaves RConfig set and returns without touching WorkNum, so the
                    ' counter moves on and the read is tried again after a later dispatch.
                    If STDLLCOMMON.Com_Hold Then
                        Exit Sub
                    End If
                    ' Progress goes 20, 35, 50, 60, 70, 75, 85, 95, 100 as each group is read.
                    ' Every failure branch resets to step 0, clears RConfig, hides the bar and
                    ' shows the read-failure message.
                    STDLLCOMMON.ProgressBar.Value = 20
                    If (Not Define_ACC4100.BigConfig_Timer.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 35
                    If (Not Define_ACC4100.BigConfig_Engine.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    '读取模块参数
                    STDLLCOMMON.ProgressBar.Value = 50
                    If (Not Define_ACC4100.BigConfig_Module.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If
                    '密码
                    RestoreInitPassword()


                    STDLLCOMMON.ProgressBar.Value = 60
                    If (Not Define_ACC4100.BigConfig_Sensor.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If


                    STDLLCOMMON.ProgressBar.Value = 70
                    If (Not Define_ACC4100.BigConfig_Input.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 75
                    If (Not Define_ACC4100.BigConfig_Output.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 85
                    If (Not Define_ACC4100.BigConfig_Maintain.ReadConfig()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.RConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If
                    STDLLCOMMON.ProgressBar.Value = 95
                    ' Get_Config_string(False) runs only once all seven groups have been read.
                    RWWords_ACC4100.Get_Config_string(False)
                    STDLLCOMMON.ProgressBar.Value = 100

                    STDLLCOMMON.ProgressBar.Visible = False
                    STDLLCOMMON.ProgressBar.Value = 0
                    STDLLCOMMON.ComCmd.RConfig = False

                    ' ReadValueFlag is True only while fr is disabled and re-enabled. Case 6 does
                    ' the same toggle with the flag False, so the flag is what tells a refresh
                    ' after a read apart from one before a write.
                    Define_ACC4100.ReadValueFlag = True
                    STDLLCOMMON.fr.Enabled = False
                    STDLLCOMMON.fr.Enabled = True
                    Define_ACC4100.ReadValueFlag = False
                    ' The window title is rebuilt from ModName and the application's
                    ' ProductVersion.
                    STDLLCOMMON.frmMain.Text = STDLLCOMMON.ModName & "  V" & System.Windows.Forms.Application.ProductVersion
                    ' ReadOrNot is set only on this fully successful path.
                    STDLLCOMMON.ReadOrNot = True

                    MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读取配置完成), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))

                End If

            Case 6
                If ((STDLLCOMMON.ComCmd.WConfig = True) And (STDLLCOMMON.ComCmd.ReadUcode = False)) Then
                    ' Only the two results handled below stop the write; any other value from
                    ' ReadModulePassword carries on. A communication failure shows the
                    ' write-failure message and logs with a timestamp. A wrong password stops
                    ' without a message here. Neither result resets WorkNum.
                    Select Case ReadModulePassword()
                        Case Common_ACC4100.ReadPWResult.通讯失败
                            STDLLCOMMON.ComCmd.WConfig = False
                            MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                            STDLLCOMMON.debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "写配置失败", False)
                            Exit Sub
                        Case Common_ACC4100.ReadPWResult.密码错误
                            STDLLCOMMON.ComCmd.WConfig = False
                            STDLLCOMMON.ProgressBar.Visible = False
                            Exit Sub
                        Case Common_ACC4100.ReadPWResult.密码正确
                    End Select


                    ' 写配置
                    Define_ACC4100.ReadValueFlag = False
                    STDLLCOMMON.fr.Enabled = False
                    STDLLCOMMON.fr.Enabled = True
                    ' Returning here keeps WConfig set, so a later dispatch retries. The fr toggle
                    ' above has already run by then.
                    If STDLLCOMMON.Com_Hold Then
                        Exit Sub
                    End If

                    '调用字库函数 写字库

                    If STDLLCOMMON.WriteZKFlag Then
                        ' WriteZKFlag is used once: it is moved into ZK.WriteZiKuFlag and cleared,
                        ' so later passes through here do not arm the font write again.
                        Define_ACC4100.ZK.WriteZiKuFlag = True
                        STDLLCOMMON.WriteZKFlag = False
                    End If
                    RWWords_ACC4100.Set_Config_string_Position()
                    ' A pending font (non-empty ByteNum and WriteZiKuFlag) turns into
                    ' WriteClearFlash and WriteChars, and the method returns with WConfig still
                    ' set. Cases 10, 11 and 12 then clear the flash, write the font and write the
                    ' strings. Case 11 clears WriteZiKuFlag, so the next dispatch back here
                    ' empties ByteNum and writes the configuration. If the font write fails, case
                    ' 1 clears WConfig and the configuration is not written.
                    If Len(Define_ACC4100.ZK.ByteNum) = 0 Or Define_ACC4100.ZK.WriteZiKuFlag = False Then
                        Define_ACC4100.ZK.ByteNum = ""
                    ElseIf Len(Define_ACC4100.ZK.ByteNum) <> 0 And Define_ACC4100.ZK.WriteZiKuFlag = True Then
                        STDLLCOMMON.ComCmd.WriteClearFlash = True
                        STDLLCOMMON.ComCmd.WriteChars = True
                    End If
                    If STDLLCOMMON.ComCmd.WriteChars = True Then
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Visible = True
                    STDLLCOMMON.ProgressBar.Value = 5
                    STDLLCOMMON.BtnCancel.Visible = True

                    '写设置
                    STDLLCOMMON.ProgressBar.Visible = True
                    STDLLCOMMON.ProgressBar.Value = 5

                    ' All seven groups are refreshed with ReadModValue, moving progress from 5 to
                    ' 30, before any WriteConfig runs. A communication failure here therefore
                    ' stops before anything is written.
                    If (Not Define_ACC4100.BigConfig_Timer.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If
                    STDLLCOMMON.ProgressBar.Value = 8
                    If (Not Define_ACC4100.BigConfig_Engine.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 11
                    If (Not Define_ACC4100.BigConfig_Module.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 14
                    If (Not Define_ACC4100.BigConfig_Sensor.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 17
                    If (Not Define_ACC4100.BigConfig_Input.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If
                    STDLLCOMMON.ProgressBar.Value = 20
                    If (Not Define_ACC4100.BigConfig_Output.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    STDLLCOMMON.ProgressBar.Value = 30
                    If (Not Define_ACC4100.BigConfig_Maintain.ReadModValue()) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If


                    ' The first arguments run 30, 40, … 90, starting where the refresh stage left
                    ' the bar, each with 10 as the second argument. Groups are written one by one,
                    ' so a failure in a later group leaves the earlier groups already written.
                    If (Not Define_ACC4100.BigConfig_Timer.WriteConfig(30, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    If (Not Define_ACC4100.BigConfig_Engine.WriteConfig(40, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    If (Not Define_ACC4100.BigConfig_Module.WriteConfig(50, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    If (Not Define_ACC4100.BigConfig_Sensor.WriteConfig(60, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If
                    If (Not Define_ACC4100.BigConfig_Input.WriteConfig(70, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If
                    If (Not Define_ACC4100.BigConfig_Output.WriteConfig(80, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If

                    If (Not Define_ACC4100.BigConfig_Maintain.WriteConfig(90, 10)) Then
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.WConfig = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.BtnCancel.Visible = False
                        '还原初始密码
                        RestoreInitPassword()
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        Exit Sub
                    End If


                    ' Success path: WConfig is cleared and RestoreInitPassword is not called here.
                    STDLLCOMMON.ComCmd.WConfig = False

                    STDLLCOMMON.ProgressBar.Visible = False
                    STDLLCOMMON.BtnCancel.Visible = False
                    MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.模块配置写入完成), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))


                End If




            Case 7

                ' Only a failed ReadEventlog resets the machine to step 0. Both outcomes clear
                ' ReadEventLog and use ModName as the message title.
                If STDLLCOMMON.ComCmd.ReadEventLog Then
                    If ReadEventlog() Then
                        STDLLCOMMON.ProgressBar.Visible = False
                        STDLLCOMMON.ComCmd.ReadEventLog = False
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读历史记录成功), MsgBoxStyle.Information, STDLLCOMMON.ModName)
                    Else
                        Define_ACC4100.WorkNum = 0
                        STDLLCOMMON.ComCmd.ReadEventLog = False
                        STDLLCOMMON.ProgressBar.Visible = False
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.读历史记录失败), MsgBoxStyle.Information, STDLLCOMMON.ModName)
                    End If

                End If

            Case 8
                If STDLLCOMMON.ComCmd.ClrEventLog Then
                    ' Uses the same password gate as the configuration write. A failed ClearEvent
                    ' shows its message but does not reset WorkNum, and ClrEventLog ends up
                    ' cleared on every path.
                    Select Case ReadModulePassword()
                        Case Common_ACC4100.ReadPWResult.通讯失败
                            STDLLCOMMON.ComCmd.ClrEventLog = False
                            MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.清除历史记录失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                            Exit Sub
                        Case Common_ACC4100.ReadPWResult.密码错误
                            STDLLCOMMON.ComCmd.ClrEventLog = False
                            STDLLCOMMON.ProgressBar.Visible = False
                            Exit Sub
                        Case Common_ACC4100.ReadPWResult.密码正确
                    End Select

                    If Not ClearEvent() Then
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.清除历史记录失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                        STDLLCOMMON.ComCmd.ClrEventLog = False

                    Else
                        MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.清除历史记录成功), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))
                    End If
                    STDLLCOMMON.ComCmd.ClrEventLog = False
                End If

            Case 9
                If Not STDLLCOMMON.ComCmd.WriteJZData = 0 Then
                    Dim offset As Integer
                    ' Both stop results clear WriteJZData. Without that, the override at the top
                    ' would send every call back into this case.
                    Select Case ReadModulePassword()
                        Case Common_ACC4100.ReadPWResult.通讯失败
                            STDLLCOMMON.ComCmd.WriteJZData = 0
                            MsgBox(Common_ACC4100.Info(ParaSet_ACC4100.info_Text.写入数据失败), MsgBoxStyle.Information, Common_ACC4100.Info(ParaSet_ACC4100.info_Text.提示))

                            Exit Sub
                        Case Common_ACC4100.ReadPWResult.密码错误
                            STDLLCOMMON.ComCmd.WriteJZData = 0
                            STDLLCOMMON.ProgressBar.Visible = False
                            Exit Sub
                        Case Common_ACC4100.ReadPWResult.密码正确
                    End Select

                    ' Words equal to 65535 are skipped unless JZFFFFEnable is set. Each word goes
                    ' with code 6 to device address 0, not ModAddr, at the low 16 bits of
                    ' WriteJZData plus the offset. Example: WriteJZData &H12345 gives 9029, so
                    ' offset 2 is written at 9031. The sum must stay within 0..65535 for CUShort.
                    For offset = 0 To UBound(Define_ACC4100.JZDataBuf)
                        '数据为：ffff
                        If Define_ACC4100.JZDataBuf(offset) = 65535 And
                            Not Define_ACC4100.JZFFFFEnable Then
                            Continue For
                        End If
                        If Not ReadWriteData(0, 6, CUShort((STDLLCOMMON.ComCmd.WriteJZData And 65535) + offset), CUShort(Define_ACC4100.JZDataBuf(offset)), 0) Then
                            Define_ACC4100.WorkNum = 0
                            STDLLCOMMON.ComCmd.WriteJZData = 0
                            Exit Sub
                        End If
                    Next offset
                    ' JZFFFFEnable is cleared only after a complete pass, so each later write that
                    ' should include 65535 words must set it again.
                    Define_ACC4100.JZFFFFEnable = False
                    STDLLCOMMON.ComCmd.WriteJZData = 0
                End If
            Case 10
                ' Clears the font flash area once per request; cases 11 and 12 wait on this flag
                ' before writing.
                If STDLLCOMMON.ComCmd.WriteClearFlash = True Then

                    RWWords_ACC4100.ClrFlashZK()
                    STDLLCOMMON.ComCmd.WriteClearFlash = False
                End If
            Case 11

                '写字库
                If STDLLCOMMON.ComCmd.WriteChars = True Then
                    ' The font write must not begin while the flash clear requested with it is
                    ' still pending.
                    If STDLLCOMMON.ComCmd.WriteClearFlash Then
                        Exit Sub
                    End If
                    RWWords_ACC4100.WriteFlashZK()
                    ' On failure both font flags are dropped and WorkNum goes to 0, so case 1 also
                    ' clears WriteChars and WConfig. On success WriteUcode runs and
                    ' WriteLangString is set, so case 12 writes the strings on the next call.
                    If (Define_ACC4100.ZK.WriteChineseFail = True) Then
                        Define_ACC4100.ZK.WriteChineseFail = False
                        Define_ACC4100.ZK.WriteZiKuFlag = False
                        Define_ACC4100.WorkNum = 0
                    Else
                        RWWords_ACC4100.WriteUcode()
                        STDLLCOMMON.ComCmd.WriteChars = False
                        STDLLCOMMON.ComCmd.WriteLangString = True
                        Define_ACC4100.ZK.WriteZiKuFlag = False

                    End If


                End If

            Case 12
                ' Strings are written only after both the flash clear and the font write have
                ' finished.
                If STDLLCOMMON.ComCmd.WriteClearFlash = True Then
                    Exit Sub
                End If
                If (STDLLCOMMON.ComCmd.WriteChars = True) Then
                    Exit Sub
                End If

                '写字符串
                If STDLLCOMMON.ComCmd.WriteLangString Then
                    RWWords_ACC4100.WriteFlashString()
                    STDLLCOMMON.ComCmd.WriteLangString = False
                End If

            Case 13
                '读字符串
                If (STDLLCOMMON.ComCmd.ReadUcode = True) Or (STDLLCOMMON.ComCmd.ClearLabelStrWord = True) Then
                    Dim strtmp As String
                    Dim i As Integer, j As Integer, m As Integer, n As Integer

                    ' ReadUcode is cleared before the reads. If a read then fails, case 1 sets
                    ' ReadUcode again, so the table is read again on the next cycle.
                    ' ClearLabelStrWord is cleared whether or not its clearing write was made.
                    STDLLCOMMON.ComCmd.ReadUcode = False
                    If (STDLLCOMMON.ComCmd.ClearLabelStrWord = True) Then
                        STDLLCOMMON.debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "读扩展UCODE  清除用户Unicode计数", False)
                        ' Writes the twelve-character zero string with code 10 and length 6 * 2,
                        ' starting at ChineseUcode_Addr + 2, which is the third of the four counts
                        ' read just below.
                        RWWords_ACC4100.ReadWriteZiKu(0, 10, Define_ACC4100.ZK.ChineseUcode_Addr + 2, 6 * 2, "000000000000")

                    End If
                    STDLLCOMMON.ComCmd.ClearLabelStrWord = False

                    '读总数

                    Dim addr As Byte = STDLLCOMMON.ModAddr
                    ' Reads 2 * 2 = 4 registers. InData(0..3) are the counts for the HZ, OHZ, OASC
                    ' and Label segments, in that order.
                    If Not ReadWriteData(addr, 3, Define_ACC4100.ZK.ChineseUcode_Addr, 2 * 2, 0) Then

                        Define_ACC4100.WorkNum = 0
                        Exit Sub
                    End If
                    '---字符数太多的时候，就不再查询了，直接发送写字库---
                    If Define_ACC4100.InData(0) > 1000 Then

                        ' Only the first count is checked against 1000. Above it, no table is
                        ' read, WStrWordUcodeFlag is set, and the eight ZK strings keep whatever
                        ' they held before.
                        Define_ACC4100.ZK.WStrWordUcodeFlag = True
                    Else
                        Define_ACC4100.ZK.ZK_Num_HZ = Define_ACC4100.InData(0)
                        Define_ACC4100.ZK.ZK_Num_OHZ = Define_ACC4100.InData(1)
                        Define_ACC4100.ZK.ZK_Num_OASC = Define_ACC4100.InData(2)
                        Define_ACC4100.ZK.ZK_Num_Label = Define_ACC4100.InData(3)
                        ' Reads all four segments in one request from ChineseUcode_Addr + 4. For
                        ' example, counts 2, 1, 0, 3 read 6 registers.
                        If Not ReadWriteData(addr, 3, Define_ACC4100.ZK.ChineseUcode_Addr + 4, CUShort(Define_ACC4100.ZK.ZK_Num_HZ + Define_ACC4100.ZK.ZK_Num_OHZ + Define_ACC4100.ZK.ZK_Num_OASC + Define_ACC4100.ZK.ZK_Num_Label), 0) Then

                            Define_ACC4100.WorkNum = 0
                            Exit Sub
                        End If
                        ' All eight strings are emptied first so the loops below rebuild them
                        ' instead of appending to the previous read.
                        Define_ACC4100.ZK.StrWord = ""
                        Define_ACC4100.ZK.StrWordUcode = ""
                        Define_ACC4100.ZK.OtherStrWord = ""
                        Define_ACC4100.ZK.OtherStrWordUcode = ""
                        Define_ACC4100.ZK.OtherStrAsc = ""
                        Define_ACC4100.ZK.OtherStrAscUcode = ""
                        Define_ACC4100.ZK.LabelStrWord = ""
                        Define_ACC4100.ZK.LabelStrWordUcode = ""
                        For i = 0 To Define_ACC4100.ZK.ZK_Num_HZ - 1
                            ' Adding 65536 always gives five hex digits, and Mid keeps the last
                            ' four, zero-padded. Example: 65 becomes 65601 = "10041", then "0041"
                            ' and ChrW gives "A".
                            strtmp = Mid(Hex(Define_ACC4100.InData(i) + 65536), 2, 4)
                            Define_ACC4100.ZK.StrWordUcode = Define_ACC4100.ZK.StrWordUcode + strtmp
                            Define_ACC4100.ZK.StrWord = Define_ACC4100.ZK.StrWord + ChrW(CInt("&h" + strtmp))
                        Next i
                        For j = 0 To Define_ACC4100.ZK.ZK_Num_OHZ - 1
                            ' The segments lie back to back in InData. With counts 2, 1, 0, 3 this
                            ' loop reads InData(2), and the Label loop reads InData(3) to
                            ' InData(5).
                            strtmp = Mid(Hex(Define_ACC4100.InData(j + Define_ACC4100.ZK.ZK_Num_HZ) + 65536), 2, 4)
                            Define_ACC4100.ZK.OtherStrWordUcode = Define_ACC4100.ZK.OtherStrWordUcode + strtmp
                            Define_ACC4100.ZK.OtherStrWord = Define_ACC4100.ZK.OtherStrWord + ChrW(CInt("&h" + strtmp))
                        Next j
                        For m = 0 To Define_ACC4100.ZK.ZK_Num_OASC - 1
                            strtmp = Mid(Hex(Define_ACC4100.InData(m + Define_ACC4100.ZK.ZK_Num_HZ + Define_ACC4100.ZK.ZK_Num_OHZ) + 65536), 2, 4)
                            Define_ACC4100.ZK.OtherStrAscUcode = Define_ACC4100.ZK.OtherStrAscUcode + strtmp
                            Define_ACC4100.ZK.OtherStrAsc = Define_ACC4100.ZK.OtherStrAsc + ChrW(CInt("&h" + strtmp))
                        Next m
                        For n = 0 To Define_ACC4100.ZK.ZK_Num_Label - 1
                            strtmp = Mid(Hex(Define_ACC4100.InData(n + Define_ACC4100.ZK.ZK_Num_HZ + Define_ACC4100.ZK.ZK_Num_OHZ + Define_ACC4100.ZK.ZK_Num_OASC) + 65536), 2, 4)
                            Define_ACC4100.ZK.LabelStrWordUcode = Define_ACC4100.ZK.LabelStrWordUcode + strtmp
                            Define_ACC4100.ZK.LabelStrWord = Define_ACC4100.ZK.LabelStrWord + ChrW(CInt("&h" + strtmp))
                        Next n

                        ' Logs each rebuilt string with its length, which shows whether the counts
                        ' matched what was decoded.
                        STDLLCOMMON.debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "StrWord读扩展UCODE: " & Define_ACC4100.ZK.StrWord.Length & vbTab & Define_ACC4100.ZK.StrWord, False)
                        STDLLCOMMON.debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "OtherStrWord读扩展UCODE: " & Define_ACC4100.ZK.OtherStrWord.Length & vbTab & Define_ACC4100.ZK.OtherStrWord, False)
                        STDLLCOMMON.debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "OtherStrAsc读扩展UCODE: " & Define_ACC4100.ZK.OtherStrAsc.Length & vbTab & Define_ACC4100.ZK.OtherStrAsc, False)
                        STDLLCOMMON.debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff") + "LabelStrWord读扩展UCODE: " & Define_ACC4100.ZK.LabelStrWord.Length & vbTab & Define_ACC4100.ZK.LabelStrWord, False)


                        STDLLCOMMON.ComCmd.ReadUcode = False

                    End If

                End If

            Case Else
                ' Reached from step 14 or any unexpected value. 1 sends the next call to polling
                ' in case 2 without the reset.
                Define_ACC4100.WorkNum = 1
        End Select


    End Sub
    ''' <summary>
    ''' Puts element 3 of BigConfig_Module's ConfigList back to its InitValue and clears
    ''' IFWriteContrPassword. It is called after configuration read or write failures and after the
    ''' module group is read in case 5.
    ''' </summary>
    Public Sub RestoreInitPassword()
        Define_ACC4100.IFWriteContrPassword = False
        Define_ACC4100.BigConfig_Module.ConfigList(3).IndataValue = Define_ACC4100.BigConfig_Module.ConfigList(3).InitValue
    End Sub
End Module
