''' <summary>
''' 定时器设置：Timer 第 0-13 字，按 InitValue 的说明。
''' </summary>
Public Class Frm_StateDelay
    Private Rows As ConfigRows

    Private Sub Frm_StateDelay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' Rows is created in Linguister, so it must run before ReadValue.
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Dim t As BigConfig = BigConfig_Timer
        Rows = New ConfigRows(Me)
        Rows.NewGroup("起动马达", "起動馬達", "Starter Motors")
        ' Both motor words are limited to 1-5, so 0 cannot be entered.
        Rows.Number(t, 0, Lan("选择启动马达", "選擇啟動馬達", "Starter Motor"), 1, 5)
        Rows.Number(t, 1, Lan("马达数量", "馬達數量", "Number of Motors"), 1, 5)
        ' Words 2 and 3 are shown as check boxes, not numbers.
        Rows.Check(t, 2, Lan("外部切换马达", "外部切換馬達", "External Motor Switching"))
        Rows.Check(t, 3, Lan("起动机起动(否则为空气压力起动)", "起動機起動(否則為空氣壓力起動)", "Starter Crank (else Air Start)"))
        ' The crank attempt count is capped at 15.
        Rows.Number(t, 4, Lan("起动最大次数", "起動最大次數", "Crank Attempts"), 0, 15)
        Rows.NewGroup("定时器", "定時器", "Timers")
        ' The crank rest, preheat and transition timers (words 5-9) are capped at 250 s.
        Rows.Number(t, 5, Lan("起动间隔(awu)", "起動間隔(awu)", "Crank Rest (awu)"), 0, 250, "s")
        Rows.Number(t, 6, Lan("起动间隔(rs1)", "起動間隔(rs1)", "Crank Rest (rs1)"), 0, 250, "s")
        Rows.Number(t, 7, Lan("起动间隔(rs2)", "起動間隔(rs2)", "Crank Rest (rs2)"), 0, 250, "s")
        Rows.Number(t, 8, Lan("起动前预热时间", "起動前預熱時間", "Preheat"), 0, 250, "s")
        Rows.Number(t, 9, Lan("发动机加载过渡时间", "發動機加載過渡時間", "Load Transition"), 0, 250, "s")
        ' Words 10-13 accept the full 0-65535 s range, unlike the timers above.
        Rows.Number(t, 10, Lan("旁通关闭延时", "旁通關閉延時", "Bypass Close Delay"), 0, 65535, "s")
        Rows.Number(t, 11, Lan("安全停机倒计时", "安全停機倒計時", "Safe Shutdown Countdown"), 0, 65535, "s")
        Rows.Number(t, 12, Lan("停机后油泵运行时间", "停機後油泵運行時間", "Oil Pump Run After Stop"), 0, 65535, "s")
        Rows.Number(t, 13, Lan("停机后冷却泵运行时间", "停機後冷卻泵運行時間", "Cooling Pump Run After Stop"), 0, 65535, "s")
    End Sub
End Class
