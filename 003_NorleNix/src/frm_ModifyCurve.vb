''' <summary>
''' 修改曲线：画面和检查与增加曲线相同(由它按 Common.selectCurve 预先填好)，确定后在原位置修改
''' 名称和 8 个点，类型改变时把曲线移到新的曲线组。
''' </summary>
Public Class frm_ModifyCurve
    Inherits frm_AddCurve

    Private Sub frm_ModifyCurve_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "修改曲线"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "修改曲綫"
        Else
            Me.Text = "Edit Curve"
        End If
    End Sub

    Protected Overrides Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' CheckInput comes from frm_AddCurve, and on failure the form stays open unchanged.
        If Not CheckInput() Then Exit Sub
        With Common.selectCurve
            .CurveNameNode.InnerText = Trim(TextBox1.Text)
            ' RemoveAll drops the node's attributes as well as its old points before WritePoints
            ' adds the new ones.
            .CurvePointNode.RemoveAll()
            WritePoints(.CurvePointNode)
            ' The curve node is detached from its old group before being appended to the group
            ' that CurveGroup returns.
            If ComboBox1.SelectedIndex <> .CurveType Then
                .CurveTypeNode.RemoveChild(.CurveNode)
                CurveGroup().AppendChild(.CurveNode)
            End If
        End With
        Mod_Curve.ifTipSave = True
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub
End Class
