Imports NorleNix
Imports HEM4100EX_Reserved

''' <summary>
''' The HEM4100EX_Reserved configuration pages: what a page shows after a Read, and that its edits
''' reach the configuration through the page protocol and a Write sends exactly those words.
''' </summary>
<Collection("UI")>
Public Class PageTests

    Friend Shared Function Fc6(ByVal s As StandIn) As String()
        Return s.Log.Where(Function(l) l.StartsWith("fc6")).ToArray()
    End Function

    ''' <summary>
    ''' Walks the tree by node keys from the root and selects the last node; the selection makes the
    ''' main window show that page, which is then taken from Common.fr.
    ''' </summary>
    Friend Shared Function Open(ByVal w As Frm_Main, ByVal ParamArray path() As String) As Form
        Dim node As TreeNode = w.TreeView1.Nodes(path(0))
        For Each key As String In path.Skip(1)
            node = node.Nodes(key)
        Next
        w.TreeView1.SelectedNode = node
        Return Common.fr
    End Function

    ''' <summary>
    ''' Depth-first search of the nested controls, returning the first control of type T whose Text
    ''' is the caption, or, for an EditConfig_, whose CName is; Nothing when none matches.
    ''' </summary>
    Friend Shared Function Find(Of T As Control)(ByVal page As Control, ByVal caption As String) As T
        For Each c As Control In page.Controls
            If TypeOf c Is T AndAlso (c.Text = caption OrElse (TypeOf c Is EditConfig_ AndAlso CType(CObj(c), EditConfig_).CName = caption)) Then Return c
            Dim inner As T = Find(Of T)(c, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>The control of a row in the group box with the given caption.</summary>
    Friend Shared Function Row(Of T As Control)(ByVal page As Control, ByVal group As String, ByVal caption As String) As T
        ' Only the direct children of the named group box are searched: an EditConfig_ row is
        ' matched by CName, and a Panel row by its first child's text, with its second child
        ' returned as the editor.
        Dim box As GroupBox = Find(Of GroupBox)(page, group)
        For Each c As Control In box.Controls
            If TypeOf c Is T AndAlso TypeOf c Is EditConfig_ AndAlso CType(CObj(c), EditConfig_).CName = caption Then Return c
            If TypeOf c Is Panel AndAlso c.Controls(0).Text = caption Then Return c.Controls(1)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The OK answer is queued before Read so the completion message closes; the pump waits until
    ''' the RConfig flag clears, and the assertion fails if it never does.
    ''' </summary>
    Friend Shared Function Connected(ByVal s As StandIn) As Frm_Main
        Dim w As Frm_Main = s.Connect(New ACC4100("HEM4100EX_Reserved"))
        Dialogs.Answer(DialogResult.OK)
        w.MenuRead.PerformClick()
        Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
        Return w
    End Function

    <Fact>
    Public Sub TimerEngineAndAltPages_ShowTheControllerAndWriteTheirEdits()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Dim w As Frm_Main = Connected(s)
            Try
                Dim timer As Form = Open(w, "Config", "Timer")
                Assert.Equal(6L, Find(Of EditConfig_)(timer, "起动最大次数").CValue)
                Assert.Equal(30L, Find(Of EditConfig_)(timer, "安全停机倒计时").CValue)
                ' Edits are made on several pages before one Write, which must collect them all.
                Find(Of EditConfig_)(timer, "起动前预热时间").CValue = 15
                Dim speed As Form = Open(w, "Config", "Engine", "EngineSpend")
                Find(Of EditConfig_)(speed, "旁通点").CValue = 1150
                Dim volt As Form = Open(w, "Config", "Engine", "EngineBat")
                Find(Of EditConfig_)(volt, "参数 19").CValue = 601
                Dim alt As Form = Open(w, "Config", "Alt", "Alt2")
                Dim enable As CheckBox = Find(Of CheckBox)(alt, "启用曲轴箱压力与功率曲线")
                Dim points As GroupBox = Find(Of GroupBox)(alt, "设置点")
                ' The set-point group stays disabled until the enable box is checked.
                Assert.False(enable.Checked)
                Assert.False(points.Enabled)
                enable.Checked = True
                Assert.True(points.Enabled)
                Find(Of EditConfig_)(alt, "转速最高设置点").CValue = 2100

                s.ClearLog()
                Dialogs.Answer(DialogResult.OK, "1234")
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Contains("模块配置写入完成!", Dialogs.Texts)
                ' There is exactly one write per edited value, each carrying the raw CValue, and
                ' the checked box is written as 1; words left unchanged are not written.
                Assert.Equal({"fc6 write 3008 = 15", "fc6 write 3108 = 1150", "fc6 write 3119 = 601", "fc6 write 1115 = 1", "fc6 write 1116 = 2100"}.OrderBy(Function(x) x),
                             Fc6(s).OrderBy(Function(x) x))

                ' a Read puts the controller's values back on the open page
                Find(Of EditConfig_)(alt, "转速最高设置点").CValue = 1000
                Dialogs.Answer(DialogResult.OK)
                w.MenuRead.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
                ' The page is fetched again from Common.fr after the Read instead of reusing the
                ' earlier reference.
                alt = Common.fr
                Assert.Equal(2100L, Find(Of EditConfig_)(alt, "转速最高设置点").CValue)
                Assert.True(Find(Of CheckBox)(alt, "启用曲轴箱压力与功率曲线").Checked)
            Finally
                ' Dialogs are stopped and the window is closed even when an assertion fails, so
                ' later tests in the UI collection start clean.
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InputAndOutputPages_WriteFunctionsAndLabelsAndRefuseADuplicate()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Dim w As Frm_Main = Connected(s)
            Try
                Dim input As Form = Open(w, "Config", "Input")
                Dim func2 As ComboBox = Row(Of ComboBox)(input, "输入口 2", "功能")
                Assert.Equal(26, func2.SelectedIndex)
                ' The answer is queued first because the duplicate message opens inside the
                ' SelectedIndex change, which is then undone back to 26.
                Dialogs.Answer(DialogResult.OK)
                func2.SelectedIndex = 3
                Assert.Equal({"同样的设置已经存在输入口1"}, Dialogs.Texts)
                Assert.Equal(26, func2.SelectedIndex)
                Dim func3 As ComboBox = Row(Of ComboBox)(input, "输入口 3", "功能")
                Dim label3 As TextBox = Row(Of TextBox)(input, "输入口 3", "显示内容")
                ' The label box stays disabled until function 0 is chosen for that input.
                Assert.False(label3.Enabled)
                func3.SelectedIndex = 0
                Assert.True(label3.Enabled)
                ' The four-character label is written as two words, at 2035 and 2036, next to the
                ' function word at 2030.
                label3.Text = "Pump"
                Dim output As Form = Open(w, "Config", "Output", "Relay Outputs")
                Row(Of ComboBox)(output, "输出口 5", "功能").SelectedIndex = 24
                Dim period As Form = Open(w, "Config", "Output", "Custom Period 2")
                Row(Of EditConfig_)(period, "自定义时间段输出2", "参数 20").CValue = 7

                s.ClearLog()
                Dialogs.Answer(DialogResult.OK, "1234")
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Equal({"fc6 write 2030 = 0", "fc6 write 2035 = 30032", "fc6 write 2036 = 28781", "fc6 write 2509 = 24", "fc6 write 2520 = 7"}.OrderBy(Function(x) x),
                             Fc6(s).OrderBy(Function(x) x))

                ' the monitor names input 3 by its label and shows output 5's buttons
                Dim monitor As Frm_GensState = Open(w, "Monitor", "Engine Status")
                ' The monitor refreshes from polling, so the test pumps until the label shows the
                ' input number, two spaces and the label.
                Assert.True(Dialogs.Pump(Function() monitor.LblC_43.Text = "3  Pump"))
                Assert.True(monitor.Btn_51.Visible)
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurationPages_ShowWholeCaptionsAndRanges()
        For Each language In {Common._Language.English, Common._Language.简体中文, Common._Language.繁体中文}
            Common.Language = language
            Dim w As New Frm_Main(New ACC4100("HEM4100EX_Reserved"))
            w.Show()
            Try
                ' Each top-level Config node is visited, then its direct children; deeper nodes
                ' are not.
                For Each node As TreeNode In w.TreeView1.Nodes("Config").Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode)))
                    w.TreeView1.SelectedNode = node
                    ' the pages built row by row; the designed pages place their own rows
                    If TypeOf Common.fr Is Frm_Module OrElse TypeOf Common.fr Is Frm_Engine OrElse TypeOf Common.fr Is Frm_Maintain Then Continue For
                    Dim rows As New List(Of EditConfig_)
                    ' Recursively collects every EditConfig_ on the page at any depth.
                    Dim collect As Action(Of Control) = Sub(c)
                                                            If TypeOf c Is EditConfig_ Then rows.Add(c)
                                                            For Each child As Control In c.Controls
                                                                collect(child)
                                                            Next
                                                        End Sub
                    collect(Common.fr)
                    For Each ec In rows
                        ' The caption must end before Panel2 starts, measured by its preferred
                        ' width so that a clipped label still fails; the message names the page
                        ' and the row.
                        Assert.True(ec.Label1.Left + ec.Label1.PreferredWidth <= ec.Panel2.Left, node.Name & ": " & ec.CName)
                        ' The range text must fit within Panel2's width.
                        Assert.True(ec.Label4.Left + ec.Label4.PreferredWidth <= ec.Panel2.Width, node.Name & ": " & ec.CRange)
                    Next
                Next
            Finally
                w.Close()
            End Try
        Next
        Common.Language = Common._Language.简体中文
    End Sub

    <Fact>
    Public Sub SensorPages_WriteSettingsAndLabels()
        Using s As New StandIn("HEM4100EX_Reserved.dat", False)
            Dim w As Frm_Main = Connected(s)
            Try
                Dim sensor1 As Form = Open(w, "Config", "Sensor", "TemperatureSensor")
                Assert.Equal(95L, Row(Of EditConfig_)(sensor1, "告警", "告警设置值").CValue)
                Dim flex As Form = Open(w, "Config", "Sensor", "Flexible Sensor 2")
                Dim type As ComboBox = Row(Of ComboBox)(flex, "传感器设置", "传感器类型")
                Dim curve As ComboBox = Row(Of ComboBox)(flex, "传感器设置", "曲线")
                ' The curve list stays empty until a sensor type is chosen; type 3 fills it with
                ' one item per TemperatureCureTypeRIU_C entry.
                Assert.Equal(0, curve.Items.Count)
                type.SelectedIndex = 3
                Assert.Equal(TemperatureCureTypeRIU_C.Length, curve.Items.Count)
                curve.SelectedIndex = 2
                Row(Of EditConfig_)(flex, "告警", "告警设置值").CValue = 123
                Dim name As TextBox = Row(Of TextBox)(flex, "传感器设置", "传感器名称")
                ' a label longer than 20 bytes is cut
                name.Text = "Tank-B level sensor 2 long"
                ' 20 bytes of ASCII are 20 characters, so the cut keeps the trailing space.
                Assert.Equal("Tank-B level sensor ", name.Text)
                name.Text = "Tank-B"
                Dim correlate As Form = Open(w, "Config", "Sensor", "TempCorrelate")
                Row(Of ComboBox)(correlate, "发动机温度关联设置", "关联传感器").SelectedIndex = 2

                s.ClearLog()
                Dialogs.Answer(DialogResult.OK, "1234")
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                ' Flexible sensor 2 writes its type (3), curve (2) and alarm value (123) as given;
                ' the six-character label fills three words, 1462 to 1464, two characters each.
                Assert.Equal({"fc6 write 1428 = 3", "fc6 write 1429 = 2", "fc6 write 1439 = 123", "fc6 write 1462 = 24916", "fc6 write 1463 = 27502", "fc6 write 1464 = 16941", "fc6 write 1560 = 2"}.OrderBy(Function(x) x),
                             Fc6(s).OrderBy(Function(x) x))
                ' The written label is also kept in Config_string under 传感器6字符串.
                Assert.Equal("Tank-B", Config_string.传感器6字符串)
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
