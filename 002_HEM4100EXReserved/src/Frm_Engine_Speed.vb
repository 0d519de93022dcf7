''' <summary>
''' 发动机转速：Engine 第 5-17 字，超速、旁通和隔离，说明按 InitValue；没有说明的字按序号显示。
''' </summary>
Public Class Frm_Engine_Speed
    Private Rows As ConfigRows

    Private Sub Frm_Engine_Speed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' ReadValue needs the Rows that Linguister has just built.
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Engine
        Rows = New ConfigRows(Me)
        Rows.NewGroup("超速报警", "超速報警", "Overspeed Alarm")
        ' Number rows accept the full 16-bit range 0-65535. Only words 8 (r/min) and 10 (s) carry
        ' a unit.
        Rows.Number(t, 5, Lan("过速点报警类型", "過速點報警類型", "Overspeed Alarm Type"), 0, 65535)
        ' Words 6 and 17 are the only check-box rows on this form.
        Rows.Check(t, 6, Lan("触发发电机过速点报警", "觸發發電機過速點報警", "Generator Overspeed Alarm"))
        Rows.NewGroup("过速旁通", "過速旁通", "Overspeed Bypass")
        Rows.Number(t, 7, Lan("过速旁通", "過速旁通", "Overspeed Bypass"), 0, 65535)
        Rows.Number(t, 8, Lan("旁通点", "旁通點", "Bypass Point"), 0, 65535, "r/min")
        ' Word 9 gets an explicit caption through Rows.Word. Words 11-13 and 15 get none.
        Rows.Word(t, 9, Lan("过速旁通(参数 9)", "過速旁通(參數 9)", "Overspeed By-Pass (Word 9)"))
        Rows.Number(t, 10, Lan("时间延时", "時間延時", "Delay"), 0, 65535, "s")
        Rows.Word(t, 11)
        Rows.Word(t, 12)
        Rows.Word(t, 13)
        Rows.NewGroup("隔离", "隔離", "Isolation")
        Rows.Number(t, 14, Lan("发电机进入隔离的灵敏度", "發電機進入隔離的靈敏度", "Isolation Sensor Setting"), 0, 65535)
        Rows.Word(t, 15)
        Rows.Number(t, 16, Lan("隔离后脱扣直接停机", "隔離後脫扣直接停機", "Trip to Stop after Isolation"), 0, 65535)
        Rows.Check(t, 17, Lan("触发隔离旁通报警", "觸發隔離旁通報警", "Isolation Bypass Alarm"))
    End Sub
End Class
