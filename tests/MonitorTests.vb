Imports NorleNix
Imports HEM4100EX_Reserved

''' <summary>
''' The HEM4100EX_Reserved monitor page (Frm_GensState): live values, status pictures, alarm lists
''' and remote commands, against the controller stand-in.
''' </summary>
<Collection("UI")>
Public Class MonitorTests

    ''' <summary>
    ''' A box counts as lit when its top-left pixel is mostly green (G above 150, R below 100); any
    ''' other colour counts as off.
    ''' </summary>
    Private Shared Function Lit(ByVal pic As PictureBox) As Boolean
        Dim c As Color = CType(pic.Image, Bitmap).GetPixel(0, 0)
        Return c.G > 150 AndAlso c.R < 100
    End Function

    <Fact>
    Public Sub EngineStatus_ShowsTheControllerAndSendsCommands()
        Dim s As New StandIn("HEM4100EX_Reserved.dat", False)
        Dim w As Frm_Main = s.Connect(New ACC4100("HEM4100EX_Reserved"))
        Try
            Dialogs.Answer(DialogResult.OK)
            w.MenuRead.PerformClick()
            ' The configuration is read before the monitor page is opened.
            Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
            w.TreeView1.SelectedNode = w.TreeView1.Nodes("Monitor").Nodes("Engine Status")
            Dim page As Frm_GensState = Common.fr
            ' StartsWith is used because the unit follows the speed value.
            Assert.True(Dialogs.Pump(Function() page.LblV_11.Text.StartsWith("1500")))
            ' Both units are shown: 85 × 9 / 5 + 32 = 185 °F.
            Assert.Equal("85°C,185°F", page.LblV_20.Text)
            ' 350 kPa is 3.50 bar and 350 × 0.145 = 50.75 psi.
            Assert.Equal("350kPa,3.50bar,50.75psi", page.LblV_21.Text)
            ' 82 °C is 179.6 °F, which is shown rounded as 180.
            Assert.Equal("82°C,180°F", page.LblV_32.Text)
            Assert.Equal("正常运行", page.LblV_111.Text)
            Assert.Equal("123:45:06", page.LblV_51.Text)
            Assert.Equal("12", page.LblV_53.Text)
            Assert.Equal("2026-12-14(1)", page.LblV_101.Text)
            Assert.Equal("10:30:00", page.LblV_102.Text)
            Assert.Equal("499:59:00", page.LblV_1201.Text)
            ' inputs 1 and 2 closed, crank output and outputs 1 and 3 on
            Assert.Equal({True, True, False, False, False}, {page.Pic_Input1, page.Pic_Input2, page.Pic_Input3, page.Pic_Input4, page.Pic_Input5}.Select(AddressOf Lit))
            Assert.Equal({True, False, True, False, False, False}, {page.Pic_Output1, page.Pic_Output2, page.Pic_Output3, page.Pic_Output4, page.Pic_Output5, page.Pic_Output6}.Select(AddressOf Lit))
            Assert.True(Lit(page.Pic_Start))
            Assert.Contains("紧急停机报警", page.ListBox1.Items.Cast(Of String))
            Assert.Contains("发动机超速警告", page.ListBox4.Items.Cast(Of String))
            Assert.Contains("输入口1指示", page.ListBox5.Items.Cast(Of String))
            ' output 4 is remote-controlled, so only it shows its buttons
            Assert.Equal("4  远程控制", page.LblC_84.Text)
            Assert.True(page.Btn_41.Visible)
            Assert.False(page.Btn_31.Visible)
            Assert.Equal("输出", page.Btn_41.Text)

            ' commands: start, stop, load, alarm reset, maintenance, then output 4 on and off
            For Each pic As PictureBox In {page.PictureBox14, page.PictureBox10, page.PictureBox11, page.PictureBox12, page.PictureBox13}
                pic.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {EventArgs.Empty})
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
            Next
            page.Btn_41.PerformClick()
            Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
            page.Btn_42.PerformClick()
            Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
            Assert.Equal({"fc5 coil 0 = FF00", "fc5 coil 1 = FF00", "fc5 coil 3 = FF00", "fc5 coil 4 = FF00", "fc5 coil 5 = FF00", "fc5 coil 23 = FF00", "fc5 coil 23 = 0000"},
                         s.Log.Where(Function(l) l.StartsWith("fc5")))

            ' 32 shutdowns, warnings and indications at once are all listed
            w.Timer1.Stop()
            ' Six 16-bit words of &HFFFF set 96 flags, which shows up as 32 entries in each of the
            ' three lists.
            For Each word In {1, 2, 20, 21, 32, 33}
                Assert.True(Common_ACC4100.ReadWriteData(0, 6, word, &HFFFF, 0))
            Next
            w.Timer1.Start()
            Assert.True(Dialogs.Pump(Function() page.ListBox1.Items.Count = 32 AndAlso page.ListBox4.Items.Count = 32 AndAlso page.ListBox5.Items.Count = 32))

            ' the link goes down: the page clears its values and locks the commands
            s.Dispose()
            Assert.True(Dialogs.Pump(Function() page.LblV_11.Text = "- - -"))
            Assert.False(page.Panel2.Enabled)
            Assert.Equal("- - -", page.LblV_20.Text)
        Finally
            Dialogs.Stop()
            w.Close()
            s.Dispose()
        End Try
    End Sub
End Class
