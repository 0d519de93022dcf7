Imports NorleNix
Imports HEM4100EX_Reserved

''' <summary>
''' The HEM4100EX_Reserved configuration pages: what a page shows after a Read, and that its edits
''' reach the configuration through the page protocol and a Write sends exactly those words.
''' </summary>
<Collection("UI")>
Public Class PageTests

    Private Shared Function Fc6(ByVal s As StandIn) As String()
        Return s.Log.Where(Function(l) l.StartsWith("fc6")).ToArray()
    End Function

    Private Shared Function Open(ByVal w As Frm_Main, ByVal ParamArray path() As String) As Form
        Dim node As TreeNode = w.TreeView1.Nodes(path(0))
        For Each key As String In path.Skip(1)
            node = node.Nodes(key)
        Next
        w.TreeView1.SelectedNode = node
        Return Common.fr
    End Function

    Private Shared Function Find(Of T As Control)(ByVal page As Control, ByVal caption As String) As T
        For Each c As Control In page.Controls
            If TypeOf c Is T AndAlso (c.Text = caption OrElse (TypeOf c Is EditConfig_ AndAlso CType(CObj(c), EditConfig_).CName = caption)) Then Return c
            Dim inner As T = Find(Of T)(c, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Friend Shared Function Connected(ByVal s As StandIn) As Frm_Main
        Common.Language = Common._Language.简体中文
        Dim w As New Frm_Main(New ACC4100("HEM4100EX_Reserved"))
        w.Show()
        w.CmbPort.Text = s.Port
        w.BtnConnect.PerformClick()
        Assert.True(Dialogs.Pump(Function() s.Log.Contains("fc3 read 0 count 48")))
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
                Find(Of EditConfig_)(timer, "起动前预热时间").CValue = 15
                Dim speed As Form = Open(w, "Config", "Engine", "EngineSpend")
                Find(Of EditConfig_)(speed, "旁通点").CValue = 1150
                Dim volt As Form = Open(w, "Config", "Engine", "EngineBat")
                Find(Of EditConfig_)(volt, "参数 19").CValue = 601
                Dim alt As Form = Open(w, "Config", "Alt", "Alt2")
                Dim enable As CheckBox = Find(Of CheckBox)(alt, "启用曲轴箱压力与功率曲线")
                Dim points As GroupBox = Find(Of GroupBox)(alt, "设置点")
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
                Assert.Equal({"fc6 write 3008 = 15", "fc6 write 3108 = 1150", "fc6 write 3119 = 601", "fc6 write 1115 = 1", "fc6 write 1116 = 2100"}.OrderBy(Function(x) x),
                             Fc6(s).OrderBy(Function(x) x))

                ' a Read puts the controller's values back on the open page
                Find(Of EditConfig_)(alt, "转速最高设置点").CValue = 1000
                Dialogs.Answer(DialogResult.OK)
                w.MenuRead.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.RConfig))
                alt = Common.fr
                Assert.Equal(2100L, Find(Of EditConfig_)(alt, "转速最高设置点").CValue)
                Assert.True(Find(Of CheckBox)(alt, "启用曲轴箱压力与功率曲线").Checked)
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
