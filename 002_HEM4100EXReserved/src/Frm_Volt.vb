''' <summary>
''' 发动机电池电压：其他页面不编辑的 Engine 字(18-33、36、39、40、43-45、51-55)，有 InitValue 说明的按说明命名，其余按序号。
''' </summary>
Public Class Frm_Volt
    Private Rows As ConfigRows

    Private Sub Frm_Volt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Engine
        Rows = New ConfigRows(Me)
        Rows.NewGroup("发动机参数", "發動機參數", "Engine Words")
        ' The list skips 34, 35, 37, 38, 41, 42 and 46-50, and stops at 55. Only the six cases
        ' below get a name; every other word is shown by number.
        For Each i As Integer In {18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 36, 39, 40, 43, 44, 45, 51, 52, 53, 54, 55}
            Select Case i
                ' Words 18 and 24 get a name but stay raw words with no range or unit.
                Case 18 : Rows.Word(t, i, Lan("同步发电机功能", "同步發電機功能", "Synchronous Generator"))
                ' Words 23, 25, 27 and 31 are named numbers, each limited to 0-65535 with a kW or
                ' s unit.
                Case 23 : Rows.Number(t, i, Lan("发电机功率", "發電機功率", "Generator Power"), 0, 65535, "kW")
                Case 24 : Rows.Word(t, i, Lan("反向功率", "反向功率", "Reverse Power"))
                Case 25 : Rows.Number(t, i, Lan("功率延时", "功率延時", "Power Delay"), 0, 65535, "s")
                Case 27 : Rows.Number(t, i, Lan("负载下降", "負載下降", "Load Ramp Down"), 0, 65535, "kW")
                Case 31 : Rows.Number(t, i, Lan("负载提升", "負載提升", "Load Ramp Up"), 0, 65535, "kW")
                Case Else : Rows.Word(t, i)
            End Select
        Next
    End Sub
End Class
