''' <summary>
''' 自定义组合输出：Output 第 60-85 字，按 1-2、3-4、5-6 分组(60-68、69-77、78-85)；代码没有给出各字的含义，按序号显示。
''' </summary>
Public Class Frm_Out_Relay_Com
    Private Rows As ConfigRows

    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Output
        Dim pairs() As String = {"1-2", "3-4", "5-6"}
        ' The extra entry 86 ends the last group, because each group runs from first(n) to first(n
        ' + 1) - 1. That gives 60-68 and 69-77 (9 words each) and 78-85 (8 words).
        Dim first() As Integer = {60, 69, 78, 86}
        Rows = New ConfigRows(Me)
        For n As Integer = 0 To 2
            Rows.NewGroup("自定义组合输出", "自定義組合輸出", "Custom Combined ").Text &= pairs(n)
            ' Each word is shown by number only, with no name or range.
            For i As Integer = first(n) To first(n + 1) - 1
                Rows.Word(t, i)
            Next
        Next
    End Sub
End Class
