Imports NorleNix
Imports HEM4100EX_Reserved

''' <summary>
''' The HEM4100EX_Reserved program (002): the Modbus link, the configuration file and the
''' configuration read and write from the main window, against the controller stand-in.
''' </summary>
<Collection("UI")>
Public Class ReservedTests

    Private Shared Function Fc6(ByVal s As StandIn) As String()
        Return s.Log.Where(Function(l) l.StartsWith("fc6")).ToArray()
    End Function

    <Fact>
    Public Sub ReadWriteData_TalksModbusToTheController()
        Using s As New StandIn("HEM4100EX_Reserved.dat")
            Dim p As New ACC4100("HEM4100EX_Reserved")
            Assert.True(Common_ACC4100.ReadWriteData(1, 3, 3100, 57, 0))
            Assert.Equal({34US, 0US, 1000US, 1200US}, Define_ACC4100.InData.Take(4))
            ' more than 125 words go as several requests
            Assert.True(Common_ACC4100.ReadWriteData(1, 3, 1200, 371, 0))
            Assert.Equal(371, Define_ACC4100.InData.Length)
            Assert.Equal(5US, Define_ACC4100.InData(96))
            Assert.Contains("fc3 read 1325 count 125", s.Log)
            ' writes go to address 0 and are answered
            Assert.True(Common_ACC4100.ReadWriteData(0, 6, 3000, 9, 0))
            Assert.True(Common_ACC4100.ReadWriteData(1, 3, 3000, 1, 0))
            Assert.Equal(9US, Define_ACC4100.InData(0))
            Assert.True(Common_ACC4100.ReadWriteData(1, 5, 3, &HFF00, 0))
            Assert.Contains("fc5 coil 3 = FF00", s.Log)
            ' no reply is a failure and marks the link down until the next answer
            Assert.False(Common_ACC4100.ReadWriteData(7, 3, 0, 1, 0))
            Assert.True(Common.Com_Err)
            Assert.True(Common_ACC4100.ReadWriteData(1, 3, 0, 1, 0))
            Assert.False(Common.Com_Err)
            ' a reply that came while a handler inside the wait held a message box open past the timeout is taken
            Dim hold As New Timer With {.Interval = 1}
            AddHandler hold.Tick, Sub()
                                      hold.Stop()
                                      Dialogs.Pump(Function() False, 2)
                                  End Sub
            hold.Start()
            Threading.Thread.Sleep(50)
            Assert.True(Common_ACC4100.ReadWriteData(1, 3, 3000, 1, 0))
            Assert.Equal(9US, Define_ACC4100.InData(0))
        End Using
    End Sub

    <Fact>
    Public Sub Labels_FillAllTenWordsAndKeepTheTables()
        Dim p As New ACC4100("HEM4100EX_Reserved")
        Dim maintain As BigConfig = Define_ACC4100.BigConfig_Maintain
        Define_ACC4100.ZK.StrWord = "泵"
        Define_ACC4100.ZK.OtherStrWord = "甲"
        Define_ACC4100.ZK.LabelStrWord = ""
        Try
            ' one table character and one ASCII character: the words after them are all spaces
            maintain.ConfigList(159).IndataValue = &H5453
            RWWords_ACC4100.string_Conversion_A("泵A", maintain, 150)
            Assert.Equal({&HFAUS, &H2041US, &H2020US}, {150, 151, 159}.Select(Function(i) maintain.ConfigList(i).IndataValue))
            ' a character in no table is stored as two spaces
            RWWords_ACC4100.string_Conversion_A("ü", maintain, 150)
            Assert.Equal(&H2020US, maintain.ConfigList(150).IndataValue)
            ' a wide character with no room left in the 22 slots becomes a space, not a table entry
            Define_ACC4100.ZK.MenuString = ""
            RWWords_ACC4100.WriteZiKu(New String("A"c, 21) & "中")
            Assert.Equal("甲", Define_ACC4100.ZK.OtherStrWord)
            Assert.EndsWith("4120", Define_ACC4100.ZK.MenuString)
        Finally
            Define_ACC4100.ZK.StrWord = ""
            Define_ACC4100.ZK.OtherStrWord = ""
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationFile_SavesAndLoadsAndRefusesOtherControllers()
        ' the defaults are restored whole, the correlated-sensor word too
        InitValue_ACC4100.InitValue_Config_Sensor(367) = 3
        Dim p As New ACC4100("HEM4100EX_Reserved")
        Assert.Equal(0US, Define_ACC4100.BigConfig_Sensor.ConfigList(367).InitValue)
        Common.fr = New Form
        Common.frmMain = New Form
        Dim file As String = IO.Path.GetTempFileName() & ".hgm"
        Define_ACC4100.BigConfig_Timer.ConfigList(4).IndataValue = 6
        Define_ACC4100.Config_string.维护8标签 = "Pump A"
        Assert.True(p.SaveFile(file))
        Assert.False(p.SaveFile(file & ".xml"))
        Define_ACC4100.BigConfig_Timer.ConfigList(4).IndataValue = 8
        Define_ACC4100.Config_string.维护8标签 = ""
        Assert.True(p.LoadFile(file))
        Assert.Equal(6US, Define_ACC4100.BigConfig_Timer.ConfigList(4).IndataValue)
        Assert.Equal("Pump A", Define_ACC4100.Config_string.维护8标签)

        Dim other As String = file & "2.hgm"
        IO.File.WriteAllText(other, IO.File.ReadAllText(file).Replace(">HEM4100EX_Reserved<", ">HEM4100EX_M<"))
        Define_ACC4100.BigConfig_Timer.ConfigList(4).IndataValue = 8
        Assert.False(p.LoadFile(other))
        Assert.Equal(8US, Define_ACC4100.BigConfig_Timer.ConfigList(4).IndataValue)
    End Sub

    <Fact>
    Public Sub WriteConfig_WritesChangedWordsAndACancelDoesNotStick()
        Using s As New StandIn("HEM4100EX_Reserved.dat")
            Dim p As New ACC4100("HEM4100EX_Reserved")
            Common.ProgressBar = New ProgressBar
            Dim timer As BigConfig = Define_ACC4100.BigConfig_Timer
            Assert.True(timer.ReadConfig())
            Assert.Equal(6US, timer.ConfigList(4).IndataValue)
            timer.ConfigList(5).IndataValue = 12
            s.ClearLog()
            Assert.True(timer.WriteConfig(0, 10))
            Assert.Equal({"fc6 write 3005 = 12"}, Fc6(s))

            ' cancelled at a changed word: nothing written, and the next write is not cancelled
            timer.ConfigList(0).IndataValue = 2
            Common.CancelFlag = True
            s.ClearLog()
            Assert.False(timer.WriteConfig(0, 10))
            Assert.Empty(Fc6(s))
            Assert.False(Common.CancelFlag)
            Assert.True(timer.WriteConfig(0, 10))
            Assert.Contains("fc6 write 3000 = 2", Fc6(s))
        End Using
    End Sub

    <Fact>
    Public Sub MainWindow_ReadsAndWritesTheConfiguration()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Common.Language = Common._Language.简体中文
            Dim w As New Frm_Main(New ACC4100("HEM4100EX_Reserved"))
            Try
                MainWindowJob(s, w)
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MainWindow_WritesALabelWithItsNewCharacters()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Dim w As Frm_Main = s.Connect(New ACC4100("HEM4100EX_Reserved"))
            Try
                w.TreeView1.SelectedNode = w.TreeView1.Nodes("Config").Nodes("Maintenance").Nodes("Maintenance8")
                Dim page As Frm_Maintain = Common.fr
                page.TextBox1.Text = "泵A"
                s.ClearLog()
                Dialogs.Answer(DialogResult.OK, "1234")
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Contains("模块配置写入完成!", Dialogs.Texts)
                Dim log = s.Log
                ' the glyph of the new character goes to flash, its code to the character table
                Assert.Contains("fc9 flash 0x803E000 op 1", log)
                Assert.Contains(log, Function(l) l.StartsWith("fc10 bytes 0x803E000 count 24"))
                Assert.Contains("fc10 bytes 0x4E22 count 6: 00 00 00 00 00 01", log)
                Assert.Contains("fc10 bytes 0x4E28 count 2: 6C F5", log)
                ' the label words: the table character (lead 250, index 0), then "A", then spaces
                Assert.Contains("fc6 write 3350 = " & &HFA, log)
                Assert.Contains("fc6 write 3351 = " & &H2041, log)

                ' a second label with new characters in the same run is uploaded too
                w.TreeView1.SelectedNode = w.TreeView1.Nodes("Config").Nodes("Maintenance").Nodes("Maintenance9")
                CType(Common.fr, Frm_Maintain).TextBox1.Text = "空泵"
                s.ClearLog()
                Dialogs.Answer(DialogResult.OK, "1234")
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Contains("fc9 flash 0x803E000 op 1", s.Log)
                ' a flash command that gets no answer fails
                w.Timer1.Stop()
                Assert.False(RWWords_ACC4100.ReadWriteZiKu(5, 9, &H803E000UL, 0))
                w.BtnConnect.PerformClick()
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
            ' after a restart both labels read back whole
            w = s.Connect(New ACC4100("HEM4100EX_Reserved"))
            Try
                Dialogs.Answer(DialogResult.OK)
                w.MenuRead.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
                Assert.Equal({"泵A", "空泵"}, {Define_ACC4100.Config_string.维护8标签.Trim, Define_ACC4100.Config_string.维护9标签.Trim})
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub

    Private Sub MainWindowJob(ByVal s As StandIn, ByVal w As Frm_Main)
        w.Show()
        Assert.IsType(Of Frm_Module)(Common.fr)
        Assert.Equal("模块配置", w.TreeView1.Nodes(0).Text)
        w.CmbPort.Text = s.Port
        w.BtnConnect.PerformClick()
        ' the cycle starts with a reset that drops any command, then polls
        Assert.True(Dialogs.Pump(Function() s.Log.Contains("fc3 read 0 count 48")))
        Dialogs.Answer(DialogResult.OK)
        w.MenuRead.PerformClick()
        Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
        Assert.Contains("读取配置完成!", Dialogs.Texts)
        Assert.StartsWith("HEM4100EX_Reserved  V", w.Text)
        Dim page As Frm_Module = Common.fr
        Assert.Equal(7L, page.EditConfig_2.CValue)

        ' a changed value reaches the controller, once the password is right
        page.EditConfig_2.CValue = 9
        Dialogs.Answer(DialogResult.OK, "1")
        w.MenuWrite.PerformClick()
        Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
        Assert.Contains("密码错误或无权操作!", Dialogs.Texts)
        Assert.Contains("HEM4100EX_Reserved", Dialogs.Captions)
        Assert.Empty(Fc6(s))
        Dialogs.Answer(DialogResult.OK, "1234")
        w.MenuWrite.PerformClick()
        Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
        Dialogs.Stop()
        Assert.Contains("模块配置写入完成!", Dialogs.Texts)
        Assert.Equal({"fc6 write 1105 = 9"}, Fc6(s))
        w.BtnConnect.PerformClick()
    End Sub
End Class
