''' <summary>
''' Edits the settings of one maintenance item, picked by the form's Tag, in a shared config list
''' where each item owns a block of 20 entries starting at (index - 1) * 20. On load it fills the
''' combo boxes, sets captions for the current language, copies stored values into the controls, and
''' shows the custom label panel only for items 8 and above. Values are written back when the form
''' closes, and when it is re-enabled while Define_ACC4100.ReadValueFlag is False; when that flag is
''' True, re-enabling reloads the controls instead. TextBox1 shows a grey prompt while empty, and
''' frmLoad keeps its handlers idle until loading ends.
''' </summary>
Public Class Frm_Maintain
    ''' <summary>
    ''' Item number taken from Tag in Load; for item 3 the block starts at entry (3 - 1) * 20 = 40.
    ''' </summary>
    Dim index As UShort = 0
    ''' <summary>
    ''' Set True only at the end of Load, so the TextBox1 handlers ignore the text that ReadValue
    ''' puts in during loading.
    ''' </summary>
    Dim frmLoad As Boolean = False
    Private Sub Frm_Maintain_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If Define_ACC4100.ReadValueFlag Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Maintain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call WriteValue()
    End Sub

    Private Sub Frm_Maintain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tag must hold a number that converts to UShort, and this must run before Linguister and
        ' ReadValue, which both use index.
        index = Me.Tag
        ' Both combo boxes are filled before ReadValue, because stored values are used as
        ' SelectedIndex positions in these lists.
        Common_ACC4100.AddComboItem(ComboBox1, ParaSet_ACC4100.MaintainActionType_C, ParaSet_ACC4100.MaintainActionType_TW, ParaSet_ACC4100.MaintainActionType_E)
        Common_ACC4100.AddComboItem(ComboBox3, ParaSet_ACC4100.ClockType_C, ParaSet_ACC4100.ClockType_TW, ParaSet_ACC4100.ClockType_E)
        Call Linguister()
        Call ReadValue()
        ' Only items 8 to 10 have a stored custom label in ReadStrValue and WriteStrValue, so the
        ' label panel is hidden below 8.
        If index < 8 Then
            Me.Panel2.Visible = False
        Else
            Me.Panel2.Visible = True
        End If

        frmLoad = True
    End Sub
    Private Sub ReadValue()
        ' Offsets within the item's block are 0 enable, 1 time, 2 action, 7 timer mode and 8
        ' reset. For item 2 they are entries 20, 21, 22, 27 and 28. Enabled is set here as well as
        ' through CheckBox1, because CheckedChanged does not fire when Checked keeps its value.
        FlowLayoutPanel1.Enabled = IIf(Define_ACC4100.BigConfig_Maintain.ConfigList(0 + (index - 1) * 20).IndataValue = 1, True, False)
        CheckBox1.Checked = IIf(Define_ACC4100.BigConfig_Maintain.ConfigList(0 + (index - 1) * 20).IndataValue = 1, True, False)
        CheckBox2.Checked = IIf(Define_ACC4100.BigConfig_Maintain.ConfigList(8 + (index - 1) * 20).IndataValue = 1, True, False)           ' 重新计算维修时间
        ComboBox1.SelectedIndex = Define_ACC4100.BigConfig_Maintain.ConfigList(2 + (index - 1) * 20).IndataValue    '维护时间到动作
        ComboBox3.SelectedIndex = Define_ACC4100.BigConfig_Maintain.ConfigList(7 + (index - 1) * 20).IndataValue    '计时方式
        EditConfig_1.CValue = Define_ACC4100.BigConfig_Maintain.ConfigList(1 + (index - 1) * 20).IndataValue
        Call ReadStrValue(index)
    End Sub
    Private Sub WriteValue()
        ' Booleans are stored as 1 or 0, matching the = 1 tests in ReadValue.
        Define_ACC4100.BigConfig_Maintain.ConfigList(0 + (index - 1) * 20).IndataValue = IIf(CheckBox1.Checked, 1, 0)
        Define_ACC4100.BigConfig_Maintain.ConfigList(8 + (index - 1) * 20).IndataValue = IIf(CheckBox2.Checked, 1, 0)       ' 重新计算维修时间
        Define_ACC4100.BigConfig_Maintain.ConfigList(2 + (index - 1) * 20).IndataValue = ComboBox1.SelectedIndex             '维护时间到动作
        Define_ACC4100.BigConfig_Maintain.ConfigList(7 + (index - 1) * 20).IndataValue = ComboBox3.SelectedIndex             '计时方式
        Define_ACC4100.BigConfig_Maintain.ConfigList(1 + (index - 1) * 20).IndataValue = EditConfig_1.CValue
        ' This also puts the trimmed text back into TextBox1.
        Call WriteStrValue(TextBox1, index)
    End Sub
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        If Not frmLoad Then
            Exit Sub
        End If
        Dim a As TextBox = sender
        ' Blank text, or text that is already the prompt, is replaced by the prompt in grey.
        If Trim(a.Text) = "" Or a.Text = Common_ACC4100.Info(ParaSet_ACC4100.info_Text.输入维护标签) Then
            a.Text = Common_ACC4100.Info(ParaSet_ACC4100.info_Text.输入维护标签)
            a.ForeColor = Color.FromArgb(124, 124, 124)
        End If
    End Sub

    Private Sub TextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseClick
        If Not frmLoad Then
            Exit Sub
        End If
        Dim a As TextBox = sender
        ' Clicking on the prompt clears it and switches to black, so the user types into an empty
        ' box.
        If a.Text = Common_ACC4100.Info(ParaSet_ACC4100.info_Text.输入维护标签) Then
            a.Text = ""
            a.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Not frmLoad Then
            Exit Sub
        End If
        Dim a As TextBox = sender
        ' The 20-byte ChkTxtMaxByte check is applied to user text only, not to the prompt.
        If a.Text <> Common_ACC4100.Info(ParaSet_ACC4100.info_Text.输入维护标签) Then
            ChkTxtMaxByte(a, 20)
        End If
    End Sub
    Private Sub WriteStrValue(ByRef UserText As TextBox, ByVal inputindex As Integer)
        Dim tempText As String
        ' Text equal to the label prompt in any of the three languages is stored as an empty
        ' label. Other text is stored with its leading spaces removed.
        Dim prompt As ParaSet_ACC4100.info_Text = ParaSet_ACC4100.info_Text.输入维护标签
        If UserText.Text <> info_Text_C(prompt) And UserText.Text <> info_Text_TW(prompt) And UserText.Text <> info_Text_E(prompt) Then
            tempText = LTrim(UserText.Text)
            UserText.Text = tempText
        Else
            tempText = ""
        End If
        ' Any other item number stores nothing, and tempText is discarded.
        Select Case inputindex
            Case 8
                Config_string.维护8标签 = tempText
            Case 9
                Config_string.维护9标签 = tempText
            Case 10
                Config_string.维护10标签 = tempText
        End Select

    End Sub

    Private Sub ReadStrValue(ByVal inputindex As Integer)
        ' For other item numbers, TextBox1 is left as it is.
        Select Case inputindex
            Case 8
                TextBox1.Text = Config_string.维护8标签
            Case 9
                TextBox1.Text = Config_string.维护9标签
            Case 10
                TextBox1.Text = Config_string.维护10标签
        End Select
    End Sub
    Private Sub Linguister()
        ' GetDisplayStr uses index to pick this item's name from the three language tables.
        Me.Text = GetDisplayStr(ParaSet_ACC4100.Maintain_name_C, ParaSet_ACC4100.Maintain_name_TW, ParaSet_ACC4100.Maintain_name_E, index)    '显示内容随着语言变化
        CheckBox1.Text = GetDisplayStr(ParaSet_ACC4100.Maintain_name_C, ParaSet_ACC4100.Maintain_name_TW, ParaSet_ACC4100.Maintain_name_E, index)
        ' Any language other than the two Chinese ones falls through to English captions.
        If NorleNix.Common.Language = NorleNix.Common._Language.SimpleChinese Then
            CheckBox2.Text = "重置维护时间"
            Me.Label1.Text = "维护时间到动作"
            Me.Label3.Text = "计时方式"
            EditConfig_1.CName = "维护时间"
            Me.Label4.Text = "自定义字串"

        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.TraditionalChinese Then
            CheckBox2.Text = "重置維護時間"
            Me.Label1.Text = "維護時間到動作"
            Me.Label3.Text = "計時方式"
            EditConfig_1.CName = "維護時間"
            Me.Label4.Text = "自定義字串"

        Else
            CheckBox2.Text = "Reset Maintenance"
            Me.Label1.Text = "Time Over Action"
            Me.Label3.Text = "Timer Mode"
            EditConfig_1.CName = "Time"
            Me.Label4.Text = "Custom Name "


        End If
        CheckBox1.Text = Me.Text
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Me.FlowLayoutPanel1.Enabled = CheckBox1.Checked  '使能
    End Sub
End Class
