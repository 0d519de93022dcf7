''' <summary>
''' A modal editor for a monochrome picture held as a grid of Boolean cells (True means black),
''' shown enlarged on PictureBox1 with each cell CellSize pixels wide. Load fills the grid from
''' PicDefine.selectPic, and mouse handlers paint cells with the left button (black) or the right
''' button (background). Move, invert, undo and redo all work on the same grid, and each edit first
''' pushes a snapshot into TempArrList, with CurrIndex marking the undo position. Every change
''' redraws the whole grid into BMP through DrawPic. Button2 writes the grid back as a bitmap and as
''' page-packed bytes.
''' </summary>
Public Class Frm_EditPic
    Private CellSize As Integer = 8
    Private PointArr(PicDefine.picWidth - 1, PicDefine.picHeight - 1) As Boolean
    Private CurrIndex As Integer = -1
    Private PicWidthCell As Integer = PicDefine.picWidth * CellSize
    Private PicHeightCell As Integer = PicDefine.picHeight * CellSize
    Private SBColor As Color
    Private IfDraw As Boolean = False
    Private BMP As Bitmap
    Private TempArrList As New List(Of Boolean(,))

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Mouse pixels map to cells by integer division, so e.X = 27 with CellSize 8 gives column
        ' 3.
        Dim XIndex As Integer = e.X \ CellSize
        Dim Yindex As Integer = e.Y \ CellSize
        If e.Button = Windows.Forms.MouseButtons.Left Then
            SBColor = Color.Black
            ' A snapshot is taken only when the press would actually change the cell, so a click
            ' on an already-black cell adds no undo step.
            If PointArr(XIndex, Yindex) = False Then
                ' Resetting CurrIndex to -1 lets AddRecord record the snapshot. It also ends any
                ' redo path, which is why Button9 is disabled.
                CurrIndex = -1
                AddRecord()
                Button8.Enabled = True
                Button9.Enabled = False
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            SBColor = PictureBox1.BackColor
            If PointArr(XIndex, Yindex) = True Then
                CurrIndex = -1
                AddRecord()
                Button8.Enabled = True
                Button9.Enabled = False
            End If
        End If
        ' MouseMove paints only while this flag is set. MouseUp clears it.
        IfDraw = True
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        IfDraw = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If IfDraw = False Then
            Exit Sub
        Else
            DrawRec(e.X, e.Y)
        End If
    End Sub

    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        ' A click with no movement still paints the pressed cell, because MouseMove never fired
        ' while the flag was set.
        DrawRec(e.X, e.Y)
    End Sub

    Private Sub DrawRec(ByVal X As Integer, ByVal y As Integer)
        ' Drags can leave the picture box, so negative coordinates and cells past column 131 or
        ' row 63 are ignored rather than indexing outside the grid.
        If X < 0 Or y < 0 Then
            Exit Sub
        End If
        Dim g As Graphics = Graphics.FromImage(BMP)
        Dim IndexX As Integer = X \ CellSize
        Dim Yindex As Integer = y \ CellSize
        If IndexX > 131 Or Yindex > 63 Then
            g.Dispose()
            Exit Sub
        End If
        Dim SB As New SolidBrush(SBColor)
        ' The fill starts one pixel in and is CellSize-1 wide, leaving the dotted grid line
        ' visible. For cell 3 it covers x from 25 to 31, while the line sits at 24.
        g.FillRectangle(SB, CellSize * IndexX + 1, CellSize * Yindex + 1, CellSize - 1, CellSize - 1)
        SB.Dispose()
        g.Dispose()
        ' The image is assigned again after drawing into BMP so the box shows the change.
        PictureBox1.Image = BMP
        If SBColor = Color.Black Then
            PointArr(IndexX, Yindex) = True
        Else
            PointArr(IndexX, Yindex) = False
        End If
    End Sub


    ''' <summary>
    ''' Repaints the grid lines and all 132 by 64 cells from PointArr. As a side effect, SBColor is
    ''' left at the colour of the last cell drawn. MouseDown sets SBColor again before any painting.
    ''' </summary>
    Private Sub DrawPic()
        DrawTable()
        Dim g As Graphics = Graphics.FromImage(BMP)
        For cols = 0 To 131
            For rows = 0 To 63
                If PointArr(cols, rows) = True Then
                    SBColor = Color.Black
                Else
                    SBColor = PictureBox1.BackColor
                End If
                Dim SB As New SolidBrush(SBColor)
                g.FillRectangle(SB, CellSize * cols + 1, CellSize * rows + 1, CellSize - 1, CellSize - 1)
                SB.Dispose()
            Next
        Next
        g.Dispose()
        PictureBox1.Image = BMP
    End Sub

    Private Sub DrawTable()
        Dim g As Graphics = Graphics.FromImage(BMP)
        Dim i As Integer
        Dim p As New Pen(Color.Black)
        p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        ' Lines run every CellSize pixels from 8 up to the full height or width, giving the cell
        ' borders.
        For i = CellSize To PicHeightCell Step CellSize
            g.DrawLine(p, 1, i, PicWidthCell, i)
        Next
        For i = CellSize To PicWidthCell Step CellSize
            g.DrawLine(p, i, 1, i, PicHeightCell)
        Next
        p.Dispose()
        g.Dispose()
        PictureBox1.Image = BMP
    End Sub

    Private Sub Frm_EditPic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Linguister()
        ' Only an exact ARGB match with black becomes a set cell, and any other colour reads as
        ' clear. GetPixel is called for every grid position, so selectPic must be at least as
        ' large as the grid.
        If Not PicDefine.selectPic Is Nothing Then
            For cols = 0 To PointArr.GetLength(0) - 1
                For rows = 0 To PointArr.GetLength(1) - 1

                    Dim p As Color = PicDefine.selectPic.GetPixel(cols, rows)
                    If p.ToArgb = Color.Black.ToArgb Then
                        PointArr(cols, rows) = True
                    Else
                        PointArr(cols, rows) = False
                    End If
                Next
            Next
        Else
            ' With no picture to load, the grid is reallocated, which leaves every cell False.
            ReDim PointArr(PicDefine.picWidth - 1, PicDefine.picHeight - 1)
        End If
        ' BMP must exist before DrawPic, since all drawing goes through it.
        BMP = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        DrawPic()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The grid is exported as pure black and white at one pixel per cell.
        Dim myPic As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(1))
        For cols = 0 To PointArr.GetLength(0) - 1
            For rows = 0 To PointArr.GetLength(1) - 1
                If PointArr(cols, rows) = True Then
                    myPic.SetPixel(cols, rows, Color.Black)
                Else
                    myPic.SetPixel(cols, rows, Color.White)
                End If
            Next
        Next
        PicDefine.selectPic = myPic
        ' 液晶按页存放：第 page 页第 col 列的字节，位 r 为第 page*8+r 行(位 0 在上)。
        ' 下一次写入配置时上传。
        For page As Integer = 0 To 7
            For col As Integer = 0 To PointArr.GetLength(0) - 1
                Dim b As Byte = 0
                For r As Integer = 0 To 7
                    ' For example, with page 1 and rows 8 and 10 set in a column, bits 0 and 2 are
                    ' set, so the byte is 5.
                    If PointArr(col, page * 8 + r) Then b = b Or CByte(1 << r)
                Next
                PicDefine.PicData(page, col) = b
            Next
        Next
        ' Sets the upload flag and returns OK, so the caller can tell a confirmed edit from
        ' Button1's plain close.
        Common.ComCmd.WritePicture = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Enum Direction
        top
        bottom
        left
        right
    End Enum
    Private Sub MovePic(ByVal direc As Direction)
        ' Every move is recorded as an undo step before the grid shifts.
        CurrIndex = -1
        AddRecord()
        Button8.Enabled = True
        Button9.Enabled = False
        If direc = Direction.top Then
            For cols As Integer = 0 To 131
                ' Rows are copied in ascending order, so each source row is read before it is
                ' overwritten. The top row falls off the edge, and row 63 is then cleared.
                For rows As Integer = 1 To 63
                    PointArr(cols, rows - 1) = PointArr(cols, rows)
                Next
            Next
            For cols As Integer = 0 To 131
                PointArr(cols, 63) = False
            Next
            DrawPic()
        ElseIf direc = Direction.bottom Then
            For cols As Integer = 0 To 131
                For rows As Integer = 1 To 63
                    ' To shift down, this loop walks from the bottom row upward (63-rows), so no
                    ' row is overwritten before it is copied.
                    PointArr(131 - cols, 63 - rows + 1) = PointArr(131 - cols, 63 - rows)
                Next
            Next
            For cols As Integer = 0 To 131
                PointArr(cols, 0) = False
            Next
            DrawPic()
        ElseIf direc = Direction.left Then
            For cols As Integer = 1 To 131
                For rows As Integer = 0 To 63
                    ' Shifting left copies columns in ascending order. Column 0 is lost, and
                    ' column 131 is then cleared across all 64 rows.
                    PointArr(cols - 1, rows) = PointArr(cols, rows)
                Next
            Next
            For cols As Integer = 0 To 63
                PointArr(131, cols) = False
            Next
            DrawPic()
        ElseIf direc = Direction.right Then
            For cols As Integer = 1 To 131
                For rows As Integer = 0 To 63
                    ' Shifting right walks columns from 131 downward for the same reason. Column 0
                    ' is then cleared.
                    PointArr(131 - cols + 1, 63 - rows) = PointArr(131 - cols, 63 - rows)
                Next
            Next
            For cols As Integer = 0 To 63
                PointArr(0, cols) = False
            Next
            DrawPic()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MovePic(Direction.top)
    End Sub

    ''' <summary>
    ''' Copies element by element into the existing target instead of assigning the snapshot array
    ''' itself. Later painting therefore changes only PointArr and never the stored snapshot.
    ''' </summary>
    Private Sub CopyArr(ByRef Source As Boolean(,), ByRef Target As Boolean(,))
        For i = 0 To UBound(Source, 1)
            For j = 0 To UBound(Source, 2)
                Target(i, j) = Source(i, j)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Snapshots are kept newest first at index 0. Once the list holds 50, the oldest is dropped
    ''' before each insert. Nothing is recorded while CurrIndex is 0.
    ''' </summary>
    Private Sub AddRecord()
        If CurrIndex = 0 Then
            Exit Sub
        ElseIf TempArrList.Count < 50 Then
            ' Clone gives a separate copy of the Boolean values, so later edits to PointArr leave
            ' the snapshot unchanged.
            TempArrList.Insert(0, PointArr.Clone)
        Else
            TempArrList.RemoveAt(TempArrList.Count - 1)
            TempArrList.Insert(0, PointArr.Clone)
        End If
    End Sub




    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        MovePic(Direction.bottom)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MovePic(Direction.left)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MovePic(Direction.right)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Undo moves toward older snapshots. From -1 the picture as it is now is recorded first,
        ' so redo can come back to it, and undo goes on to the snapshot taken before the edit. The
        ' button is disabled at Count-1, so the index stays in range.
        If CurrIndex = -1 Then AddRecord() : CurrIndex = 0
        ' Trace after one edit: the list holds only the pre-edit state S0. Undo inserts the
        ' current state, giving [Now, S0], then moves CurrIndex from 0 to 1 and restores S0.
        ' Because 1 equals Count-1, undo is then disabled.
        CurrIndex += 1

        CopyArr(TempArrList(CurrIndex), PointArr)
        DrawPic()
        If CurrIndex > 0 Then
            Button9.Enabled = True
        End If
        If CurrIndex = TempArrList.Count - 1 Then
            Button8.Enabled = False
            Exit Sub
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Redo moves toward index 0, the newest snapshot. From the undo trace, CurrIndex goes from
        ' 1 to 0, restores the recorded state, and redo is disabled.
        CurrIndex -= 1
        CopyArr(TempArrList(CurrIndex), PointArr)
        DrawPic()
        Button8.Enabled = True
        If CurrIndex = 0 Then
            Button9.Enabled = False
            Exit Sub
        End If

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Inversion is recorded like any other edit, then every cell is flipped.
        CurrIndex = -1
        AddRecord()
        Button8.Enabled = True
        Button9.Enabled = False
        For cols = 0 To PointArr.GetLength(0) - 1
            For rows = 0 To PointArr.GetLength(1) - 1
                If PointArr(cols, rows) = True Then
                    PointArr(cols, rows) = False
                Else
                    PointArr(cols, rows) = True
                End If
            Next
        Next
        DrawPic()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim myPic As Bitmap
        Dim saveFileDlg As New SaveFileDialog
        saveFileDlg.Filter = "bmp files (*.bmp)|*.bmp"
        saveFileDlg.RestoreDirectory = True
        ' The bitmap is built before the dialog opens and is disposed whether or not the user
        ' saves.
        myPic = New Bitmap(PointArr.GetLength(0), PointArr.GetLength(1))
        For cols = 0 To PointArr.GetLength(0) - 1
            For rows = 0 To PointArr.GetLength(1) - 1
                If PointArr(cols, rows) = True Then
                    myPic.SetPixel(cols, rows, Color.Black)
                Else
                    myPic.SetPixel(cols, rows, Color.White)
                End If
            Next
        Next
        If saveFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog adds ".bmp" to a name typed without it.
            myPic.Save(saveFileDlg.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        myPic.Dispose()
        saveFileDlg.Dispose()

    End Sub
    ''' <summary>
    ''' Sets the caption texts from Common.Language. Any value other than the two Chinese variants
    ''' falls back to English. Load calls it before any drawing.
    ''' </summary>
    Public Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "编辑图片"
            Button10.Text = "颜色翻转"
            Button3.Text = "保存液晶图片"
            Button2.Text = "确定"
            Button1.Text = "取消"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "編輯圖片"
            Button10.Text = "顔色翻轉"
            Button3.Text = "保存液晶圖片"
            Button2.Text = "確定"
            Button1.Text = "取消"
        Else
            Me.Text = "Edit Picture"
            Button10.Text = "Color Invert"
            Button3.Text = "Save Picture"
            Button2.Text = "Ok"
            Button1.Text = "Cancel"
        End If
    End Sub
End Class
