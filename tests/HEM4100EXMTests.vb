Imports NorleNix
Imports HEM4100EX_M

''' <summary>
''' The HEM4100EX_M program (001): its monitor page, remote commands and the remote-control lock,
''' and the configuration read and write, against the controller stand-in.
''' </summary>
<Collection("UI")>
Public Class HEM4100EXMTests

    ''' <summary>
    ''' OnClick is protected, so it is invoked through reflection to raise the picture box's Click
    ''' as a user click would.
    ''' </summary>
    Private Shared Sub Click(ByVal pic As PictureBox)
        pic.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Monitor_ShowsTheControllerAndSendsCommands()
        Using s As New StandIn("HEM4100EX_M.dat", False)
            Dim w As Frm_Main = s.Connect(New HEM4100EX("HEM4100EX_M"))
            Try
                Dim page As Frm_GensState = Common.fr
                ' the unit comes from the bypass block, read on the first poll
                Assert.True(Dialogs.Pump(Function() page.LblV_11.Text = "12bar"))
                ' The temperature text ends with a space after the unit.
                Assert.Equal("-5℃ ", page.LblV_12.Text)
                Assert.Equal("320/13", page.Label2.Text)
                Assert.Equal("30s", page.LblV_114.Text)
                Assert.Equal("456:07:08", page.LblV_52.Text)
                Assert.Equal("2026-12-14(1)", page.LblV_101.Text)
                Assert.Equal(1, page.ListBox1.Items.Count)
                Assert.Equal(1, page.ListBox4.Items.Count)

                ' auto, manual, reset, load, unload, then output 1 on and off
                For Each pic As PictureBox In {page.PictureBox_Auto, page.PictureBox_Manual, page.PictureBox_Reset, page.PictureBox_Load, page.PictureBox_Unload}
                    Click(pic)
                    Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
                Next
                page.Btn_11.PerformClick()
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
                page.Btn_12.PerformClick()
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
                ' Coils in click order: auto 3, manual 4, reset 12, load 5, unload 6. Output 1 is
                ' coil 17, switched on with FF00 and off with 0000.
                Assert.Equal({"fc5 coil 3 = FF00", "fc5 coil 4 = FF00", "fc5 coil 12 = FF00", "fc5 coil 5 = FF00", "fc5 coil 6 = FF00", "fc5 coil 17 = FF00", "fc5 coil 17 = 0000"},
                             s.Log.Where(Function(l) l.StartsWith("fc5")))

                ' remote control disabled in the module block (item 7): commands are refused
                w.Timer1.Stop()
                ' Register 1107 is item 7 of the module block that starts at 1100; it is set to 1
                ' while polling is paused.
                Assert.True(Common_HEM4100EX.ReadWriteData(0, 6, 1107, 1, 0))
                w.Timer1.Start()
                s.ClearLog()
                ' The test waits for the module block (1100, 13 registers) to be read again, so
                ' the page sees the new value.
                Assert.True(Dialogs.Pump(Function() s.Log.Contains("fc3 read 1100 count 13")))
                Dialogs.Answer(DialogResult.OK)
                Click(page.PictureBox_Auto)
                Assert.True(Dialogs.Pump(Function() Common.ComCmd.RemoteControl = 0))
                Assert.Contains("遥控不使能", Dialogs.Texts)
                ' The refused command sends no coil write.
                Assert.DoesNotContain(s.Log, Function(l) l.StartsWith("fc5"))
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Configuration_ReadsFiveBlocksWritesNothingUnchangedAndKeepsAFile()
        Using s As New StandIn("HEM4100EX_M.dat", False)
            Dim plugin As New HEM4100EX("HEM4100EX_M")
            Dim w As Frm_Main = s.Connect(plugin)
            Try
                ' One Answer with "318" stays active for both the read and the write that follows.
                Dialogs.Answer(DialogResult.OK, "318")
                w.MenuRead.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
                Assert.Contains("读取配置完成!", Dialogs.Texts)
                ' Item 11 of the bypass block holds 250 after the read.
                Assert.Equal(250US, Define_HEM4100EX.BigConfig_Bypass.ConfigList(11).IndataValue)
                ' The read covers five blocks, each given as a start register and a count.
                For Each block As String In {"fc3 read 1000 count 27", "fc3 read 1100 count 13", "fc3 read 1325 count 125", "fc3 read 2000 count 90", "fc3 read 2500 count 14"}
                    Assert.Contains(block, s.Log)
                Next
                s.ClearLog()
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Contains("模块配置写入完成!", Dialogs.Texts)
                ' Writing back an unchanged configuration sends no register writes.
                Assert.DoesNotContain(s.Log, Function(l) l.StartsWith("fc6"))

                ' a saved file brings the configuration back to a controller that holds other values
                Dim file As String = IO.Path.GetTempFileName() & ".hgm"
                ' The label is set before saving, so the file carries "Tank".
                Define_HEM4100EX.Config_string.传感器6字符串 = "Tank"
                Assert.True(plugin.SaveFile(file))
                w.Timer1.Stop()
                ' Four words are overwritten with 77, so the controller no longer matches the
                ' saved file.
                For Each word In {1003, 1108, 1210, 2503}
                    Assert.True(Common_HEM4100EX.ReadWriteData(0, 6, word, 77, 0))
                Next
                w.Timer1.Start()
                ' After this read, the program holds the controller's 77s.
                w.MenuRead.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
                ' A copy whose model name is replaced with another program's name is refused by
                ' LoadFile.
                IO.File.WriteAllText(file & "2.hgm", IO.File.ReadAllText(file).Replace(">HEM4100EX_M<", ">HEM4100EX_Reserved<"))
                Assert.False(plugin.LoadFile(file & "2.hgm"))
                Assert.True(plugin.LoadFile(file))
                Assert.Equal("Tank", Define_HEM4100EX.Config_string.传感器6字符串)
                s.ClearLog()
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                ' After loading the file, the write puts the saved values back in place of the
                ' 77s, for example 5 in 1003.
                For Each line As String In {"fc6 write 1003 = 5", "fc6 write 1108 = 5", "fc6 write 1210 = 95", "fc6 write 2503 = 2"}
                    Assert.Contains(line, s.Log)
                Next

                ' a new label character can only be written over USB
                s.ClearLog()
                ' The label gets characters that the earlier label did not have.
                Define_HEM4100EX.Config_string.传感器1字符串 = "温度A"
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Contains(Dialogs.Texts, Function(t) t.StartsWith("用户自定义标签中存在新的字符"))
                ' The refused write sends neither single-register nor multi-register writes.
                Assert.DoesNotContain(s.Log, Function(l) l.StartsWith("fc6") OrElse l.StartsWith("fc10"))

                ' a flash command that gets no answer fails
                w.Timer1.Stop()
                ' The poll timer is paused so that only this call uses the link.
                Assert.False(RWWords_HEM4100EX.ReadWriteZiKu(5, 9, &H803F000UL, 0))
                w.Timer1.Start()
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
