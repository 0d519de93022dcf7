Imports NorleNix.Common

''' <summary>
''' 历史记录及模块信息：读取和清除事件记录(通讯周期的第 7、8 步)，显示实时数据中的模块信息
''' (型号 65、软件版本 66、硬件版本 67、发布日期 68-70、记录条数 72、时钟 73-79)。
''' </summary>
Public Class Frm_Event
    ''' <summary>读取或清除已交给通讯周期，完成后按 EventRecord 重新列出</summary>
    Private Reading As Boolean

    Private Sub Frm_Event_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' One timer both polls for a finished read or clear and refreshes the module information.
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_Event_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' 读取：通讯周期读完后把记录列出
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The bar is reset and shown for the new read.
        ProgressBar.Value = 0
        ProgressBar.Visible = True
        ' Reading makes Timer1 wait until the communication cycle has cleared ReadEventLog, and
        ' then list the records.
        Reading = True
        ComCmd.ReadEventLog = True
    End Sub

    ''' <summary>
    ''' 清除：确认后由通讯周期检查密码并清除
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only OK goes ahead. Cancel leaves the log and the list untouched.
        If MsgBox(Info(ParaSet_ACC4100.info_Text.清除历史记录提示), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Info(ParaSet_ACC4100.info_Text.提示)) = MsgBoxResult.Ok Then
            ComCmd.ClrEventLog = True
            ' After a clear the list is also rebuilt from EventRecord.
            Reading = True
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A request counts as finished once neither flag is set any more. This check comes before
        ' the error check, so the list is redrawn even while the link is down.
        If Reading AndAlso Not ComCmd.ReadEventLog AndAlso Not ComCmd.ClrEventLog Then
            Reading = False
            ShowRecords()
        End If
        ' A link or data error blanks all six information values.
        If Com_Err Or ComData_Err Then
            For Each lbl As Label In New Label() {LblV_1, LblV_2, LblV_3, LblV_4, LblV_5, LblV_6}
                lbl.Text = "- - -"
            Next
            Exit Sub
        End If
        LblV_1.Text = RealTimeData(65)
        LblV_2.Text = RealTimeData(66)
        LblV_3.Text = RealTimeData(67)
        ' The release date comes from words 68-70 as 20YY-MM-DD, so 24, 3, 5 shows as
        ' "2024-03-05".
        LblV_4.Text = "20" & Format(RealTimeData(68) Mod 100, "00") & "-" & Format(RealTimeData(69) Mod 100, "00") & "-" & Format(RealTimeData(70) Mod 100, "00")
        LblV_5.Text = RealTimeData(72)
        ' Unlike the date/time form, the clock here leaves out weekday word 76.
        LblV_6.Text = "20" & Format(RealTimeData(73) Mod 100, "00") & "-" & Format(RealTimeData(74) Mod 100, "00") & "-" & Format(RealTimeData(75) Mod 100, "00") & " " &
            Format(RealTimeData(77) Mod 100, "00") & ":" & Format(RealTimeData(78) Mod 100, "00") & ":" & Format(RealTimeData(79) Mod 100, "00")
    End Sub

    Private Sub ShowRecords()
        ListView1.Items.Clear()
        ' With no records read yet, the list is left empty.
        If EventRecord Is Nothing Then Exit Sub
        For i As Integer = 0 To EventRecord.Length - 1
            With EventRecord(i)
                ' The first column is a 1-based row number, not a value taken from the record.
                ListView1.Items.Add(New ListViewItem(New String() {i + 1, .EventType, .EventItem, .EventDate, .EventTime, .EventValue}))
            End With
        Next
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            GroupBox1.Text = "历史记录"
            GroupBox2.Text = "模块信息"
            Button1.Text = "读取"
            Button2.Text = "清除"
            SetTexts({"序号", "类型", "事件", "日期", "时间", "代码"}, {"型号", "软件版本", "硬件版本", "发布日期", "记录条数", "模块时钟"})
        ElseIf Language = _Language.繁体中文 Then
            GroupBox1.Text = "歷史記錄"
            GroupBox2.Text = "模塊信息"
            Button1.Text = "讀取"
            Button2.Text = "清除"
            SetTexts({"序號", "類型", "事件", "日期", "時間", "代碼"}, {"型號", "軟件版本", "硬件版本", "發布日期", "記錄條數", "模塊時鐘"})
        Else
            GroupBox1.Text = "Event Log"
            GroupBox2.Text = "Module Info"
            Button1.Text = "Read"
            Button2.Text = "Clear"
            SetTexts({"No.", "Type", "Event", "Date", "Time", "Code"}, {"Model", "Software Ver.", "Hardware Ver.", "Release Date", "Records", "Module Clock"})
        End If
    End Sub

    Private Sub SetTexts(ByVal columns() As String, ByVal captions() As String)
        ' columns must not hold more entries than ListView1 has columns, or Columns(i) fails.
        For i As Integer = 0 To columns.Length - 1
            ListView1.Columns(i).Text = columns(i)
        Next
        Dim lbls() As Label = {LblC_1, LblC_2, LblC_3, LblC_4, LblC_5, LblC_6}
        For i As Integer = 0 To lbls.Length - 1
            lbls(i).Text = captions(i)
        Next
    End Sub
End Class
