' Runs a step-by-step Modbus polling and command loop for one device, one step per call to
' Main_BigCycle, with the shared WorkNum selecting the step. Each call first increments WorkNum,
' so a case that sets WorkNum to n hands the next call to Case n+1, and a case that leaves WorkNum
' alone lets the next call fall into the following case. Case 2 polls status, live data and
' configuration, then picks a command case from the ComCmd flags. Command cases (remote control,
' configuration read and write, event log, register writes, font and string writes, character
' table read) each skip unless their flag is set and clear it when done. Any failure sets WorkNum
' to 0, so the next call runs the Case 1 reset.
Imports HEM4100EX_M.Common_HEM4100EX
Imports HEM4100EX_M.Mod_Enum_HEM4100EX
Imports HEM4100EX_M.Define_HEM4100EX
Imports HEM4100EX_M.ParaSet_HEM4100EX.info_Text
Imports NorleNix.Common
Module WorkMain_HEM4100EX
    ''遥调状态 bit9    遥控状态 bit7   1:禁用  0:使能
    Public comFlag As UInt16 = 0
   
    ''' <summary>
    ''' Performs exactly one step per call, so it must be called repeatedly; each step may do
    ''' blocking Modbus exchanges and show message boxes before it returns.
    ''' </summary>
    Public Sub Main_BigCycle()

        ' Incrementing before the Select is what moves the loop forward. For example, Case 1 sets
        ' WorkNum to 12, so the next call increments it to 13 and runs Case 13.
        WorkNum += 1
        ' Any nonzero WriteJZData preempts whatever step was due: WorkNum is set after the
        ' increment, so Case 9 runs in this same call. Cases between the old position and 9 are
        ' skipped for this pass. Every path through Case 9 sets WriteJZData back to 0, so the
        ' override fires once per request.
        If ComCmd.WriteJZData > 0 Then
            WorkNum = 9
        End If

        '***************检查波特率***************
        '******************检查奇偶校验********************


        If _Parity <> COM.Parity Then
            ' The port properties are assigned only when they differ from _Parity and _BaudRate,
            ' so a setting changed elsewhere takes effect at the start of the next step and
            ' unchanged settings are left alone.
            COM.Parity = _Parity
        End If
        If _BaudRate <> COM.BaudRate Then
            COM.BaudRate = _BaudRate
        End If

        '***************检查奇偶校验********************
        Select Case WorkNum
            ' Reset step, reached when a failure has set WorkNum to 0. It clears pending commands
            ' and arms RModeConfig and ReadUcode so the next steps reread the character table
            ' (Case 13) and then pass through Case 3.
            Case 1
                '**************************************************************************
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.RData = 0
                ComCmd.WriteClearFlash = False
                ComCmd.WriteChars = False
                ComCmd.RLCDDisPlay = True
                ComCmd.RModeConfig = True
                ComCmd.ReadUcode = True
                ComCmd.ClearLabelStrWord = False
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                ComCmd.ReadEventLog = False
                ComCmd.ClrEventLog = False
                ComCmd.WritePicture = False
                AlarmType = _AlarmType.正常
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ' The refresh request is raised only when no communication error is flagged.
                If Com_Err = False Then
                    Com_Refresh = True
                End If

                ' This jumps straight to Case 13 on the next call, so the character counts are
                ' read before the first status poll. Case 13 then leads through Case Else back to
                ' Case 2.
                WorkNum = 12

            ' Polling step, entered with WorkNum 2 after Case Else or after a case set WorkNum to
            ' 1.
            Case 2       ''遥信数据、实时测量数据、机组加载和卸载时间
                Dim CNum As Integer
                '*************显示遥控开关量*************   
                If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, 0, 19, 0, -1, 100) = False Then  ''8000 遥信状态字
                    ' A failed status read sends the next call to the Case 1 reset and leaves all
                    ' pending commands to be cleared there.
                    WorkNum = 0
                Else
                    ' The status words are copied out of InData at once because the next
                    ' ReadWriteData call refills InData from index 0.
                    For CNum = 0 To 18
                        BitData(CNum) = InData(CNum)
                    Next
                    ' Reads 96 live-data registers starting at JianKongAddr. Indexes 56 and 57 of
                    ' this block hold the monitor model and version used just below.
                    If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, JianKongAddr, 96, 0, -1, 100) = False Then  ''读取搜集数据
                        WorkNum = 0
                    Else
                        For CNum = 0 To 95
                            RealTimeData(CNum) = InData(CNum)
                        Next
                        ''监控型号
                        If RealTimeData(56) <> 17100 Then
                            ''机组中没有该配置,请重新选择配置!
                        End If
                        SetMonitorName(RealTimeData(56))
                        MonitorVersion = RealTimeData(57)
                        '遥控
                        If BitByteN(BitData(0), 0) = True Then
                            ' Bit 0 of the first status word alone decides between the
                            ' emergency-stop alarm and normal.
                            AlarmType = _AlarmType.紧急停机
                        Else
                            AlarmType = _AlarmType.正常
                        End If
                   
                        ' The 20 extra registers at CompanyJZAddr are read only on request, and a
                        ' failure here also ends the step with a reset.
                        If ComCmd.ReadJZData = True Then
                            If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, CompanyJZAddr, 20, 0, -1, 100) = False Then
                                WorkNum = 0
                                Exit Sub
                            Else
                                For CNum = 0 To 19
                                    JZSJData(CNum) = InData(CNum)
                                Next
                            End If
                        End If
                        ''##############
                        If ComCmd.ReadMonitorData = False Then
                            ' Leaving here keeps WorkNum at 1, so the next call polls again and no
                            ' command flags are dispatched until ReadMonitorData is set.
                            Exit Select
                        End If
                        '##########################读取配置结束后，才能开始读取功能配置和当前段号的数据############
                        If ComCmd.ReadCommConfig = True Then
                            ' While ReadCommConfig is set, the Module group is reread on every
                            ' poll so comFlag follows the device without waiting for the periodic
                            ' reread.
                            If BigConfig_Module.ReadModValue() = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                            ' comFlag is refreshed from module item 7 on every poll while
                            ' ReadCommConfig is set, and on the periodic reread below.
                            comFlag = BigConfig_Module.ConfigList(7).ModValue
                        End If
                        ' Countdown for the full configuration reread. Starting from 15, the five
                        ' groups are reread on every 15th poll that reaches this point; any failed
                        ' group read aborts the rest and resets the loop.
                        ReadModdataCount -= 1
                        If ReadModdataCount <= 0 Then
                            ReadModdataCount = 15
                            debugPrint("#############################################################################开始读取监控配置", False)
                            If BigConfig_Module.ReadModValue() = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                            comFlag = BigConfig_Module.ConfigList(7).ModValue
                            If BigConfig_Bypass.ReadModValue() = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                            If BigConfig_Sensor.ReadModValue() = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                            If BigConfig_Input.ReadModValue() = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                            If BigConfig_Output.ReadModValue() = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                        End If
                        ''''#################################################################
                      
                        If ComCmd.RModeConfig = True Then
                            ' Dispatch by fixed priority: the first set flag wins and the others
                            ' wait for a later poll. For example, with RConfig and WConfig both
                            ' set, WorkNum 4 sends the next call to Case 5, and the write waits.
                            ' Each value is one less than the case it selects.
                            WorkNum = 2
                        ElseIf ComCmd.RemoteControl <> 0 Then
                            WorkNum = 3
                        ElseIf ComCmd.RConfig = True Then
                            WorkNum = 4
                        ElseIf ComCmd.WConfig = True Then
                            WorkNum = 5
                        ElseIf ComCmd.ReadEventLog = True Then
                            WorkNum = 6
                        ElseIf ComCmd.ClrEventLog = True Then
                            WorkNum = 7
                        ElseIf ComCmd.WriteJZData = &HFFFFFFFFFFFFFFFFUL Then
                            WorkNum = 8
                        ElseIf ComCmd.WriteClearFlash = True Then
                            WorkNum = 9
                        ElseIf ComCmd.WriteChars = True Then
                            WorkNum = 10
                        ElseIf ComCmd.WriteLangString = True Then
                            WorkNum = 11
                        ElseIf (ComCmd.ReadUcode Or ComCmd.ClearLabelStrWord) Then
                            WorkNum = 12
                        Else
                            ' No command pending: WorkNum 1 makes the next call poll again in Case
                            ' 2.
                            WorkNum = 1

                        End If
                    End If
                End If

            ' Only clears the mode request raised by Case 1; either way the next call falls into
            ' Case 4.
            Case 3  ''切换模式  预留
                If ComCmd.RModeConfig = False Then
                    Exit Select
                End If
                ' Clearing the flag here stops the poll from dispatching to this case again.
                ComCmd.RModeConfig = False
            ' Sends the remote command held in RemoteControl, where 0 means no command.
            Case 4        ''遥控
                If ComCmd.RemoteControl <> 0 Then
                    ' A blocked command is dropped rather than kept pending, and RemoteControlFlag
                    ' is still set to 1.
                    If comFlag = 1 Or comFlag = 3 Then
                        MsgBox(Info(IIf(comFlag = 3, 遥调遥控不使能, 遥控不使能)), MsgBoxStyle.Information, Info(提示))
                        RemoteControlFlag = 1
                        ComCmd.RemoteControl = 0
                    Else
                        If RemoteControlFlag = 0 Then
                            ' Coil address is RemoteControl - 1, because 0 means no command.
                            ' Function 5 writes 0 while RemoteControlFlag is 0, and &HFF00 once
                            ' any command has set it to 1.
                            If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, 0, 0, -1, 100) = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                        Else
                            If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100) = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                        End If
                        ' From now on every command writes &HFF00, and the request is cleared so
                        ' the poll does not resend it.
                        RemoteControlFlag = 1
                        ComCmd.RemoteControl = 0
                    End If
                  

                End If

            ' Reads the full configuration from the device into the five groups, showing progress
            ' and a completion message.
            Case 5        ''下位机读取配置
                If ComCmd.RConfig = False Then
                    Exit Select
                End If
                ' While a character-table read is pending, this step is skipped but RConfig stays
                ' set. The cascade reaches Case 13 first, and the next poll dispatches here again.
                If ComCmd.ReadUcode = True Then
                    Exit Select
                End If
                ' The same deferral applies while Com_Hold is set.
                If Com_Hold Then
                    Exit Select
                End If

                ' The progress value rises at each group (20, 50, 60, 80, 90, 95, 100), and the
                ' bar is hidden on any failure.
                ProgressBar.Value = 20
                ' The Bypass and Module reads call RestoreInitPassword on failure because the
                ' password item has not yet been restored on those paths. Later failures skip it
                ' because it has already run after the Module read.
                If BigConfig_Bypass.ReadConfig() = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    RestoreInitPassword()
                    MsgBox(Info(读取数据失败), MsgBoxStyle.Information, Info(提示))
                    Exit Select
                End If
                ProgressBar.Value = 50
                If BigConfig_Module.ReadConfig() = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    RestoreInitPassword()
                    MsgBox(Info(读取数据失败), MsgBoxStyle.Information, Info(提示))
                    Exit Select
                End If
                ''通讯配置密码回复原值
                RestoreInitPassword()
                ' Each failure below clears RConfig and resets the loop, so a partly read
                ' configuration is not followed by Get_Config_string.
                ProgressBar.Value = 60
                If BigConfig_Sensor.ReadConfig() = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(读取数据失败), MsgBoxStyle.Information, Info(提示))
                    Exit Select
                End If
                ProgressBar.Value = 80
                If BigConfig_Input.ReadConfig() = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(读取数据失败), MsgBoxStyle.Information, Info(提示))
                    Exit Select
                End If
               
                ProgressBar.Value = 90
                If BigConfig_Output.ReadConfig() = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(读取数据失败), MsgBoxStyle.Information, Info(提示))
                    Exit Select
                End If
                ProgressBar.Value = 95
                ' Runs only after all five groups have been read.
                Get_Config_string(False)
                ProgressBar.Value = 100
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ComCmd.RConfig = False
                ' ReadValueFlag is True only while fr is disabled and re-enabled, and goes back to
                ' False straight after.
                ReadValueFlag = True

                fr.Enabled = False
                fr.Enabled = True
                ReadValueFlag = False
                frmMain.Text = ModName & "  V" & Application.ProductVersion
                ' ReadOrNot records that a full configuration read has completed.
                ReadOrNot = True
                MsgBox(Info(读取配置完成), MsgBoxStyle.Information, Info(提示))

            ' Writes the edited configuration back. Any new font characters are written first by
            ' the cascade into Cases 10 and 11, and only then are the five groups written.
            Case 6      '下位机写入配置
                If ComCmd.WConfig = False Then
                    Exit Select
                End If
                If ComCmd.ReadUcode = True Then
                    Exit Select
                End If

                ' Exit Sub keeps WorkNum at 6, so the next call continues the cascade at Case 7
                ' with WConfig cleared.
                If comFlag = 2 Or comFlag = 3 Then
                    MsgBox(Info(IIf(comFlag = 3, 遥调遥控不使能, 遥调不使能)), MsgBoxStyle.Information, Info(提示))
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    BtnCancel.Visible = False
                    Exit Sub
                End If

                ' The password read gates the write; every result other than a communication
                ' failure or a wrong password lets the write go on.
                Dim iResult As ReadPWResult = ReadModulePassword() ''读取控制密码
                Select Case iResult
                    ' WorkNum stays at 6 here too, so the loop is not reset and the next call
                    ' moves on to Case 7.
                    Case ReadPWResult.通讯失败
                        ComCmd.WConfig = False
                        MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                        debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "写配置失败", False)
                        Exit Sub
                    Case ReadPWResult.密码错误
                        ComCmd.WConfig = False
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else

                        ReadValueFlag = False

                        fr.Enabled = False
                        fr.Enabled = True
                        ' While Com_Hold is set, WConfig stays set and the write is retried when
                        ' the poll dispatches here again.
                        If Com_Hold = True Then
                            Exit Select
                        End If
                        ' WriteZKFlag is a one-shot request turned into ZK.WriteZiKuFlag here, so
                        ' pending characters are written only once per request.
                        If WriteZKFlag = True Then
                            ZK.WriteZiKuFlag = True
                            WriteZKFlag = False
                        End If
                        Set_Config_string_Position()
                        ' Without a USB connection, pending new characters stop the write and the
                        ' reset clears WConfig.
                        If USB_Com = False And Len(ZK.ByteNum) <> 0 Then
                            MsgBox(Info(用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical)
                            WorkNum = 0
                            Exit Select
                        End If
                        ' When there are no pending characters, or writing them was not requested,
                        ' ByteNum is emptied so they are not offered again.
                        If Len(ZK.ByteNum) = 0 Or ZK.WriteZiKuFlag = False Then
                            ZK.ByteNum = ""
                        ElseIf Len(ZK.ByteNum) <> 0 And ZK.WriteZiKuFlag = True Then
                            ComCmd.WriteClearFlash = True  ''写字库之前先清空flash
                            ComCmd.WriteChars = True
                        End If

                        ' With characters pending, WConfig stays set and this step ends. The next
                        ' calls run Case 10 (clear flash) and Case 11 (write characters), and on a
                        ' later poll the write returns here. On that pass ReadModulePassword runs
                        ' again and WriteChars is already clear.
                        If ComCmd.WriteChars = True Then
                            Exit Select
                        End If

                        ProgressBar.Visible = True
                        ProgressBar.Value = 40
                        BtnCancel.Visible = True

                        ProgressBar.Visible = True
                        ProgressBar.Value = 42

                        ' The current device values of all five groups are read before anything is
                        ' written. Any failure hides the progress UI, restores the password item
                        ' and resets the loop.
                        If BigConfig_Bypass.ReadModValue() = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If
                        ProgressBar.Value = 48
                        If BigConfig_Module.ReadModValue() = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            ''通讯配置密码回复原值
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        ' IndataValue of Module items 1, 4, 5, 6 and 7 is replaced with the value
                        ' just read from the device. Edits to these items are therefore dropped,
                        ' and item 7, which feeds comFlag, keeps the device's setting.
                        BigConfig_Module.ConfigList(1).IndataValue = BigConfig_Module.ConfigList(1).ModValue
                        BigConfig_Module.ConfigList(4).IndataValue = BigConfig_Module.ConfigList(4).ModValue
                        BigConfig_Module.ConfigList(5).IndataValue = BigConfig_Module.ConfigList(5).ModValue
                        BigConfig_Module.ConfigList(6).IndataValue = BigConfig_Module.ConfigList(6).ModValue
                        BigConfig_Module.ConfigList(7).IndataValue = BigConfig_Module.ConfigList(7).ModValue
                        ProgressBar.Value = 50

                        ProgressBar.Value = 52
                        If BigConfig_Sensor.ReadModValue() = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If
                        ProgressBar.Value = 54
                        If BigConfig_Input.ReadModValue() = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        ProgressBar.Value = 56
                        If BigConfig_Output.ReadModValue() = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        ' The groups are written in a fixed order: Bypass, Module, Sensor, Input,
                        ' Output. A failure stops the sequence, so groups after it keep their old
                        ' device values.
                        If BigConfig_Bypass.WriteConfig(58, 1) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        If BigConfig_Module.WriteConfig(61, 1) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        If BigConfig_Sensor.WriteConfig(64, 2) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        If BigConfig_Input.WriteConfig(66, 1) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select
                        End If

                        If BigConfig_Output.WriteConfig(67, 1) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                            Exit Select 
                        End If
                        ' The picture flag is cleared before the write, so a failed picture write
                        ' is not retried automatically.
                        If ComCmd.WritePicture Then
                            ComCmd.WritePicture = False
                            If WritePicture(70, 100) = False Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                BtnCancel.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                                ' WorkNum has just been set to 0, so even with Exit Sub the next
                                ' call runs the reset.
                                Exit Sub
                            End If
                        End If
                        ' On success RestoreInitPassword is not called here; only the flag and
                        ' progress UI are cleared.
                        ComCmd.WConfig = False
                        ProgressBar.Visible = False
                        BtnCancel.Visible = False
                        MsgBox(Info(模块配置写入完成), MsgBoxStyle.Information, Info(提示))
                End Select
            ' Reads the event log. On success the cascade continues to Case 8 on the next call; on
            ' failure it resets.
            Case 7
                If ComCmd.ReadEventLog = False Then
                    Exit Select
                End If
                If ReadMoreEventlog_Big() = True Then
                    ProgressBar.Visible = False
                    ComCmd.ReadEventLog = False
                    MsgBox(Info(读历史记录成功), MsgBoxStyle.Information, ModName)

                Else
                    WorkNum = 0
                    ComCmd.ReadEventLog = False
                    ProgressBar.Visible = False
                    MsgBox(Info(读历史记录失败), MsgBoxStyle.Information, ModName)

                End If
            ' Clears the event log after the same comFlag and password checks as the configuration
            ' write.
            Case 8
                If ComCmd.ClrEventLog = False Then
                    Exit Select
                End If
                ' Exit Sub leaves WorkNum at 7, so the next call continues with Case 9.
                If comFlag = 2 Or comFlag = 3 Then
                    MsgBox(Info(IIf(comFlag = 3, 遥调遥控不使能, 遥调不使能)), MsgBoxStyle.Information, Info(提示))
                    ComCmd.ClrEventLog = False
                    Exit Sub
                End If
                Dim iResult As ReadPWResult = ReadModulePassword() ''读取控制密码
                Select Case iResult
                    Case ReadPWResult.通讯失败
                        ComCmd.ClrEventLog = False
                        MsgBox(Info(清除历史记录失败), MsgBoxStyle.Information, Info(提示))
                        Exit Sub
                    Case ReadPWResult.密码错误
                        ComCmd.ClrEventLog = False
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else
                        ' ClrEventLog is cleared on every outcome, so a failed clear must be
                        ' requested again.
                        If ClearMoreEvent() = False Then
                            MsgBox(Info(清除历史记录失败), MsgBoxStyle.Information, Info(提示))
                            ComCmd.ClrEventLog = False
                        Else
                            MsgBox(Info(清除历史记录成功), MsgBoxStyle.Information, Info(提示))
                        End If
                        ComCmd.ClrEventLog = False
                End Select
            ' Writes JZDataBuf to consecutive holding registers, one register per request.
            Case 9
                If ComCmd.WriteJZData = 0 Then
                    Exit Select
                End If
                ' A blocked request also drops JZFFFFEnable, so the &HFFFF permission never
                ' carries over to a later request.
                If comFlag = 2 Or comFlag = 3 Then
                    MsgBox(Info(IIf(comFlag = 3, 遥调遥控不使能, 遥调不使能)), MsgBoxStyle.Information, Info(提示))
                    JZFFFFEnable = False
                    ComCmd.WriteJZData = 0
                    Exit Select
                End If
                Dim iResult As ReadPWResult = ReadModulePassword() ''读取控制密码
                Select Case iResult
                    Case ReadPWResult.通讯失败
                        JZFFFFEnable = False
                        ComCmd.WriteJZData = 0
                        MsgBox(Info(写入数据失败), MsgBoxStyle.Information, Info(提示))
                        Exit Sub
                    Case ReadPWResult.密码错误
                        JZFFFFEnable = False
                        ComCmd.WriteJZData = 0
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else
                        ' Register address is the low 16 bits of WriteJZData plus the buffer
                        ' index. For example, WriteJZData = &H10064 gives base &H64 = 100, so
                        ' JZDataBuf(2) goes to register 102.
                        For i As Integer = 0 To JZDataBuf.Length() - 1
                            ' Entries equal to &HFFFF are skipped unless JZFFFFEnable is set, and
                            ' their registers are left unchanged.
                            If JZDataBuf(i) = &HFFFFL And JZFFFFEnable = False Then

                            Else
                                ' A failed write stops at that index: earlier registers keep the
                                ' new values, later ones are not written, and the loop resets.
                                If ReadWriteData(ModAddr, Enum_Modbus_FunCode.WriteSingleHoldingRegister, (ComCmd.WriteJZData And &HFFFF&) + i, JZDataBuf(i), 0, -1, 100) = False Then
                                    WorkNum = 0
                                    JZFFFFEnable = False
                                    ComCmd.WriteJZData = 0
                                    Exit Sub
                                End If
                            End If
                        Next

                        JZFFFFEnable = False
                        ComCmd.WriteJZData = 0
                End Select
            ' Clears the flash font area; Case 11 waits for this flag to drop before writing
            ' characters.
            Case 10
                If ComCmd.WriteClearFlash = False Then
                    Exit Select
                End If
                debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "########################################################################ClrFlashZK()", False)
                ClrFlashZK()
                ComCmd.WriteClearFlash = False
            ' Writes the new font characters and then their codes, only after the flash has been
            ' cleared.
            Case 11
                If ComCmd.WriteChars = False Then
                    Exit Select
                End If
                If ComCmd.WriteClearFlash = True Then
                    Exit Select
                End If
                debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "########################################################################WriteFlashZK()", False)
                WriteFlashZK(0, 30)

                ' On failure the pending font write is abandoned and the loop resets; Case 1 then
                ' clears WriteChars.
                If ZK.WriteChineseFail = True Then
                    ZK.WriteChineseFail = False
                    ZK.WriteZiKuFlag = False
                    WorkNum = 0
                Else
                    debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "########################################################################WriteUcode()", False)
                    WriteUcode(30, 40)
                    ComCmd.WriteChars = False
                    ZK.WriteZiKuFlag = False
                End If
            ' Writes the language strings only when neither a flash clear nor a character write is
            ' still pending, so strings go in after the font.
            Case 12
                If ComCmd.WriteClearFlash Then
                    Exit Select
                End If
                If ComCmd.WriteChars Then
                    Exit Select
                End If
                If ComCmd.WriteLangString = False Then
                    Exit Select
                End If
                debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "########################################################################WriteFlashString()  WriteClearFlash :" & ComCmd.WriteClearFlash & "   WriteChars :" & ComCmd.WriteChars & "   WriteLangString :" & ComCmd.WriteLangString, False)
                WriteFlashString(40, 80)
                ComCmd.WriteLangString = False

            ' Reads the device's character table into ZK when ReadUcode or ClearLabelStrWord is
            ' set.
            Case 13     ''先读扩展中字符数量，然后读出所有的字符
                If ComCmd.ReadUcode = False And ComCmd.ClearLabelStrWord = False Then
                    Exit Select
                End If
                ComCmd.ReadUcode = False
                ' Clearing writes the 12-character zero string at ChineseUcode_Addr + 2, before
                ' the counts are read back below.
                If ComCmd.ClearLabelStrWord = True Then
                    debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "读扩展UCODE  清除用户Unicode计数", False)
                    ReadWriteZiKu(ModAddr, 10, ZK.ChineseUcode_Addr + 2, 12, "000000000000", -1, -1)
                End If
                ComCmd.ClearLabelStrWord = False

                ' The four registers at ChineseUcode_Addr hold the counts of the four character
                ' lists, in the order they are stored after it.
                If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, ZK.ChineseUcode_Addr, 4, 0, -1, 100) = False Then
                    WorkNum = 0
                    Exit Select
                End If
                ' When the first count is above 1000, only ZK.WStrWordUcodeFlag is set; the lists
                ' are neither read nor cleared.
                If InData(0) > 1000 Then
                    ZK.WStrWordUcodeFlag = True
                Else
                    ZK.ZK_Num_HZ = InData(0)
                    ZK.ZK_Num_OHZ = InData(1)
                    ZK.ZK_Num_OASC = InData(2)
                    ZK.ZK_Num_Label = InData(3)
                    ' Reads the sum of the four counts starting at ChineseUcode_Addr + 4. For
                    ' example, counts 3, 2, 1 and 4 read 10 registers: InData(0..2), (3..4), (5)
                    ' and (6..9).
                    If ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, ZK.ChineseUcode_Addr + 4, ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ + ZK.ZK_Num_OASC + ZK.ZK_Num_Label, 0, -1, 100) = False Then
                        '又来一个指令，读取所有中英文字库
                        WorkNum = 0
                        Exit Select
                    End If
                    Dim addstr As String
                    ' All eight strings are emptied first, so they hold only what this read
                    ' returns.
                    ZK.StrWord = ""
                    ZK.StrWordUcode = ""
                    ZK.OtherStrWord = ""
                    ZK.OtherStrWordUcode = ""
                    ZK.OtherStrAsc = ""
                    ZK.OtherStrAscUcode = ""
                    ZK.LabelStrWord = ""
                    ZK.LabelStrWordUcode = ""
                    ' Adding 65536 forces five hex digits, and Mid keeps the last four, giving
                    ' zero-padded codes. For example, 65 gives Hex(65601) = "10041", so "0041" is
                    ' appended and ChrW gives "A".
                    For CNum As Integer = 0 To ZK.ZK_Num_HZ - 1
                        addstr = Mid(Hex(InData(CNum) + 65536), 2, 4)
                        ZK.StrWordUcode = ZK.StrWordUcode & addstr
                        ZK.StrWord = ZK.StrWord & ChrW(CInt("&h" & addstr))
                    Next
                    ' Each later list starts after the lists before it, so its index is offset by
                    ' their counts.
                    For CNum As Integer = 0 To ZK.ZK_Num_OHZ - 1
                        addstr = Mid(Hex(InData(CNum + ZK.ZK_Num_HZ) + 65536), 2, 4)
                        ZK.OtherStrWordUcode = ZK.OtherStrWordUcode & addstr
                        ZK.OtherStrWord = ZK.OtherStrWord & ChrW(CInt("&h" & addstr))
                    Next
                    For CNum As Integer = 0 To ZK.ZK_Num_OASC - 1
                        addstr = Mid(Hex(InData(CNum + ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ) + 65536), 2, 4)
                        ZK.OtherStrAscUcode = ZK.OtherStrAscUcode & addstr
                        ZK.OtherStrAsc = ZK.OtherStrAsc & ChrW(CInt("&h" & addstr))
                    Next
                    For CNum As Integer = 0 To ZK.ZK_Num_Label - 1
                        addstr = Mid(Hex(InData(CNum + ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ + ZK.ZK_Num_OASC) + 65536), 2, 4)
                        ZK.LabelStrWordUcode = ZK.LabelStrWordUcode & addstr
                        ZK.LabelStrWord = ZK.LabelStrWord & ChrW(CInt("&h" & addstr))
                    Next

                    debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "StrWord读扩展UCODE: " & ZK.StrWord.Length & vbTab & ZK.StrWord, False)
                    debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "OtherStrWord读扩展UCODE: " & ZK.OtherStrWord.Length & vbTab & ZK.OtherStrWord, False)
                    debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "OtherStrAsc读扩展UCODE: " & ZK.OtherStrAsc.Length & vbTab & ZK.OtherStrAsc, False)
                    debugPrint(Strings.Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & "LabelStrWord读扩展UCODE: " & ZK.LabelStrWord.Length & vbTab & ZK.LabelStrWord, False)
                    ComCmd.ReadUcode = False
                
                    
                End If

            ' Reached with WorkNum 14 after Case 13 (or any value outside 1 to 13). Setting 1
            ' makes the next call poll again in Case 2.
            Case Else
                WorkNum = 1

        End Select

    End Sub

    ''' <summary>
    ''' Clears IFWriteContrPassword and resets the password item of the Module group (item 3) to its
    ''' initial value. In this module it is called after the Module read in Case 5 and after
    ''' failures in Cases 5 and 6.
    ''' </summary>
    Public Sub RestoreInitPassword()
        IFWriteContrPassword = False
        BigConfig_Module.ConfigList(3).IndataValue = BigConfig_Module.ConfigList(3).InitValue
       
    End Sub

  
End Module
