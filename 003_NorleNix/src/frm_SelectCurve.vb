''' <summary>
''' Lets the user open, create, edit, delete, save and pick curves kept in one XML document that is
''' shared with the rest of the program through xmlDoc, CurveFileName, ifTipSave and selectCurve.
''' Each change to the document is followed by a call to AddData with the document and
''' DataGridView1, and each row's Tag holds a CurveInfo whose nodes point back into that document.
''' The Add and Edit buttons store the selected row's CurveInfo in selectCurve before showing their
''' dialog, and Select stores it and closes with DialogResult OK. Delete sets ifTipSave, the save
''' buttons clear it, and closing while it is set asks whether to save or reload.
''' </summary>
Public Class frm_SelectCurve
    ''' <summary>
    ''' Runs on every way out of the form, including the Exit and Select buttons, so a pick made
    ''' with unsaved changes still goes through the save prompt.
    ''' </summary>
    Private Sub frm_SelectCurve_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed cannot stop the close, so Cancel throws away the unsaved edits by reading the
        ' file back. ifTipSave is cleared either way.
        If ifTipSave Then
            If MsgBox(Info(info_Text.曲线已更改是否保存), MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
                xmlDoc.Save(CurveFileName)
            Else
                xmlDoc.Load(CurveFileName)
            End If
            ifTipSave = False
        End If
    End Sub
    Private Sub frm_SelectCurve_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolStripLabel2.Text = ""
        Linguister()
        ' Cleared on each showing, so selectCurve only holds a row picked during this showing.
        selectCurve = Nothing
        ' A shared document is kept only while its file still exists; otherwise both the document
        ' and the file name are dropped, and Save does nothing until a file is opened or created.
        If xmlDoc IsNot Nothing Then
            If System.IO.File.Exists(CurveFileName) Then
                ToolStripLabel2.Text = CurveFileName
                AddData(xmlDoc, DataGridView1)
            Else
                xmlDoc = Nothing
                CurveFileName = ""
            End If
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Dim fileDlg As New OpenFileDialog()
            fileDlg.Filter = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
            fileDlg.RestoreDirectory = True
            If fileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A file that cannot be read leaves the current document and file name in place.
                Dim doc As New Xml.XmlDocument
                doc.Load(fileDlg.FileName)
                xmlDoc = doc
                CurveFileName = fileDlg.FileName
                AddData(xmlDoc, DataGridView1)
                ToolStripLabel2.Text = CurveFileName
            End If
        Catch ex As Exception
            MsgBox(Info(info_Text.打开文件时出错), MsgBoxStyle.Information, Info(info_Text.提示))
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Save needs both a document and a file name; a document without a name can only be
        ' written through Save As.
        If xmlDoc IsNot Nothing And CurveFileName <> "" Then
            xmlDoc.Save(CurveFileName)
            ifTipSave = False
            MsgBox(Info(info_Text.文件保存成功), MsgBoxStyle.Information, Info(info_Text.提示))
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If xmlDoc IsNot Nothing Then
            Dim fileDlg As New SaveFileDialog
            fileDlg.Filter = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
            fileDlg.RestoreDirectory = True
            If fileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The new file becomes the current one, so a later Save writes to it.
                xmlDoc.Save(fileDlg.FileName)
                CurveFileName = fileDlg.FileName
                ToolStripLabel2.Text = CurveFileName
                ifTipSave = False
                MsgBox(Info(info_Text.文件保存成功), MsgBoxStyle.Information, Info(info_Text.提示))
            End If
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If DataGridView1.SelectedRows.Count > 0 Then
            ' The row's CurveInfo is stored before the dialog opens, so the dialog is shown while
            ' selectCurve holds that row.
            selectCurve = CType(DataGridView1.SelectedRows(0).Tag, CurveInfo)
            ' Rows whose CurveInfo has no CurveTypeNode do nothing on Edit or on a double click.
            If selectCurve.CurveTypeNode IsNot Nothing Then
                Dim frm As New frm_ModifyCurve
                ' The grid is rebuilt only when the dialog returns Yes; any other result leaves
                ' the rows as they are.
                If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    AddData(xmlDoc, DataGridView1)
                End If
                frm.Close()
            End If
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Delete needs at least two rows in the grid, so with one row or an empty grid nothing is
        ' removed.
        If DataGridView1.RowCount >= 2 Then
            If DataGridView1.SelectedRows.Count > 0 Then
                Dim selItem As CurveInfo = CType(DataGridView1.SelectedRows(0).Tag, CurveInfo)
                If selItem.CurveNode IsNot Nothing Then
                    If MsgBox(Info(info_Text.确定删除该曲线吗), MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
                        ' The node is removed from the document in memory only; ifTipSave makes
                        ' the close prompt offer to save it or reload the file.
                        selItem.CurveTypeNode.RemoveChild(selItem.CurveNode)
                        AddData(xmlDoc, DataGridView1)
                        ifTipSave = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' With no document loaded, Add first builds a new one: a Curve root with empty
            ' TempCurve, PressCurve and LevelCurve children, which is written to disk at once
            ' under the chosen name.
            If xmlDoc Is Nothing Then
                xmlDoc = New Xml.XmlDocument
                Dim nodeCurve As Xml.XmlNode = xmlDoc.CreateElement("Curve")
                xmlDoc.AppendChild(nodeCurve)
                Dim nodeType As Xml.XmlNode = xmlDoc.CreateElement("TempCurve")
                nodeCurve.AppendChild(nodeType)
                nodeType = xmlDoc.CreateElement("PressCurve")
                nodeCurve.AppendChild(nodeType)
                nodeType = xmlDoc.CreateElement("LevelCurve")
                nodeCurve.AppendChild(nodeType)
                Dim fileDlg As New SaveFileDialog
                fileDlg.Filter = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
                fileDlg.RestoreDirectory = True
                If fileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    CurveFileName = fileDlg.FileName
                    ToolStripLabel2.Text = CurveFileName
                    xmlDoc.Save(CurveFileName)
                Else
                    xmlDoc = Nothing
                    CurveFileName = ""
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any error while building or saving the new document also leaves no document and no
            ' file name, and the add dialog is not shown.
            xmlDoc = Nothing
            CurveFileName = ""
            Exit Sub
        End Try
        If DataGridView1.SelectedRows.Count > 0 Then 'add node on this
            selectCurve = CType(DataGridView1.SelectedRows(0).Tag, CurveInfo)
        Else 'add root node
            selectCurve = Nothing
        End If
        ' When a document was already loaded, the creation step is skipped and the add dialog
        ' works against the current document.
        Dim frm As New frm_AddCurve
        If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            AddData(xmlDoc, DataGridView1)
        End If
        frm.Close()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If DataGridView1.SelectedRows.Count > 0 Then
            ' The grid's last row is never picked: in a grid with five rows, indexes 0 to 3 can be
            ' selected and index 4 is ignored.
            If DataGridView1.SelectedRows(0).Index <> DataGridView1.RowCount - 1 Then
                selectCurve = CType(DataGridView1.SelectedRows(0).Tag, CurveInfo)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        ' A double click behaves exactly like the Edit button, with the same checks on the
        ' selected row.
        ToolStripButton5.PerformClick()
    End Sub
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Sub Linguister()
        If Language = _Language.简体中文 Then
            Me.Text = "选择曲线"
            Me.ToolStripButton1.Text = "打开文件"
            Me.ToolStripButton2.Text = "保存文件"
            Me.ToolStripButton3.Text = "文件另存为"
            Me.ToolStripButton4.Text = "增加曲线"
            Me.ToolStripButton5.Text = "修改曲线"
            Me.ToolStripButton6.Text = "删除曲线"
            Me.ToolStripButton10.Text = "选择曲线"
            Me.ToolStripButton7.Text = "退出"
            '========================================================================================================================
            DataGridView1.Columns(0).HeaderText = "序号"
            DataGridView1.Columns(1).HeaderText = "类型"
            DataGridView1.Columns(2).HeaderText = "曲线名称"
            DataGridView1.Columns(3).HeaderText = "曲线点"
        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "選擇曲綫"
            Me.ToolStripButton1.Text = "打開文件"
            Me.ToolStripButton2.Text = "保存文件"
            Me.ToolStripButton3.Text = "文件另存爲"
            Me.ToolStripButton4.Text = "增加曲綫"
            Me.ToolStripButton5.Text = "修改曲綫"
            Me.ToolStripButton6.Text = "删除曲綫"
            Me.ToolStripButton10.Text = "選擇曲綫"
            Me.ToolStripButton7.Text = "退出"
            '========================================================================================================================
            DataGridView1.Columns(0).HeaderText = "序號"
            DataGridView1.Columns(1).HeaderText = "類型"
            DataGridView1.Columns(2).HeaderText = "曲綫名稱"
            DataGridView1.Columns(3).HeaderText = "曲綫點"
        Else
            Me.Text = "Select Curve"
            Me.ToolStripButton1.Text = "Open File"
            Me.ToolStripButton2.Text = "Save"
            Me.ToolStripButton3.Text = "Save As"
            Me.ToolStripButton4.Text = "Add Curve"
            Me.ToolStripButton5.Text = "Edit Curve"
            Me.ToolStripButton6.Text = "Delete Curve"
            Me.ToolStripButton10.Text = "Select"
            Me.ToolStripButton7.Text = "Exit"
            '========================================================================================================================
            DataGridView1.Columns(0).HeaderText = "ID"
            DataGridView1.Columns(1).HeaderText = "Type"
            DataGridView1.Columns(2).HeaderText = "Curve Name"
            DataGridView1.Columns(3).HeaderText = "Points"
        End If
    End Sub
End Class
