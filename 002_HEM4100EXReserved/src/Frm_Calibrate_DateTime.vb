Imports NorleNix.Common

''' <summary>
''' 日期/时间及累计数据：显示模块时钟(实时数据 73-79)与累计数据，设置时钟时把年、月、日、星期、
''' 时、分、秒按实时数据的顺序写到时钟自己的寄存器(JianKongAddr+73 起)，密码由通讯周期第 9 步检查。
''' </summary>
Public Class Frm_Calibrate_DateTime
    ''' <summary>累计数据：运行时间、停机时间、开机次数、累计油耗、维护 1-10 剩余时间</summary>
    Private LblC(13), LblV(13) As Label

    Private Sub Frm_Calibrate_DateTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 13
            ' Each of the 14 rows sits 24 px below the one before. Rows 0-3 are the fixed totals
            ' and rows 4-13 are the ten maintenance timers.
            LblC(i) = New Label With {.ForeColor = Color.Black, .Location = New Point(10, 24 + 24 * i), .Size = New Size(180, 20)}
            LblV(i) = New Label With {.ForeColor = Color.Sienna, .Location = New Point(194, 24 + 24 * i), .Size = New Size(200, 20), .Text = "- - -"}
            GroupBox2.Controls.Add(LblC(i))
            GroupBox2.Controls.Add(LblV(i))
        Next
        DateTimePicker1.Value = Now
        Linguister()
        ' The timer starts only after Linguister has set the captions, so the first tick never
        ' fills rows that still have no caption.
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_Calibrate_DateTime_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WriteClock(Now)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        WriteClock(DateTimePicker1.Value)
    End Sub

    Private Sub WriteClock(ByVal t As DateTime)
        ' The order matches real-time words 73-79. The year keeps two digits (2024 gives 24), and
        ' DayOfWeek gives 0 for Sunday.
        JZDataBuf = New Long() {t.Year Mod 100, t.Month, t.Day, t.DayOfWeek, t.Hour, t.Minute, t.Second}
        ' Setting WriteJZData to the target address hands JZDataBuf to the communication cycle.
        ' The buffer therefore has to be filled before this line.
        ComCmd.WriteJZData = Mod_Enum_ACC4100.JianKongAddr + 73
    End Sub

    Private Shared Function Hms(ByVal i As Integer) As String
        ' Three consecutive words are read as hours, minutes and seconds. Hours are unpadded and
        ' the other two get two digits, so 1234, 5, 7 gives "1234:05:07".
        Return Format(RealTimeData(i), "######0:") & Format(RealTimeData(i + 1), "00:") & Format(RealTimeData(i + 2), "00")
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On a link or data error, every value reads "- - -" and no stale data is shown.
        If Com_Err Or ComData_Err Then
            LblV_Clock.Text = "- - -"
            For Each lbl As Label In LblV
                lbl.Text = "- - -"
            Next
            Exit Sub
        End If
        ' Mod 100 keeps each field to two digits, and the year gets "20" in front. Word 76 is
        ' turned into a weekday name by GetDisplayStr.
        LblV_Clock.Text = "20" & Format(RealTimeData(73) Mod 100, "00") & "-" & Format(RealTimeData(74) Mod 100, "00") & "-" & Format(RealTimeData(75) Mod 100, "00") &
            " " & GetDisplayStr(WeekList_C, WeekList_TW, WeekList_E, RealTimeData(76)) & " " &
            Format(RealTimeData(77) Mod 100, "00") & ":" & Format(RealTimeData(78) Mod 100, "00") & ":" & Format(RealTimeData(79) Mod 100, "00")
        LblV(0).Text = Hms(80)
        LblV(1).Text = Hms(53)
        LblV(2).Text = RealTimeData(56)
        ' Total fuel is built from words 39 and 38, passed in that order, into one 32-bit number
        ' of litres.
        LblV(3).Text = SharedFun.CU16toU32(RealTimeData(39), RealTimeData(38)) & " L"
        For n As Integer = 0 To 9
            ' Maintenance 1-5 come from words 87, 90 … 99, and 6-10 from 112, 115 … 124. For
            ' example, n = 6 reads words 115-117.
            LblV(4 + n).Text = Hms(IIf(n < 5, 87 + 3 * n, 112 + 3 * (n - 5)))
        Next
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            GroupBox1.Text = "模块时钟"
            LblC_Clock.Text = "当前时间"
            Button1.Text = "同步PC时间"
            Button2.Text = "写入"
            GroupBox2.Text = "累计数据"
            SetTexts({"发动机运行时间", "发动机停机时间", "总开机次数", "累计油耗"}, "剩余时间")
        ElseIf Language = _Language.繁体中文 Then
            GroupBox1.Text = "模塊時鐘"
            LblC_Clock.Text = "當前時間"
            Button1.Text = "同步PC時間"
            Button2.Text = "寫入"
            GroupBox2.Text = "累計數據"
            SetTexts({"發動機運行時間", "發動機停機時間", "總開機次數", "累計油耗"}, "剩餘時間")
        Else
            GroupBox1.Text = "Module Clock"
            LblC_Clock.Text = "Current Time"
            Button1.Text = "Sync PC Time"
            Button2.Text = "Write"
            GroupBox2.Text = "Accumulation"
            SetTexts({"Running Time", "Stop Time", "Total Starts", "Total Fuel"}, " Remaining")
        End If
    End Sub

    Private Sub SetTexts(ByVal captions() As String, ByVal remaining As String)
        For i As Integer = 0 To 3
            LblC(i).Text = captions(i)
        Next
        For n As Integer = 1 To 10
            ' LblC 4-13 get maintenance names 1-10 followed by the suffix. The English suffix
            ' brings its own leading space.
            LblC(3 + n).Text = GetDisplayStr(Maintain_name_C, Maintain_name_TW, Maintain_name_E, n) & remaining
        Next
    End Sub
End Class
