''' <summary>
''' A settings form that copies entries of BigConfig_Module.ConfigList into its controls and writes
''' them back. ReadValue maps entries 1 to 7 and 9 onto edit controls, two combo boxes and two
''' four-digit text boxes, and WriteValue reverses the same mapping. Load fills the combos, sets the
''' captions for the language, then reads. Re-enabling the form reads or writes depending on
''' ReadValueFlag, and closing always writes. Both text boxes accept only digits, are capped at
''' 9999, and have eye icons that switch their masking.
''' </summary>
Public Class Frm_Module
    ''' <summary>
    ''' Digits accepted by the KeyPress filters; IndexOf returning -1 marks a key as not a digit.
    ''' </summary>
    Const charSet As String = "0123456789"
    ''' <summary>
    ''' Tracks whether TextBox1 is shown unmasked; starting False means the first click reveals it.
    ''' </summary>
    Private isOpen1 As Boolean = False
    Private isOpen2 As Boolean = False

    Private Sub Frm_Module_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Only a change to enabled acts; disabling the form does nothing. ReadValueFlag is shared
        ' state that picks the direction of the copy.
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
    Private Sub Frm_Module_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Writing on close keeps edits in ConfigList even if the form is never re-enabled.
        WriteValue()
    End Sub
    Private Sub Frm_Module_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(ComboBox2, Language_C, Language_TW, Language_E)
        AddComboItem(ComboBox3, StopBit_C, StopBit_TW, StopBit_E)
        TextBox1.ImeMode = ImeMode.Disable
        TextBox2.ImeMode = ImeMode.Disable
        Linguister()
        ' Runs after AddComboItem so that the combo indexes set in ReadValue have items to select.
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Setting Checked raises CheckedChanged only when the value differs, which also
            ' updates which password controls are enabled.
            CheckBox1.Checked = IFWriteContrPassword
            EditConfig_1.CValue = BigConfig_Module.ConfigList(1).IndataValue
            ComboBox2.SelectedIndex = BigConfig_Module.ConfigList(2).IndataValue
            ' Pads to four digits, e.g. 42 shows as "0042".
            TextBox1.Text = Format(BigConfig_Module.ConfigList(3).IndataValue, "0000")
            TextBox2.Text = Format(BigConfig_Module.ConfigList(9).IndataValue, "0000")
            ComboBox3.SelectedIndex = BigConfig_Module.ConfigList(4).IndataValue
            EditConfig_2.CValue = BigConfig_Module.ConfigList(5).IndataValue
            EditConfig_3.CValue = BigConfig_Module.ConfigList(6).IndataValue
            EditConfig_4.CValue = BigConfig_Module.ConfigList(7).IndataValue
        Catch ex As Exception
            ' A failure skips the remaining assignments, so later controls keep their previous
            ' values.
            MsgBox(ex.Message + vbCr + "Error:" + Name + ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            BigConfig_Module.ConfigList(1).IndataValue = EditConfig_1.CValue
            BigConfig_Module.ConfigList(2).IndataValue = ComboBox2.SelectedIndex
            ' Val reads the leading digits, so "0042" is stored as 42 and empty text is stored as
            ' 0.
            BigConfig_Module.ConfigList(3).IndataValue = Val(TextBox1.Text)
            BigConfig_Module.ConfigList(9).IndataValue = Val(TextBox2.Text)
            BigConfig_Module.ConfigList(4).IndataValue = ComboBox3.SelectedIndex
            BigConfig_Module.ConfigList(5).IndataValue = EditConfig_2.CValue
            BigConfig_Module.ConfigList(6).IndataValue = EditConfig_3.CValue
            BigConfig_Module.ConfigList(7).IndataValue = EditConfig_4.CValue
        Catch ex As Exception
            MsgBox(ex.Message + vbCr + "Error:" + Name + ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' And binds tighter than Or, so any key other than a digit or backspace is swallowed; '%'
        ' and the quote are already non-digits.
        If charSet.IndexOf(e.KeyChar) = -1 And e.KeyChar <> vbBack Or e.KeyChar = "%"c Or e.KeyChar = "'"c Then e.Handled = True
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        ' KeyUp sees the text after the key lands, e.g. "99995" is over 9999 and is replaced by
        ' "9999".
        If Val(TextBox1.Text) > 9999 Then
            TextBox1.Text = 9999
        End If
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If charSet.IndexOf(e.KeyChar) = -1 And e.KeyChar <> vbBack Or e.KeyChar = "%"c Or e.KeyChar = "'"c Then e.Handled = True
    End Sub
    Private Sub TextBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        If Val(TextBox2.Text) > 9999 Then
            TextBox2.Text = 9999
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The password box, its caption and its eye icon are usable only while the box is checked.
        TextBox1.Enabled = CheckBox1.Checked
        Label19.Enabled = CheckBox1.Checked
        PictureBox1.Enabled = CheckBox1.Checked
        If CheckBox1.Checked Then
            PictureBox1.BackColor = TextBox1.BackColor
            ' Mirrors the checkbox into the shared IFWriteContrPassword flag that ReadValue
            ' restores from.
            IFWriteContrPassword = True
        Else
            ' When unchecked, the icon takes the form's color so it blends in with the disabled
            ' box.
            PictureBox1.BackColor = Me.BackColor
            IFWriteContrPassword = False
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Toggles masking: "*" hides the text, and ChrW(0) turns masking off.
        If isOpen1 Then
            isOpen1 = False
            PictureBox1.Image = My.Resources.闭眼
            TextBox1.PasswordChar = "*"c
        Else
            isOpen1 = True
            PictureBox1.Image = My.Resources.睁眼
            TextBox1.PasswordChar = ChrW(0)
        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        ' An alpha of 10 out of 255 gives a faint hover tint.
        PictureBox1.BackColor = Color.FromArgb(10, 249, 207, 148)
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        ' Restores the text box color on leave, whatever the checkbox state.
        PictureBox1.BackColor = TextBox1.BackColor
    End Sub

    ''' <summary>
    ''' Same toggle for TextBox2, which no checkbox controls.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If isOpen2 Then
            isOpen2 = False
            PictureBox2.Image = My.Resources.闭眼
            TextBox2.PasswordChar = "*"c
        Else
            isOpen2 = True
            PictureBox2.Image = My.Resources.睁眼
            TextBox2.PasswordChar = ChrW(0)
        End If
    End Sub

    Private Sub PictureBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        PictureBox2.BackColor = Color.FromArgb(10, 249, 207, 148)
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.BackColor = TextBox2.BackColor
    End Sub

    Private Sub Linguister()
        ' Chooses captions for simplified Chinese or traditional Chinese; any other language value
        ' falls through to English.
        If NorleNix.Common.Language = NorleNix.Common._Language.CN Then
            GroupBox1.Text = "模块选项"
            EditConfig_1.CName = "通信地址"
            Label2.Text = "语言选择"
            CheckBox1.Text = "密码设置"
            Label3.Text = "维护密码"

            GroupBox2.Text = "通讯设置"
            Label4.Text = "波特率"
            Label5.Text = "数据位"
            Label6.Text = "奇偶校验位"
            ' Label7 shows a fixed parity setting rather than a choice.
            Label7.Text = "无"
            Label8.Text = "停止位"

            GroupBox3.Text = "液晶背光设置"
            EditConfig_2.CName = "对比度"
            EditConfig_3.CName = "亮度"
            EditConfig_4.CName = "背光延时"

        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.TW Then
            GroupBox1.Text = "模塊選項"
            EditConfig_1.CName = "通信地址"
            Label2.Text = "語言選擇"
            CheckBox1.Text = "密碼設置"
            Label3.Text = "維護密碼"

            GroupBox2.Text = "通訊設置"
            Label4.Text = "波特率"
            Label5.Text = "數據位"
            Label6.Text = "奇偶校驗位"
            Label7.Text = "無"
            Label8.Text = "停止位"

            GroupBox3.Text = "液晶背光設置"
            EditConfig_2.CName = "對比度"
            EditConfig_3.CName = "亮度"
            EditConfig_4.CName = "背光延時"
        Else
            GroupBox1.Text = "Module Options"
            EditConfig_1.CName = "Module Address"
            Label2.Text = "Language"
            CheckBox1.Text = "Password"
            Label3.Text = "Maintain Password"

            GroupBox2.Text = "Communications Set"
            Label4.Text = "Baud Rate"
            Label5.Text = "Data Bit"
            Label6.Text = "Parity Bit"
            Label7.Text = "None"
            Label8.Text = "Stop Bit"

            GroupBox3.Text = "LCD Backlight"
            EditConfig_2.CName = "Contrast"
            EditConfig_3.CName = "Brightness"
            EditConfig_4.CName = "Delay"
        End If

    End Sub
End Class
