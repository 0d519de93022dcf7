''' <summary>
''' 继电器输出口设置：Output 第 0-11 字，6 路输出，每路 2 个字：2n 有效类型、2n+1 功能。
''' </summary>
Public Class Frm_Output
    Private Rows As ConfigRows

    Private Sub Frm_Output_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Output
        Rows = New ConfigRows(Me)
        For n As Integer = 0 To 5
            Rows.NewGroup("输出口 ", "輸出口 ", "Output ").Text &= (n + 1)
            ' Output n (0-based) uses word 2n for active type and 2n + 1 for function. Output 6
            ' uses words 10 and 11, which matches Config_Output's odd offsets 1-11.
            Rows.Combo(t, 2 * n, Lan("有效类型", "有效類型", "Active Type"), OutputAV_C, OutputAV_TW, OutputAV_E)
            Rows.Combo(t, 2 * n + 1, Lan("功能", "功能", "Function"), Output_C, Output_TW, Output_E)
        Next
    End Sub
End Class
