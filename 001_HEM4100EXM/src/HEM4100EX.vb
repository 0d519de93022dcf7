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
        TopLabel.Text = e.Node.Text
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
    ''' 读写配置用到的组态块，也是配置文件中 Config 下的元素
    ''' </summary>
    Private Function Blocks() As BigConfig()
        Return {BigConfig_Bypass, BigConfig_Module, BigConfig_Sensor, BigConfig_Input, BigConfig_Output}
    End Function

    ''' <summary>
    ''' 保存为 .hgm 文件，格式同 HEM4100EX_Reserved：Info(Version、ConName、IFWriteContrPassword)，
    ''' Config 下每个组态块一个元素(N0001 起，Value 为 IndataValue)，Strs 下为传感器 1-6 的标签。
    ''' 不是 .hgm 结尾时不保存，返回 False。
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        If Len(FileName) < 5 OrElse LCase(Right(FileName, 4)) <> ".hgm" Then Return False
        Dim labels() As String = {Config_string.传感器1字符串, Config_string.传感器2字符串, Config_string.传感器3字符串,
                                  Config_string.传感器4字符串, Config_string.传感器5字符串, Config_string.传感器6字符串}
        Using write As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(FileName, New System.Xml.XmlWriterSettings With {.Indent = True})
            write.WriteStartElement("Controller")
            write.WriteStartElement("Info")
            write.WriteElementString("Version", Application.ProductVersion)
            write.WriteElementString("ConName", ContrConfigName)
            write.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            write.WriteEndElement()
            write.WriteStartElement("Config")
            For Each big As BigConfig In Blocks()
                write.WriteStartElement(big.Name)
                For i As Integer = 0 To big.ConfigList.Count - 1
                    write.WriteStartElement("N" + Format(i + 1, "0000"))
                    write.WriteAttributeString("Value", CUInt(big.ConfigList(i).IndataValue))
                    write.WriteEndElement()
                Next
                write.WriteEndElement()
            Next
            write.WriteStartElement("Strs")
            For i As Integer = 0 To 5
                write.WriteStartElement("Sensor" & (i + 1) & "Str")
                write.WriteAttributeString("Value", labels(i))
                write.WriteEndElement()
            Next
            write.WriteEndElement()
            write.WriteEndElement()
            write.WriteEndElement()
        End Using
        Return True
    End Function

    ''' <summary>
    ''' 读入 SaveFile 保存的文件。ConName 不是本控制器时不改动任何值，返回 False；
    ''' 缺少的组态块不变，标签读到第一个缺少的为止。
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim xmlDoc As New System.Xml.XmlDocument With {.XmlResolver = Nothing}
        Try
            xmlDoc.Load(FileName)
            If xmlDoc.SelectSingleNode("//ConName").InnerText <> ContrConfigName Then Return False
            IFWriteContrPassword = (Val(xmlDoc.SelectSingleNode("//IFWriteContrPassword").InnerText) = 1)
            For Each big As BigConfig In Blocks()
                Dim node As System.Xml.XmlNode = xmlDoc.SelectSingleNode("//Config/" & big.Name)
                If node Is Nothing Then Continue For
                For i As Integer = 0 To Math.Min(node.ChildNodes.Count, big.ConfigList.Count) - 1
                    big.ConfigList(i).IndataValue = CUShort(Val(node.ChildNodes(i).Attributes("Value").Value))
                Next
            Next
            Try
                Config_string.传感器1字符串 = xmlDoc.SelectSingleNode("//Sensor1Str").Attributes("Value").Value
                Config_string.传感器2字符串 = xmlDoc.SelectSingleNode("//Sensor2Str").Attributes("Value").Value
                Config_string.传感器3字符串 = xmlDoc.SelectSingleNode("//Sensor3Str").Attributes("Value").Value
                Config_string.传感器4字符串 = xmlDoc.SelectSingleNode("//Sensor4Str").Attributes("Value").Value
                Config_string.传感器5字符串 = xmlDoc.SelectSingleNode("//Sensor5Str").Attributes("Value").Value
                Config_string.传感器6字符串 = xmlDoc.SelectSingleNode("//Sensor6Str").Attributes("Value").Value
            Catch ex As Exception
            End Try
            ReadOrNot = True
            frmMain.Text = ModName & "  V" & Application.ProductVersion
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 共用的周期先运行，再运行本控制器的周期。
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        WorkMain_HEM4100EX.Main_BigCycle()
    End Sub
End Class
