''' <summary>
''' 自定义时间段输出：Output 第 12-59 字，6 个时间段各 8 个字；代码没有给出各字的含义，按序号显示。
''' </summary>
Public Class Frm_Out_Delay_User
    Private Rows As ConfigRows

    Private Sub Frm_Out_Delay_User_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' Rows must be built by Linguister before values are read.
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Output
        Rows = New ConfigRows(Me)
        For n As Integer = 0 To 5
            ' The period number is appended to the group title in every language.
            Rows.NewGroup("自定义时间段输出", "自定義時間段輸出", "Custom Period ").Text &= (n + 1)
            ' Each period takes 8 words: n = 0 gives 12-19 and n = 5 gives 52-59. Each word is
            ' shown only by its number.
            For i As Integer = 12 + 8 * n To 19 + 8 * n
                Rows.Word(t, i)
            Next
        Next
    End Sub
End Class
