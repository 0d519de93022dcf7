Imports NorleNix
Imports HEM4100EX_Reserved

''' <summary>
''' The HEM4100EX_Reserved calibration pages: setting the controller clock and writing the factory
''' coefficients through the communication cycle's calibration write.
''' </summary>
<Collection("UI")>
Public Class CalibrateTests

    Private Shared Function Fc6(ByVal s As StandIn) As String()
        Return s.Log.Where(Function(l) l.StartsWith("fc6")).ToArray()
    End Function

    <Fact>
    Public Sub Calibration_SetsTheClockAndWritesChangedCoefficients()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Dim w As Frm_Main = s.Connect(New ACC4100("HEM4100EX_Reserved"))
            Try
                Dim adjust = w.TreeView1.Nodes("Adjust")
                w.TreeView1.SelectedNode = adjust.Nodes("TimeAdjust")
                Dim clock As Frm_Calibrate_DateTime = Common.fr
                ' Waits for the first clock read to reach the page before anything is changed.
                Assert.True(Dialogs.Pump(Function() clock.LblV_Clock.Text = "2026-12-14 星期一 10:30:00"))
                clock.DateTimePicker1.Value = New DateTime(2027, 1, 2, 3, 4, 5)
                ' The set-clock click asks for a password in an input box; Dialogs types "1234"
                ' into it and accepts it.
                Dialogs.Answer(DialogResult.OK, "1234")
                clock.Button2.PerformClick()
                ' WriteJZData drops back to 0 once the communication cycle has sent the
                ' calibration write, so the log is complete only after this.
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.WriteJZData = 0))
                ' The picked time goes out as seven single-register writes to 121–127: two-digit
                ' year, month, day, weekday (6, matching the 星期六 shown later), hour, minute and
                ' second.
                Assert.Equal({"fc6 write 121 = 27", "fc6 write 122 = 1", "fc6 write 123 = 2", "fc6 write 124 = 6", "fc6 write 125 = 3", "fc6 write 126 = 4", "fc6 write 127 = 5"}, Fc6(s))
                ' The label changes only when the clock is read again, so the test pumps until it
                ' does.
                Assert.True(Dialogs.Pump(Function() clock.LblV_Clock.Text = "2027-01-02 星期六 03:04:05"))

                ' the coefficients page is reached from the tree and writes only what changed
                w.TreeView1.SelectedNode = adjust.Nodes("DataAdjust")
                Dim coef As Frm_Calibrate_VoltCurrent = Common.fr
                ' Item 24 showing 1240 means the coefficients have been read in; the edits come
                ' after this so that the values read in do not replace them.
                Assert.True(Dialogs.Pump(Function() coef.NumValue(24).Value = 1240))
                coef.NumValue(3).Value = 1555
                coef.NumValue(10).Value = 777
                ' Clearing the log here means Fc6 sees only this page's writes.
                s.ClearLog()
                ' The password "9" is refused.
                Dialogs.Answer(DialogResult.OK, "9")
                coef.Button1.PerformClick()
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.WriteJZData = 0))
                Assert.Contains("密码错误或无权操作!", Dialogs.Texts)
                ' A refused password sends no register writes at all.
                Assert.Empty(Fc6(s))
                ' The same values are set again before the retry with the right password.
                coef.NumValue(3).Value = 1555
                coef.NumValue(10).Value = 777
                Dialogs.Answer(DialogResult.OK, "1234")
                coef.Button1.PerformClick()
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.WriteJZData = 0))
                ' Only the two changed items are written, each at 9000 plus its index: item 3 goes
                ' to 9003 and item 10 goes to 9010.
                Assert.Equal({"fc6 write 9003 = 1555", "fc6 write 9010 = 777"}, Fc6(s))
                ' The label follows the controller's value only after a later read.
                Assert.True(Dialogs.Pump(Function() coef.LblV(3).Text = "1555"))
                w.TreeView1.SelectedNode = w.TreeView1.Nodes("Monitor")
                ' Leaving the page for the Monitor node ends the coefficient reads.
                Assert.False(Common.ComCmd.ReadJZData)
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
