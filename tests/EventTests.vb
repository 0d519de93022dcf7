Imports NorleNix
Imports HEM4100EX_Reserved

''' <summary>
''' The HEM4100EX_Reserved event log page (Frm_Event): reading and clearing the controller's event
''' log through the communication cycle.
''' </summary>
<Collection("UI")>
Public Class EventTests

    <Fact>
    Public Sub EventLog_ReadsNewestFirstAndClearsWithThePassword()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Dim w As Frm_Main = s.Connect(New ACC4100("HEM4100EX_Reserved"))
            Try
                ' Selecting the tree node makes the main window put the page into Common.fr.
                w.TreeView1.SelectedNode = w.TreeView1.Nodes("Monitor").Nodes("Event Log and Module Info")
                Dim page As Frm_Event = Common.fr
                ' The OK answer closes the message that reports a successful read.
                Dialogs.Answer(DialogResult.OK)
                page.Button1.PerformClick()
                Assert.True(Dialogs.Pump(Function() page.ListView1.Items.Count = 4))
                Assert.Contains("读历史记录成功", Dialogs.Texts)
                ' For each row, subitems 1 to 4 are joined: event group, event, date and time.
                ' Subitem 0 is skipped.
                Dim rows = page.ListView1.Items.Cast(Of ListViewItem).Select(Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Take(4).Select(Function(c) c.Text))).ToArray()
                ' The rows run from the latest time to the earliest.
                Assert.Equal({"警 告 报 警|充电失败警告|2026-12-14|10:00:30",
                              "停机报警|发动机超速停机|2026-12-14|09:05:00",
                              "开停机事件|手动停机|2026-12-13|12:30:15",
                              "开停机事件|手动开机|2026-12-13|08:00:00"}, rows)
                ' The module info labels fill in after the log has been read.
                Assert.True(Dialogs.Pump(Function() page.LblV_1.Text = "4100"))
                Assert.Equal("2026-11-30", page.LblV_4.Text)

                ' a wrong password refuses the clear; the right one empties the log
                Dialogs.Answer(DialogResult.OK, "4321")
                page.Button2.PerformClick()
                ' ClrEventLog goes back to False when the cycle has handled the request, whether
                ' the password was refused or accepted.
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.ClrEventLog))
                Assert.Contains("密码错误或无权操作!", Dialogs.Texts)
                ' A refused password writes nothing.
                Assert.DoesNotContain(s.Log, Function(l) l.StartsWith("fc6"))
                Dialogs.Answer(DialogResult.OK, "1234")
                page.Button2.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.ClrEventLog))
                Assert.Contains("清除历史记录成功", Dialogs.Texts)
                ' Clearing writes 0 to registers 10000 and 10001 and to nothing else.
                Assert.Equal({"fc6 write 10000 = 0", "fc6 write 10001 = 0"}, s.Log.Where(Function(l) l.StartsWith("fc6")))
                ' The list empties once the cleared log has been read back.
                Assert.True(Dialogs.Pump(Function() page.ListView1.Items.Count = 0))
                Dialogs.Stop()
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
