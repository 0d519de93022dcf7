''' <summary>
''' HEM4100EX_M 控制器的页面：导航树、树节点对应的页面和通讯周期。
''' </summary>
Public Class HEM4100EX
    Inherits NorleNix.Common

    Public Sub New(ByVal _Name As String)
        ContrConfigName = _Name
        ContrMonitorName = ContrConfigName
        ModName = _Name
        InitValue_HEM4100EX.SetInitvalue()
        ' 遥控、遥调的禁止设置(模块设置第 7 项)在每次轮询时从控制器读取
        ComCmd.ReadCommConfig = True
        RemoveHandler Tmr_Rxd.Tick, AddressOf Common_HEM4100EX.Tmr_Rxd_Tick
        AddHandler Tmr_Rxd.Tick, AddressOf Common_HEM4100EX.Tmr_Rxd_Tick
    End Sub

    ''' <summary>
    ''' 节点的键在三种语言中相同，只有显示文本不同。
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        TV.Nodes.Clear()
        If Language = _Language.中文 Then
            TV.Nodes.Add("Monitor", "模块监控")
            TV.Nodes("Monitor").Nodes.Add("Engine Status", "运行状态")
            TV.Nodes("Monitor").Nodes.Add("Event Log", "历史记录")
        ElseIf Language = _Language.繁体 Then
            TV.Nodes.Add("Monitor", "模塊監控")
            TV.Nodes("Monitor").Nodes.Add("Engine Status", "運行狀態")
            TV.Nodes("Monitor").Nodes.Add("Event Log", "歷史記錄")
        Else
            TV.Nodes.Add("Monitor", "Module Monitoring")
            TV.Nodes("Monitor").Nodes.Add("Engine Status", "Running Status")
            TV.Nodes("Monitor").Nodes.Add("Event Log", "Event Log")
        End If
        TV.Nodes(0).Expand()
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    ''' <summary>
    ''' 同一时间只打开一个页面：先关闭上一页，再建立所选节点的页面。
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If fr IsNot Nothing Then
            fr.Close()
        End If
        TopLable.Text = (e.Node.Text)
        Select Case e.Node.Name
            Case "Monitor", "Engine Status" : fr = New Frm_GensState
            Case "Event Log" : fr = New Frm_Event
        End Select
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub

    ''' <summary>
    ''' 共用的周期先运行，再运行本控制器的周期。
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        WorkMain_HEM4100EX.Main_BigCycle()
    End Sub
End Class
