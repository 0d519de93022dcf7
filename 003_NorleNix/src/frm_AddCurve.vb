' A dialog that collects a curve's name, type and eight (X,Y) points, and on confirm appends a new
' CurveNode element to the matching group in Mod_Curve.xmlDoc. On load, the sixteen spin boxes are
' gathered into the parallel arrays numsX and numsY, and the type list and captions are filled for
' the current language. The fields are then prefilled from Common.selectCurve when it holds a
' node, and zeroed otherwise. Confirming runs CheckInput, builds the Name and Point children
' through WritePoints, attaches them under the group picked by CurveGroup, sets ifTipSave and
' closes with Yes.
Imports System.Xml

Public Class frm_AddCurve
    ''' <summary>
    ''' Index i in numsX and numsY is point i's X and Y; both arrays are only filled in Load, so
    ''' every other handler depends on Load having run.
    ''' </summary>
    Dim numsX As System.Windows.Forms.NumericUpDown()
    Dim numsY As System.Windows.Forms.NumericUpDown()
    Private Sub frm_AddCurve_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        '初始化
        numsX = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4, _
                                            NumericUpDown5, NumericUpDown6, NumericUpDown7, NumericUpDown8}
        numsY = New NumericUpDown() {NumericUpDown9, NumericUpDown10, NumericUpDown11, NumericUpDown12, _
                                    NumericUpDown13, NumericUpDown14, NumericUpDown15, NumericUpDown16}
        ' The type list must be filled before SelectedIndex is set below, since an index past the
        ' last item throws.
        If Common.Language = Common._Language.简体中文 Then
            ComboBox1.Items.AddRange(Mod_Curve.CurveType_C)
        ElseIf Common.Language = Common._Language.繁体中文 Then
            ComboBox1.Items.AddRange(Mod_Curve.CurveType_TW)
        Else
            ComboBox1.Items.AddRange(Mod_Curve.CurveType_E)
        End If
        Linguister()
        '确定增加还是修改
        If Common.selectCurve.CurveNode IsNot Nothing Then
            TextBox1.Text = Common.selectCurve.CurveNameNode.InnerText
            ' CurveType is used directly as the list index, so it must lie between 0 and the
            ' number of types minus one.
            ComboBox1.SelectedIndex = Common.selectCurve.CurveType
            Dim i As Byte = 0
            For i = 0 To 7
                numsX(i).Value = Common.selectCurve.PointXY(i).X
                numsY(i).Value = Common.selectCurve.PointXY(i).Y
            Next
        Else
            TextBox1.Text = ""
            ComboBox1.SelectedIndex = 0
            For i As Byte = 0 To 7
                numsX(i).Value = 0
                numsY(i).Value = 0
            Next
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

    ''' <summary>
    ''' 名称不能为空，X 坐标不能小于前一点；不合格时提示并返回 False。
    ''' </summary>
    Protected Function CheckInput() As Boolean
        If Trim(TextBox1.Text) = "" Then
            MsgBox(Mod_Define.Info(Mod_Define.info_Text.请输入曲线名称), MsgBoxStyle.Information, Mod_Define.Info(Mod_Define.info_Text.提示))
            Return False
        End If
        ' Starting at 1 compares each X with the one before; equal values pass, so 0,10,10,20 is
        ' accepted, while 0,10,5 stops at index 2 and focuses that box.
        For i As Byte = 1 To numsX.Length - 1
            If numsX(i).Value < numsX(i - 1).Value Then
                MsgBox(Mod_Define.Info(Mod_Define.info_Text.该点的坐标不能小于前一个坐标点), MsgBoxStyle.Information, Mod_Define.Info(Mod_Define.info_Text.提示))
                numsX(i).Focus()
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 曲线的 8 个点，写成 Item 元素 "(x,y)"
    ''' </summary>
    Protected Sub WritePoints(ByVal Point As XmlNode)
        For i As Byte = 0 To 7
            Dim item As XmlNode = Mod_Curve.xmlDoc.CreateElement("Item")
            ' CInt rounds any fractional spinner value to even, so X 2.5 and Y 7 are written as
            ' "(2,7)".
            item.InnerText = "(" & CInt(numsX(i).Value) & "," & CInt(numsY(i).Value) & ")"
            Point.AppendChild(item)
        Next
    End Sub

    ''' <summary>
    ''' 类型对应的曲线组：0、1、2 为温度、压力、液位，与 CurveType 列表的顺序相同。
    ''' </summary>
    Protected Function CurveGroup() As XmlNode
        ' The group is chosen by position, so these three names must stay in the same order as the
        ' curve type lists.
        Return Mod_Curve.GetCurveGroup(New String() {"TempCurve", "PressCurve", "LevelCurve"}(ComboBox1.SelectedIndex))
    End Function

    ''' <summary>
    ''' Overridable, so a derived form can change how a confirmed curve is stored.
    ''' </summary>
    Protected Overridable Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not CheckInput() Then Exit Sub
        '定义节点
        Dim node As XmlNode = Mod_Curve.xmlDoc.CreateElement("CurveNode")
        Dim CurveName As XmlElement = Mod_Curve.xmlDoc.CreateElement("Name")
        Dim Point As XmlNode = Mod_Curve.xmlDoc.CreateElement("Point")
        '填充数据
        CurveName.InnerText = Trim(TextBox1.Text)
        node.AppendChild(CurveName)
        WritePoints(Point)
        node.AppendChild(Point)
        CurveGroup().AppendChild(node)
        Me.DialogResult = DialogResult.Yes
        Mod_Curve.ifTipSave = True
        Me.Close()
    End Sub
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub NumericUpDown1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDown1.KeyUp, NumericUpDown2.KeyUp, NumericUpDown3.KeyUp, NumericUpDown4.KeyUp, NumericUpDown5.KeyUp, NumericUpDown6.KeyUp, NumericUpDown7.KeyUp, NumericUpDown8.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' The point number is the last character of the control name: NumericUpDown3 gives 3 -
            ' 1 = 2, moving focus to the Y box at index 2; this relies on single-digit names 1 to
            ' 8.
            Dim i As Byte = Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.NumericUpDown).Name, 1) - 1
            numsY(i).Focus()
            ' Selecting from 0 for the length of the value's text highlights it, so typing
            ' replaces the old value.
            numsY(i).Select(0, Len(numsY(i).Value))
        End If
    End Sub

    Private Sub NumericUpDown9_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDown9.KeyUp, NumericUpDown10.KeyUp, NumericUpDown11.KeyUp, NumericUpDown12.KeyUp, NumericUpDown13.KeyUp, NumericUpDown14.KeyUp, NumericUpDown15.KeyUp, NumericUpDown16.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim ny As NumericUpDown = CType(sender, NumericUpDown)
            ' Mid from character 14 skips the 13 letters of "NumericUpDown", so NumericUpDown12
            ' gives 12 - 9 = 3, and focus moves on to the X box at index 4.
            Dim i As Byte = Mid(ny.Name, 14, Len(ny.Name) - 13) - 9
            ' The Y box at index 7 belongs to the last point, so Enter there leaves focus where it
            ' is.
            If i < 7 Then
                numsX(i + 1).Focus()
                numsX(i + 1).Select(0, Len(numsX(i + 1).Value))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any language other than the two Chinese settings falls through to the English captions; Load
    ''' calls this after filling the type list.
    ''' </summary>
    Public Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "增加曲线"
            Label12.Text = "曲线类型："
            Label1.Text = "曲线名称："
            Button1.Text = "确定"
            Button2.Text = "退出"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "增加曲綫"
            Label12.Text = "曲綫類型："
            Label1.Text = "曲綫名稱："
            Button1.Text = "確定"
            Button2.Text = "退出"
        Else
            Me.Text = "Add Curve"
            Label12.Text = "Type:"
            Label1.Text = "Name:"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub

End Class
