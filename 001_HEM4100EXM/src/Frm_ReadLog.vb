Imports NorleNix.Common

''' <summary>
''' 曲线分析：Tag 为 Points(12, n)，第 0-7 行是事件的 8 组数据记录(名称见 Display_Item)，
''' 每组按自己的最大值画成一条折线，图例给出名称和最大值。
''' </summary>
Public Class Frm_ReadLog
    Friend Shared ReadOnly Colors() As Color = {Color.Red, Color.Blue, Color.Green, Color.Orange, Color.Purple, Color.Brown, Color.Teal, Color.Black}

    Private Sub Frm_ReadLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GetDisplayStr({"曲线分析"}, {"曲線分析"}, {"Curve"}, 0)
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim points(,) As Double = Me.Tag
        If points Is Nothing Then Exit Sub
        Dim n As Integer = points.GetLength(1)
        Dim g As Graphics = e.Graphics
        Dim area As New Rectangle(40, 20, PictureBox1.ClientSize.Width - 220, PictureBox1.ClientSize.Height - 50)
        g.DrawRectangle(Pens.Gray, area)
        For k As Integer = 0 To 7
            Dim max As Double = 1
            For i As Integer = 0 To n - 1
                max = Math.Max(max, points(k, i))
            Next
            Dim line As New List(Of PointF)
            For i As Integer = 0 To n - 1
                line.Add(New PointF(area.Left + area.Width * i / Math.Max(n - 1, 1), area.Bottom - CSng(area.Height * points(k, i) / max)))
            Next
            Using pen As New Pen(Colors(k), 2)
                If line.Count > 1 Then g.DrawLines(pen, line.ToArray())
                g.DrawLine(pen, area.Right + 10, area.Top + 10 + 20 * k, area.Right + 30, area.Top + 10 + 20 * k)
            End Using
            g.DrawString(GetDisplayStr(Display_Item_C, Display_Item_TW, Display_Item_E, k) & " (" & max & ")", Me.Font, Brushes.Black, area.Right + 34, area.Top + 4 + 20 * k)
        Next
        g.DrawString("1", Me.Font, Brushes.Black, area.Left, area.Bottom + 4)
        g.DrawString(CStr(n), Me.Font, Brushes.Black, area.Right - 12, area.Bottom + 4)
    End Sub
End Class
