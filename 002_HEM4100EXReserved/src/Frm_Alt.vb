''' <summary>
''' 选择性配置(Tag 0-2)：Module 第 10+5·Tag 至 14+5·Tag 字；第一字为启用，未启用时其余四字不可编辑。
''' </summary>
Public Class Frm_Alt
    Private Rows As ConfigRows

    Private Sub Frm_Alt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Module
        ' The five words move by five for each Tag. Tag 0 covers words 10-14 and Tag 2 covers
        ' words 20-24. Tag must be 0-2, because curve has three entries and curve(Me.Tag) throws
        ' on any other index.
        Dim n As Integer = 10 + 5 * CInt(Me.Tag)
        Dim curve() As String = {Lan("转速与功率曲线", "轉速與功率曲線", "Speed / Power Curve"),
                                 Lan("曲轴箱压力与功率曲线", "曲軸箱壓力與功率曲線", "Crankcase Pressure / Power Curve"),
                                 Lan("排气温度与功率曲线", "排氣溫度與功率曲線", "Exhaust Temperature / Power Curve")}
        Rows = New ConfigRows(Me)
        ' The caption counts from 1, so Tag 0 shows as "Alt. Config 1".
        Rows.NewGroup("选择性配置", "選擇性配置", "Alt. Config").Text &= " " & (CInt(Me.Tag) + 1)
        Dim enable As CheckBox = Rows.Check(t, n, Lan("启用", "啟用", "Enable ") & curve(Me.Tag))
        Dim values As GroupBox = Rows.NewGroup("设置点", "設置點", "Set Points")
        Rows.Number(t, n + 1, Lan("转速最高设置点", "轉速最高設置點", "Max. Speed Set Point"), 0, 65535, "RPM")
        Rows.Number(t, n + 2, Lan("温度最高限制点", "溫度最高限制點", "Max. Temperature Limit"), 0, 65535)
        Rows.Number(t, n + 3, Lan("燃油量控制进入设置点", "燃油量控制進入設置點", "Fuel Control Entry Point"), 0, 65535)
        Rows.Word(t, n + 4)
        ' The handler enables the set-point group only while the enable box is checked, including
        ' when ReadValue later loads the word.
        AddHandler enable.CheckedChanged, Sub() values.Enabled = enable.Checked
        ' The handler fires only on later changes, so the starting state is set here once.
        values.Enabled = enable.Checked
    End Sub
End Class
