''' <summary>
''' 输入口设置：5 路输入，每路 15 个字(15·(n-1) 起)：0 功能、1 有效类型、2 有效范围、3 动作、4 延时，5-14 为标签。功能为用户自定义(0)时标签和动作才可编辑；其他输入口已有的功能不能再选。
''' </summary>
Public Class Frm_Input
    ''' <summary>
    ''' Created in Linguister, so it stays Nothing until Load has run Linguister.
    ''' </summary>
    Private Rows As ConfigRows

    Private Sub Frm_Input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' Values are read only after Linguister has created Rows and all the controls; running
        ' ReadValue first would fail on a Nothing Rows.
        Rows.ReadValue()
    End Sub

    ''' <summary>
    ''' Holds the five function combos, indexed by input 0-4, so FunctionChanged can compare any
    ''' input's choice with the other four.
    ''' </summary>
    Private Functions(4) As ComboBox

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Input
        ' getLabel and setLabel are indexed by n, so each input's text box reads and writes only
        ' its own display string in Config_string, not a word in the Input block.
        Dim getLabel() As Func(Of String) = {Function() Config_string.开关量输入口1显示字符串, Function() Config_string.开关量输入口2显示字符串,
            Function() Config_string.开关量输入口3显示字符串, Function() Config_string.开关量输入口4显示字符串, Function() Config_string.开关量输入口5显示字符串}
        Dim setLabel() As Action(Of String) = {Sub(v) Config_string.开关量输入口1显示字符串 = v, Sub(v) Config_string.开关量输入口2显示字符串 = v,
            Sub(v) Config_string.开关量输入口3显示字符串 = v, Sub(v) Config_string.开关量输入口4显示字符串 = v, Sub(v) Config_string.开关量输入口5显示字符串 = v}
        Rows = New ConfigRows(Me)
        For n As Integer = 0 To 4
            ' Each input takes 15 words starting at b. For input 3 (n = 2), b = 30: function 30,
            ' active type 31, range 32, action 33, delay 34.
            Dim b As Integer = 15 * n
            Rows.NewGroup("输入口 ", "輸入口 ", "Input ").Text &= (n + 1)
            Dim func As ComboBox = Rows.Combo(t, b, Lan("功能", "功能", "Function"), Input_C, Input_TW, Input_E)
            Rows.Combo(t, b + 1, Lan("有效类型", "有效類型", "Active Type"), InputAV_C, InputAV_TW, InputAV_E)
            Rows.Combo(t, b + 2, Lan("有效范围", "有效範圍", "Active Range"), InputRanage_C, InputRanage_TW, InputRanage_E)
            Dim action As ComboBox = Rows.Combo(t, b + 3, Lan("动作", "動作", "Action"), InputAT_C, InputAT_TW, InputAT_E)
            Rows.Number(t, b + 4, Lan("输入延时", "輸入延時", "Input Delay"), 0, 65535, "s")
            Dim text As TextBox = Rows.LabelText(Lan("显示内容", "顯示內容", "Display String"), Info(ParaSet_ACC4100.info_Text.输入显示内容), getLabel(n), setLabel(n))
            Functions(n) = func
            ' The lambda captures this iteration's func, action and text. Functions(n) is filled
            ' before the handler is attached, so the duplicate scan always finds this combo.
            AddHandler func.SelectedIndexChanged, Sub() FunctionChanged(func, action, text)
        Next
    End Sub

    ''' <summary>
    ''' 用户自定义的输入口才有标签和动作；其他输入口已有的功能被拒绝并恢复原来的选择。
    ''' </summary>
    Private Sub FunctionChanged(ByVal func As ComboBox, ByVal action As ComboBox, ByVal text As TextBox)
        ' The check is skipped while Rows is reading stored values. It is also skipped for index 0
        ' (user-defined), so any number of inputs may be user-defined.
        If Not Rows.Reading AndAlso func.SelectedIndex > 0 Then
            For n As Integer = 0 To 4
                If Functions(n) IsNot func AndAlso Functions(n).SelectedIndex = func.SelectedIndex Then
                    MsgBox(Info(ParaSet_ACC4100.info_Text.同样的设置已经存在输入口) & (n + 1), MsgBoxStyle.Information, Info(ParaSet_ACC4100.info_Text.提示))
                    ' Tag holds the index last accepted below. Setting SelectedIndex raises
                    ' SelectedIndexChanged again, so this method re-enters with the old value
                    ' before the Exit.
                    func.SelectedIndex = func.Tag
                    Exit Sub
                End If
            Next
        End If
        ' Records the accepted choice so a later clash can roll back to it.
        func.Tag = func.SelectedIndex
        ' Action and display text are editable only for function 0; any other function disables
        ' both.
        action.Enabled = (func.SelectedIndex = 0)
        text.Enabled = (func.SelectedIndex = 0)
    End Sub
End Class
