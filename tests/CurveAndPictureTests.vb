Imports System.Xml
Imports NorleNix

''' <summary>
''' 003's dialogs joined to the program: the curve library with its add and edit dialogs, and the
''' LCD picture editor with the picture's upload by the HEM4100EX_M program.
''' </summary>
<Collection("UI")>
Public Class CurveAndPictureTests

    ''' <summary>
    ''' Fills the add or edit curve form and clicks OK. TextBox1 gets the name and the type is an
    ''' index into ComboBox1. The eight points are X = 0, 10, …, 70 and Y = y0, y0+1, …, y0+7. For
    ''' example, y0 = 500 makes the last point (70,507).
    ''' </summary>
    Private Shared Sub FillCurve(ByVal f As Form, ByVal name As String, ByVal type As Integer, ByVal y0 As Integer)
        ' An edit form passes too, since the test converts frm_ModifyCurve to frm_AddCurve further
        ' on.
        Dim frm As frm_AddCurve = f
        frm.TextBox1.Text = name
        frm.ComboBox1.SelectedIndex = type
        ' The first eight spinners are the X values of the points and the next eight are their Y
        ' values, paired by index.
        Dim xs() As NumericUpDown = {frm.NumericUpDown1, frm.NumericUpDown2, frm.NumericUpDown3, frm.NumericUpDown4, frm.NumericUpDown5, frm.NumericUpDown6, frm.NumericUpDown7, frm.NumericUpDown8}
        Dim ys() As NumericUpDown = {frm.NumericUpDown9, frm.NumericUpDown10, frm.NumericUpDown11, frm.NumericUpDown12, frm.NumericUpDown13, frm.NumericUpDown14, frm.NumericUpDown15, frm.NumericUpDown16}
        For i As Integer = 0 To 7
            xs(i).Value = 10 * i
            ys(i).Value = y0 + i
        Next
        frm.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears the selection first, so that only the rows whose name cell (column 2) equals the name
    ''' end up selected.
    ''' </summary>
    Private Shared Sub SelectRow(ByVal sel As frm_SelectCurve, ByVal name As String)
        sel.DataGridView1.ClearSelection()
        For Each row As DataGridViewRow In sel.DataGridView1.Rows
            If CStr(row.Cells(2).Value) = name Then row.Selected = True
        Next
    End Sub

    <Fact>
    Public Sub CurveLibrary_AddsEditsDeletesAndSaves()
        ' The English message and caption texts asserted below depend on this; the Finally block
        ' switches back to 简体中文.
        Common.Language = Common._Language.English
        Dim file As String = IO.Path.GetTempFileName() & ".xml"
        ' a file with only the temperature group: adding to the other groups creates them
        IO.File.WriteAllText(file, "<Curve><TempCurve /></Curve>")
        ' Mod_Curve's shared document and file name are what the library form reads from and saves
        ' to.
        Mod_Curve.xmlDoc = New XmlDocument
        Mod_Curve.xmlDoc.Load(file)
        Mod_Curve.CurveFileName = file
        Dim sel As New frm_SelectCurve
        Try
            sel.Show()
            ' One curve for each type index: 0 is temperature, 1 is pressure and 2 is level.
            For Each c In {New With {.Name = "T1", .Type = 0}, New With {.Name = "P1", .Type = 1}, New With {.Name = "L1", .Type = 2}}
                ' The fill action runs when the add form comes up modally from ToolStripButton4.
                Dialogs.Answer(DialogResult.OK, "", Sub(f) FillCurve(f, c.Name, c.Type, 100))
                sel.ToolStripButton4.PerformClick()
            Next
            ' Rows with an empty name cell are left out. Cell 1 holds the type name and cell 2
            ' holds the curve name.
            Assert.Equal({"Temperature|T1", "Pressure|P1", "Level|L1"}, sel.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(2).Value IsNot Nothing).Select(Function(r) r.Cells(1).Value & "|" & r.Cells(2).Value))

            ' edit P1: new name, type level and points
            SelectRow(sel, "P1")
            ' The edit dialog must open filled with the selected curve and carry the English edit
            ' caption. It then renames the curve to P1b, makes it a level curve and sets points
            ' with y0 = 500.
            Dialogs.Answer(DialogResult.OK, "", Sub(f)
                                                    Assert.IsType(Of frm_ModifyCurve)(f)
                                                    Assert.Equal("P1", CType(f, frm_AddCurve).TextBox1.Text)
                                                    Assert.Equal("Edit Curve", f.Text)
                                                    FillCurve(f, "P1b", 2, 500)
                                                End Sub)
            sel.ToolStripButton5.PerformClick()
            ' an empty name and a decreasing X are refused with their messages
            Common.selectCurve = Nothing
            Dim add As New frm_AddCurve
            add.Show()
            ' One Answer covers both clicks: each message box is closed with OK, and Texts keeps
            ' both messages in order because only Answer clears it.
            Dialogs.Answer(DialogResult.OK)
            add.Button1.PerformClick()
            add.TextBox1.Text = "X1"
            ' Setting the second X to 5 makes it smaller than the X before it.
            add.NumericUpDown2.Value = 5
            add.Button1.PerformClick()
            Assert.Equal({"Please input curve name", "X coordinate value of the point is not less than the previous"}, Dialogs.Texts)
            add.Close()

            ' delete T1, then save and read the file back
            SelectRow(sel, "T1")
            ' The delete click's message box is answered with OK.
            Dialogs.Answer(DialogResult.OK)
            sel.ToolStripButton6.PerformClick()
            ' The save click's message box is answered with OK, and the file is then read back
            ' from disk.
            Dialogs.Answer(DialogResult.OK)
            sel.ToolStripButton2.PerformClick()
            Dim saved As New XmlDocument
            saved.Load(file)
            ' With T1 deleted and P1 moved into the level group, the temperature and pressure
            ' groups keep no curves.
            Assert.Equal(0, saved.SelectNodes("//TempCurve/CurveNode").Count)
            Assert.Equal(0, saved.SelectNodes("//PressCurve/CurveNode").Count)
            ' The level group lists L1 first and then the edited P1b.
            Assert.Equal({"L1", "P1b"}, saved.SelectNodes("//LevelCurve/CurveNode/Name").Cast(Of XmlNode).Select(Function(n) n.InnerText))
            ' The last point of P1b comes from FillCurve with y0 = 500: X = 10 × 7 = 70 and Y =
            ' 500 + 7 = 507.
            Assert.Equal("(70,507)", saved.SelectSingleNode("//LevelCurve/CurveNode[Name='P1b']/Point").LastChild.InnerText)
            ' The third point of L1 (index 2) is X = 10 × 2 = 20 and Y = 100 + 2 = 102.
            Assert.Equal("(20,102)", saved.SelectSingleNode("//LevelCurve/CurveNode[Name='L1']/Point").ChildNodes(2).InnerText)

            ' Select returns the chosen curve
            SelectRow(sel, "P1b")
            ' ToolStripButton10 sets Common.selectCurve to the selected row's curve.
            sel.ToolStripButton10.PerformClick()
            Assert.Equal("P1b", Common.selectCurve.CurveNameNode.InnerText)
            ' 液位 is the type that the edit gave P1b with index 2.
            Assert.Equal(CurveType.液位, Common.selectCurve.CurveType)

            ' an edit closed with Cancel at the save prompt is gone when the library opens again
            sel = New frm_SelectCurve
            sel.Show()
            Dialogs.Answer(DialogResult.OK, "", Sub(f) FillCurve(f, "X9", 0, 1))
            sel.ToolStripButton4.PerformClick()
            Assert.Contains(sel.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(2).Value) = "X9")
            ' The Cancel answer goes to the save prompt raised when this window closes.
            Dialogs.Answer(DialogResult.Cancel)
            sel.Close()
            sel = New frm_SelectCurve
            sel.Show()
            Assert.DoesNotContain(sel.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(2).Value) = "X9")
        Finally
            Dialogs.Stop()
            sel.Close()
            Common.Language = Common._Language.简体中文
        End Try
    End Sub

    <Fact>
    Public Sub PictureEditor_ConvertsToLcdPagesAndTheWriteUploadsThem()
        ' A white 132×64 picture with three black pixels: (0,0), (5,10) and (131,63).
        Dim pic As New Bitmap(132, 64)
        Using g As Graphics = Graphics.FromImage(pic)
            g.Clear(Color.White)
        End Using
        pic.SetPixel(5, 10, Color.Black)
        pic.SetPixel(131, 63, Color.Black)
        pic.SetPixel(0, 0, Color.Black)
        Using s As New StandIn("HEM4100EX_M.dat", False)
            Dim w As Frm_Main = s.Connect(New HEM4100EX_M.HEM4100EX("HEM4100EX_M"))
            Try
                PicDefine.selectPic = pic
                Dim grid As Size
                Dialogs.Answer(DialogResult.OK, "", Sub(f)
                                                        ' the picture box is the 132×64-cell grid, so every click in it is a cell
                                                        Dim ed As Frm_EditPic = f
                                                        ' The size is read inside the fill action because
                                                        ' the editor only exists while it is shown.
                                                        grid = ed.PictureBox1.Size
                                                        ' cell (2,2) drawn, undone and redone; then an invert undone
                                                        Dim down As New MouseEventArgs(MouseButtons.Left, 1, 19, 19, 0)
                                                        For Each handler As String In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
                                                            ' The protected mouse handlers are invoked through
                                                            ' reflection in the order of a real click (down,
                                                            ' click, up), because no real mouse is used.
                                                            ed.PictureBox1.GetType.GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ed.PictureBox1, {down})
                                                        Next
                                                        For Each b As Button In {ed.Button8, ed.Button9, ed.Button10, ed.Button8, ed.Button2}
                                                            b.PerformClick()
                                                        Next
                                                    End Sub)
                w.MenuPicture.PerformClick()
                ' The size is 132 × 8 = 1056 by 64 × 8 = 512, so each cell is 8 by 8 pixels.
                Assert.Equal(New Size(1056, 512), grid)
                ' PicData(page, column) packs 8 rows into each byte, with the bit number equal to
                ' row mod 8. Pixel (0,0) therefore lands in page 0, column 0, bit 0, which gives
                ' 1.
                Assert.Equal(1, PicDefine.PicData(0, 0))
                ' Pixel (5,10) lands in page 10\8 = 1, column 5, bit 10 mod 8 = 2, which gives 4.
                Assert.Equal(4, PicDefine.PicData(1, 5))
                ' The cell drawn in the editor, (2,2), lands in page 0, column 2, bit 2, which
                ' gives 4.
                Assert.Equal(4, PicDefine.PicData(0, 2))
                ' Pixel (131,63) lands in page 7, column 131, bit 7, which gives &H80.
                Assert.Equal(&H80, PicDefine.PicData(7, 131))
                Assert.Equal(0, PicDefine.PicData(1, 6))
                ' Accepting the editor leaves WritePicture set, so the next configuration write
                ' carries the picture.
                Assert.True(Common.ComCmd.WritePicture)

                ' the next configuration write uploads the picture to its flash sector
                s.ClearLog()
                ' "318" is the password the configuration write asks for.
                Dialogs.Answer(DialogResult.OK, "318")
                w.MenuWrite.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.WConfig))
                Assert.Contains("模块配置写入完成!", Dialogs.Texts)
                Dim log = s.Log
                ' Flash operations 1 and 2 at the sector address both appear in the log around the
                ' byte writes.
                Assert.Contains("fc9 flash 0x803F000 op 1", log)
                ' The bytes are laid out page by page, 132 per page. The block at the sector start
                ' begins with page 0, column 0 (1) and column 1 (0).
                Assert.Contains(log, Function(l) l.StartsWith("fc10 bytes 0x803F000 count 26: 01 00"))
                ' Offset &H82 is 130. Seven bytes further on is offset 137 = 132 + 5, which is
                ' page 1, column 5, and so it holds 4.
                Assert.Contains(log, Function(l) l.StartsWith("fc10 bytes 0x803F082 count 26: 00 00 00 00 00 00 00 04"))
                Assert.Contains("fc9 flash 0x803F000 op 2", log)
                ' The flag is cleared once the upload has been done.
                Assert.False(Common.ComCmd.WritePicture)
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
