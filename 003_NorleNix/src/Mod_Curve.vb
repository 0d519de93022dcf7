' Fills a curve table from an XML curve document and finds or creates curve group nodes in the
' shared document. AddData reads the first Curve element, treats each of its children as a group
' (temperature, pressure or level) and each grandchild as one curve with Name and Point children,
' writing one grid row per curve. GetCurveGroup works on the module-level xmlDoc through GetNode,
' which searches anywhere in the document.
Imports System.Xml
Module Mod_Curve

    Public CurveFileName As String
    Public xmlDoc As XmlDocument = Nothing

    ''' <summary>
    ''' Indexed by the CurveType value, so the three arrays must keep that enum's order; the
    ''' language setting picks which one fills column 1.
    ''' </summary>
    Public CurveType_C() As String = {"温度", "压力", "液位"}
    Public CurveType_TW() As String = {"溫度", "壓力", "液位"}
    Public CurveType_E() As String = {"Temperature", "Pressure", "Level"}
    Public ifTipSave As Boolean

    Public Sub AddData(ByRef xmlD As XmlDocument, ByRef DGV As DataGridView)
        ' A null document returns before Rows.Clear, so the grid keeps whatever rows it had.
        If xmlD Is Nothing Then Exit Sub
        DGV.Rows.Clear()
        Dim _xmlN As XmlNode = xmlD.SelectSingleNode("//Curve")
        If Not _xmlN Is Nothing Then
            Dim _xmlNc As XmlNodeList = _xmlN.ChildNodes
            Dim i As Integer = 0
            Dim _CurveType As CurveType
            For Each _node As XmlNode In _xmlNc
                ' Rows are added group by group before they are filled, and i keeps counting
                ' across groups, so the second group's curves follow the first group's rows. Every
                ' child of a group must be an element with Name and Point children, or Item
                ' returns Nothing and InnerText throws.
                DGV.RowCount += _node.ChildNodes.Count '设定Grid的行数,用于生成表格
                Select Case _node.Name
                    Case "TempCurve"
                        _CurveType = CurveType.温度
                    Case "PressCurve"
                        _CurveType = CurveType.压力
                    Case "LevelCurve"
                        _CurveType = CurveType.液位
                    Case Else
                        _CurveType = CurveType.温度
                End Select

                For Each _nodec As XmlNode In _node.ChildNodes
                    Dim Cinfo As CurveInfo
                    Cinfo.CurveTypeNode = _node
                    '显示表格中列的内容
                    DGV.Item(0, i).Value = i + 1
                    If Common.Language = _Language.简体中文 Then
                        DGV.Item(1, i).Value = CurveType_C(_CurveType)
                    ElseIf Common.Language = _Language.繁体中文 Then
                        DGV.Item(1, i).Value = CurveType_TW(_CurveType)
                    Else
                        DGV.Item(1, i).Value = CurveType_E(_CurveType)
                    End If
                    DGV.Item(2, i).Value = _nodec.Item("Name").InnerText
                    ' InnerText joins the text of all point children with no separator, so
                    ' children "(0,10)" and "(50,20)" show as "(0,10)(50,20)".
                    DGV.Item(3, i).Value = _nodec.Item("Point").InnerText
                    ' Eight slots, indexes 0 to 7; points past the eighth are skipped below, and
                    ' slots with no point stay at (0,0).
                    Cinfo.PointXY = New System.Drawing.Point(7) {}

                    Dim xy() As String

                    Dim pointIndex As Byte = 0
                    For Each _nodev As XmlNode In _nodec.Item("Point").ChildNodes
                        If pointIndex > 7 Then Exit For
                        ' For example "(12,345)" splits into "(12" and "345)"; removing the
                        ' brackets gives X = 12 and Y = 345. Text without a comma, or with
                        ' non-numeric parts, throws.
                        xy = _nodev.InnerText.Split(","c)
                        Cinfo.PointXY(pointIndex).X = CInt(xy(0).Replace("(", ""))
                        Cinfo.PointXY(pointIndex).Y = CInt(xy(1).Replace(")", ""))
                        pointIndex += 1
                    Next

                    Cinfo.CurveNode = _nodec
                    Cinfo.CurveNameNode = _nodec.Item("Name")
                    Cinfo.CurvePointNode = _nodec.Item("Point")
                    Cinfo.CurveType = _CurveType
                    DGV.Rows.Item(i).Tag = Cinfo
                    i += 1
                Next
            Next
            If DGV.Rows.Count > 0 Then
                DGV.Rows.Item(0).Selected = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Curve 下的曲线组(TempCurve、PressCurve、LevelCurve)，文件中没有时建立。
    ''' </summary>
    Public Function GetCurveGroup(ByVal GroupName As String) As XmlNode
        Dim group As XmlNode = GetNode(xmlDoc, "Curve/" & GroupName)
        ' If the document has no Curve element, GetNode returns Nothing and AppendChild throws;
        ' once created, later calls find and return the same group.
        If group Is Nothing Then group = GetNode(xmlDoc, "Curve").AppendChild(xmlDoc.CreateElement(GroupName))
        Return group
    End Function

    ''' <summary>
    ''' 读取XML节点
    ''' </summary>
    ''' <param name="xmlD">XmlDocument控件</param>
    ''' <param name="NodeName">节点名称</param>
    ''' <returns>读到的节点.如没找到返回NULL</returns>
    ''' <remarks></remarks>
    Public Function GetNode(ByRef xmlD As XmlDocument, ByVal NodeName As String) As XmlNode
        If xmlD Is Nothing Then Return Nothing
        ' A name such as "Curve/TempCurve" becomes the path //Curve/TempCurve, and the first match
        ' in document order is returned.
        Return xmlD.SelectSingleNode("//" & NodeName)

    End Function
End Module
