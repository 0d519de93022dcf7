Imports NorleNix.Common

''' <summary>
''' 出厂校准系数：打开期间通讯周期每次都读 CompanyJZAddr 起的 25 个字(JZSJData)；改过的字经
''' JZDataBuf 写回(未改的填 65535，第 9 步不写)，密码由第 9 步检查。
''' </summary>
Public Class Frm_Calibrate_VoltCurrent
    Private LblC(24) As Label
    Friend LblV(24) As Label
    Friend NumValue(24) As NumericUpDown
    ''' <summary>用户改过数值后，不再用读到的数据刷新输入框</summary>
    Private Edited As Boolean
    Private Filling As Boolean

    Private Sub Frm_Calibrate_VoltCurrent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 24
            ' The fields form two columns of 13. Indexes 0-12 sit at x = 10 and 13-24 at x = 325,
            ' and y starts again for the right column, so index 13 has y = 24.
            Dim x As Integer = IIf(i < 13, 10, 325)
            Dim y As Integer = 24 + 24 * (i Mod 13)
            LblC(i) = New Label With {.ForeColor = Color.Black, .Location = New Point(x, y + 1), .Size = New Size(90, 20)}
            LblV(i) = New Label With {.ForeColor = Color.Sienna, .Location = New Point(x + 94, y + 1), .Size = New Size(60, 20), .Text = "- - -"}
            ' Maximum 65535 covers a full 16-bit word. The same value marks an unchanged word when
            ' writing.
            NumValue(i) = New NumericUpDown With {.Location = New Point(x + 158, y), .Size = New Size(80, 21), .Maximum = 65535}
            ' Filling is true only while Timer1 copies read data in, so those updates are not
            ' counted as edits. Once set, Edited stays true until Button1 writes.
            AddHandler NumValue(i).ValueChanged, Sub() Edited = Edited Or Not Filling
            GroupBox1.Controls.AddRange(New Control() {LblC(i), LblV(i), NumValue(i)})
        Next
        Linguister()
        ' The read request stays on while the form is open and is turned off again in FormClosed.
        ComCmd.ReadJZData = True
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_Calibrate_VoltCurrent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        ComCmd.ReadJZData = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On a link error the last values read stay in place.
        If Com_Err Or ComData_Err Then Exit Sub
        Filling = True
        For i As Integer = 0 To 24
            LblV(i).Text = JZSJData(i)
            If Not Edited Then NumValue(i).Value = JZSJData(i)
        Next
        Filling = False
    End Sub

    ''' <summary>
    ''' 写入改过的系数
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReDim JZDataBuf(24)
        For i As Integer = 0 To 24
            ' Only words that differ from the last read carry a value. If word 3 alone went from
            ' 100 to 120, index 2 holds 120 and the rest hold 65535.
            JZDataBuf(i) = IIf(NumValue(i).Value <> JZSJData(i), NumValue(i).Value, 65535)
        Next
        ComCmd.WriteJZData = Mod_Enum_ACC4100.CompanyJZAddr
        ' Clearing Edited lets the next ticks refresh the inputs with the values read back after
        ' the write.
        Edited = False
    End Sub

    Private Sub Linguister()
        Dim word As String
        If Language = _Language.简体中文 Then
            GroupBox1.Text = "出厂校准系数"
            Button1.Text = "写入"
            word = "系数 "
        ElseIf Language = _Language.繁体中文 Then
            GroupBox1.Text = "出廠校準係數"
            Button1.Text = "寫入"
            word = "係數 "
        Else
            GroupBox1.Text = "Factory Coefficients"
            Button1.Text = "Write"
            word = "Word "
        End If
        For i As Integer = 0 To 24
            ' Captions count from 1, so index 0 is "Word 1".
            LblC(i).Text = word & (i + 1)
        Next
    End Sub
End Class
