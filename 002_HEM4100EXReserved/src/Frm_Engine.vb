''' <summary>
''' Mirrors engine, cranking and speed-control settings between this form's controls and the shared
''' BigConfig_Engine list, plus entry 8 of BigConfig_Module. ReadValue fills the controls on load,
''' and again whenever the form becomes enabled with ReadValueFlag set. WriteValue copies them back
''' when the form closes, or when it is re-enabled with the flag clear. Some entries are stored as
''' scaled integers, and entry 35 packs the two crank-disconnect checkboxes into one code. A timer
''' shows live value RealTimeData(5) unless a communication error flag is raised.
''' </summary>
Public Class Frm_Engine
    ''' <summary>
    ''' Code written to entry 35. It is a field, so it keeps its last value between WriteValue
    ''' calls. It starts at 0.
    ''' </summary>
    Dim successIndex As Byte
    ''' <summary>
    ''' Acts only on the transition to enabled. The global ReadValueFlag picks the direction:
    ''' refresh the controls from config, or commit the controls to config.
    ''' </summary>
    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Commits the edits on close, so changes made since the last enable are kept.
    ''' </summary>
    Private Sub Frm_Engine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub
    ''' <summary>
    ''' The combo items must exist before ReadValue sets SelectedIndex, because an index beyond the
    ''' item count throws. Captions are set before the values load, and live polling starts last.
    ''' </summary>
    Private Sub Frm_Engine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(ComboBox1, ParaSet_ACC4100.EngineType_C, ParaSet_ACC4100.EngineType_TW, ParaSet_ACC4100.EngineType_E)
        AddComboItem(ComboBox3, ParaSet_ACC4100.SpeedSignal_C, ParaSet_ACC4100.SpeedSignal_TW, ParaSet_ACC4100.SpeedSignal_E)
        Linguister()
        ReadValue()
        Timer1.Enabled = True
    End Sub
    Private Sub ReadValue()
        ' The stored value is used directly as the list position. Setting it raises
        ' SelectedIndexChanged, which updates CheckBox1's enabled state.
        ComboBox1.SelectedIndex = BigConfig_Engine.ConfigList(0).IndataValue
        CheckBox1.Checked = IIf(BigConfig_Engine.ConfigList(41).IndataValue = 1, True, False)
        CheckBox4.Checked = IIf(BigConfig_Module.ConfigList(8).IndataValue = 1, True, False)
        ' Entry 3 is stored in tenths: a stored 125 shows as 12.5. A result outside the control's
        ' Minimum/Maximum throws.
        NumericUpDown1.Value = BigConfig_Engine.ConfigList(3).IndataValue / 10
        EditConfig_1.CValue = BigConfig_Engine.ConfigList(4).IndataValue
        EditConfig_6.CValue = BigConfig_Engine.ConfigList(56).IndataValue
        EditConfig_7.CValue = BigConfig_Engine.ConfigList(42).IndataValue
        ComboBox3.SelectedIndex = BigConfig_Engine.ConfigList(1).IndataValue
        ' Entry 2 is stored in hundredths: a stored 250 shows as 2.50.
        NumericUpDown3.Value = BigConfig_Engine.ConfigList(2).IndataValue / 100
        NumericUpDown2.Value = BigConfig_Engine.ConfigList(34).IndataValue
        EditConfig_4.CValue = BigConfig_Engine.ConfigList(37).IndataValue
        EditConfig_5.CValue = BigConfig_Engine.ConfigList(38).IndataValue
        CheckBox5.Checked = IIf(BigConfig_Engine.ConfigList(46).IndataValue = 1, True, False)
        EditConfig_3.CValue = BigConfig_Engine.ConfigList(49).IndataValue
        EditConfig_2.CValue = BigConfig_Engine.ConfigList(50).IndataValue
        EditConfig_8.CValue = BigConfig_Engine.ConfigList(47).IndataValue
        EditConfig_9.CValue = BigConfig_Engine.ConfigList(48).IndataValue
        ' Runs last, so the checkbox pair and the enabled states of EditConfig_4/_5 reflect entry
        ' 35 as just loaded.
        selectCheck()
    End Sub
    Private Sub WriteValue()
        BigConfig_Engine.ConfigList(0).IndataValue = ComboBox1.SelectedIndex
        BigConfig_Engine.ConfigList(41).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
        BigConfig_Module.ConfigList(8).IndataValue = IIf(CheckBox4.Checked = True, 1, 0)
        ' Inverse of the read scaling: 12.5 is stored as 125. The Decimal result is converted when
        ' it is assigned.
        BigConfig_Engine.ConfigList(3).IndataValue = NumericUpDown1.Value * 10
        BigConfig_Engine.ConfigList(4).IndataValue = EditConfig_1.CValue
        BigConfig_Engine.ConfigList(56).IndataValue = EditConfig_6.CValue
        BigConfig_Engine.ConfigList(42).IndataValue = EditConfig_7.CValue
        BigConfig_Engine.ConfigList(1).IndataValue = ComboBox3.SelectedIndex
        ' 2.50 is stored back as 250. This mirrors the hundredths scaling used in ReadValue.
        BigConfig_Engine.ConfigList(2).IndataValue = NumericUpDown3.Value * 100
        BigConfig_Engine.ConfigList(34).IndataValue = NumericUpDown2.Value
        BigConfig_Engine.ConfigList(37).IndataValue = EditConfig_4.CValue
        BigConfig_Engine.ConfigList(38).IndataValue = EditConfig_5.CValue
        ' Encodes the pair as 0 for speed only, 1 for oil pressure only, and 2 for both. If
        ' neither box is checked, no branch matches and successIndex keeps its previous value.
        If CheckBox2.Checked = True And CheckBox3.Checked = False Then
            successIndex = 0
        End If
        If CheckBox2.Checked = False And CheckBox3.Checked = True Then
            successIndex = 1
        End If
        If CheckBox2.Checked = True And CheckBox3.Checked = True Then
            successIndex = 2
        End If
        ' Entry 35 is written from the checkboxes here but read back through selectCheck, not
        ' through a direct control assignment.
        BigConfig_Engine.ConfigList(35).IndataValue = successIndex
        BigConfig_Engine.ConfigList(46).IndataValue = IIf(CheckBox5.Checked = True, 1, 0)
        BigConfig_Engine.ConfigList(49).IndataValue = EditConfig_3.CValue
        BigConfig_Engine.ConfigList(50).IndataValue = EditConfig_2.CValue
        BigConfig_Engine.ConfigList(47).IndataValue = EditConfig_8.CValue
        BigConfig_Engine.ConfigList(48).IndataValue = EditConfig_9.CValue
    End Sub
    Private Sub selectCheck()
        ' Only codes 0, 1 and 2 change the checkboxes; any other value leaves them as they were.
        ' The enabled states below follow the boxes either way.
        Select Case BigConfig_Engine.ConfigList(35).IndataValue
            Case 0
                CheckBox2.Checked = True
                CheckBox3.Checked = False
            Case 1
                CheckBox2.Checked = False
                CheckBox3.Checked = True
            Case 2
                CheckBox2.Checked = True
                CheckBox3.Checked = True
        End Select
        EditConfig_4.Enabled = CheckBox2.Checked
        EditConfig_5.Enabled = CheckBox3.Checked
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Engine type index 0 disables the ECU shutdown option. Any other type enables it.
        If ComboBox1.SelectedIndex = 0 Then
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Index 0 enables Panel6 and index 1 enables Panel5. Any other index leaves both panels
        ' unchanged.
        If ComboBox3.SelectedIndex = 0 Then
            Panel5.Enabled = False
            Panel6.Enabled = True
        ElseIf ComboBox3.SelectedIndex = 1 Then
            Panel5.Enabled = True
            Panel6.Enabled = False
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Either the data-error flag or the link-error flag replaces the reading with a
        ' placeholder instead of showing a stale value.
        If NorleNix.Common.ComData_Err Or NorleNix.Common.Com_Err Then
            Label11.Text = "- - -"
        Else
            Label11.Text = CStr(RealTimeData(5))
        End If
    End Sub
    Private Sub EditConfig_4_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_4.CValueChange
        ' Shows the percentage together with the speed derived from the rated speed in
        ' EditConfig_1. For example, 1500 with 80 gives CLng(1500*80/100) = 1200, shown as
        ' "80%(1200r/min)".
        EditConfig_4.CView = CStr(EditConfig_4.CValue) & "%" & "(" & CStr(CLng(EditConfig_1.CValue * EditConfig_4.CValue / 100)) & "r/min)"
    End Sub
    ''' <summary>
    ''' Fires for changes to EditConfig_1, _2 and _3. Only EditConfig_1 feeds the formulas, but all
    ''' three trigger a recompute of the _4 and _6 captions. EditConfig_1 changes also reach the
    ''' EditConfig_7 handler, so all three percentage captions follow the rated speed.
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_3.CValueChange, EditConfig_1.CValueChange, EditConfig_2.CValueChange
        EditConfig_4.CView = CStr(EditConfig_4.CValue) & "%" & "(" & CStr(CLng(EditConfig_1.CValue * EditConfig_4.CValue / 100)) & "r/min)"
        EditConfig_6.CView = CStr(EditConfig_6.CValue) & "%" & "(" & CStr(CLng(EditConfig_1.CValue * EditConfig_6.CValue / 100)) & "r/min)"
    End Sub
    ''' <summary>
    ''' Same formula as for EditConfig_4, applied to the idle percentage. For example, 1500 with 40
    ''' gives "40%(600r/min)".
    ''' </summary>
    Private Sub EditConfig_6_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_6.CValueChange
        EditConfig_6.CView = CStr(EditConfig_6.CValue) & "%" & "(" & CStr(CLng(EditConfig_1.CValue * EditConfig_6.CValue / 100)) & "r/min)"
    End Sub
    ''' <summary>
    ''' Also bound to EditConfig_1.CValueChange, so the unload-speed caption is refreshed when the
    ''' rated speed changes.
    ''' </summary>
    Private Sub EditConfig_7_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_7.CValueChange, EditConfig_1.CValueChange
        EditConfig_7.CView = CStr(EditConfig_7.CValue) & "%" & "(" & CStr(CLng(EditConfig_1.CValue * EditConfig_7.CValue / 100)) & "r/min)"
    End Sub
    ''' <summary>
    ''' By the time Click runs, the box has already toggled. If the other box is clear, this
    ''' re-checks it, so at least one disconnect condition stays selected. The speed editor is
    ''' usable only while its box is checked.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox3.Checked = False Then
            CheckBox2.Checked = True
        End If
        EditConfig_4.Enabled = CheckBox2.Checked
    End Sub
    ''' <summary>
    ''' Mirror of the CheckBox2 rule. Oil pressure cannot be unchecked while speed is unchecked.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox2.Checked = False Then
            CheckBox3.Checked = True
        End If
        EditConfig_5.Enabled = CheckBox3.Checked
    End Sub
    ''' <summary>
    ''' Sets captions for Simplified or Traditional Chinese. Any other language value falls through
    ''' to English.
    ''' </summary>
    Private Sub Linguister()
        If NorleNix.Common.Language = NorleNix.Common._Language.Chinese_S Then
            GroupBox1.Text = "发动机选项"
            CheckBox1.Text = "ECU报警停机使能"
            Label1.Text = "发动机类型"
            Label2.Text = "发动机齿数"
            EditConfig_1.CName = "额定转速"
            EditConfig_6.CName = "发动机怠速设置"
            EditConfig_7.CName = "发动机卸荷转速"
            GroupBox2.Text = "起动"
            Label3.Text = "起动次数"
            Label4.Text = "(1-10)次"
            GroupBox3.Text = "起动成功条件内容"
            EditConfig_4.CName = "转速"
            EditConfig_5.CName = "油压"
            GroupBox4.Text = "空压机设置"
            Label6.Text = "速度信号来源"
            Label7.Text = "W/L变比"
            Label10.Text = "W/L频率"
            GroupBox7.Text = "调速设置"
            CheckBox5.Text = "加载阀自动控制使能"
            EditConfig_3.CName = "额定压力"
            EditConfig_2.CName = "卸荷动作压力"
            EditConfig_8.CName = "升速速率"
            EditConfig_9.CName = "降速速率"
            CheckBox4.Text = "越控模式使能"
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.Chinese_T Then
            GroupBox1.Text = "發動機選項"
            CheckBox1.Text = "ECU報警停機使能"
            Label1.Text = "發動機類型"
            Label2.Text = "發動機齒數"
            EditConfig_1.CName = "額定轉速"
            EditConfig_6.CName = "發動機怠速設置"
            EditConfig_7.CName = "發動機卸荷轉速"
            GroupBox2.Text = "起動"
            Label3.Text = "起動次數"
            Label4.Text = "(1-10)次"
            GroupBox3.Text = "起動成功條件內容"
            EditConfig_4.CName = "轉速"
            EditConfig_5.CName = "油壓"
            GroupBox4.Text = "空壓機設置"
            Label6.Text = "速度信號來源"
            Label7.Text = "W/L變比"
            Label10.Text = "W/L頻率"
            GroupBox7.Text = "調速設置"
            CheckBox5.Text = "加載閥自動控制使能"
            EditConfig_3.CName = "額定壓力"
            EditConfig_2.CName = "卸荷動作壓力"
            EditConfig_8.CName = "升速速率"
            EditConfig_9.CName = "降速速率"
            CheckBox4.Text = "越控模式使能"
        Else
            GroupBox1.Text = "Engine Options"
            CheckBox1.Text = "Enable ECU Shutdown"
            Label1.Text = "Engine Type"
            Label2.Text = "Flywheel Teeth"
            EditConfig_1.CName = "Rated Speed"
            EditConfig_6.CName = "Engine Idle"
            EditConfig_7.CName = "EngineUnloadSpeed"
            GroupBox2.Text = "Cranking"
            Label3.Text = "Start Attempts"
            Label4.Text = "(1-10)times"
            GroupBox3.Text = "Crank Disconnect Conditions"
            EditConfig_4.CName = "Speed"
            EditConfig_5.CName = "Oil Pressure"
            GroupBox4.Text = "Air Compressor"
            Label6.Text = "Source Of Speed Signal"
            Label7.Text = "W/L Ratio"
            Label10.Text = "W/L Frequency"
            GroupBox7.Text = "Adjust Speed Set"
            CheckBox5.Text = "Auto Load Control Enable"
            EditConfig_3.CName = "Rated Pressure"
            EditConfig_2.CName = "UnloadActPress"
            EditConfig_8.CName = "Raise Speed Rate"
            EditConfig_9.CName = "Drop Speed Rate"
            CheckBox4.Text = "Override Mode Enable"
        End If
    End Sub
End Class
