Imports NorleNix
Imports HEM4100EX_M

''' <summary>
''' The HEM4100EX_M event log: the list page, one event's snapshots in Frm_Data, the curve view
''' and clearing the log, against the controller stand-in.
''' </summary>
<Collection("UI")>
Public Class HEM4100EXMEventTests

    <Fact>
    Public Sub EventLog_ListsOpensAndClears()
        Using s As New StandIn("HEM4100EX_M.dat", False)
            Dim w As Frm_Main = s.Connect(New HEM4100EX("HEM4100EX_M"))
            Try
                ' Selecting the node makes the main window put this program's event page into
                ' Common.fr.
                w.TreeView1.SelectedNode = w.TreeView1.Nodes("Monitor").Nodes("Event Log")
                Dim page As Frm_Event = Common.fr
                Dialogs.Answer(DialogResult.OK)
                page.Button1.PerformClick()
                Assert.True(Dialogs.Pump(Function() page.ListView1.Items.Count = 2))
                ' Row 0 holds the newer event, with its date in subitem 2 and its time in subitem
                ' 3.
                Assert.Equal({"2026-12-14", "09:05:00"}, {page.ListView1.Items(0).SubItems(2).Text, page.ListView1.Items(0).SubItems(3).Text})
                Assert.Equal("手动开机", page.ListView1.Items(1).SubItems(1).Text)

                ' opening the older event reads its 60 snapshots and shows them
                page.ListView1.Items(1).Selected = True
                ' OnDoubleClick is protected, so it is raised through reflection on the selected
                ' item. The Frm_Data it shows modally is recorded in Dialogs.Forms and then closed
                ' with OK, and its grid can still be read afterwards.
                page.ListView1.GetType.GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page.ListView1, {EventArgs.Empty})
                Assert.True(Dialogs.Pump(Function() Dialogs.Forms.OfType(Of Frm_Data).Any()))
                Dim data As Frm_Data = Dialogs.Forms.OfType(Of Frm_Data).First()
                ' The grid's new-row placeholder is not counted.
                Assert.Equal(60, data.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' &HFFFF in the record reads as 0
                Assert.Equal("0", CStr(data.DataGridView1.Item(1, 0).Value))
                Assert.Equal("1501", CStr(data.DataGridView1.Item(1, 1).Value))
                Assert.Equal("24.5", CStr(data.DataGridView1.Item(7, 1).Value))
                Assert.Equal("OnLoad", CStr(data.DataGridView1.Item(8, 1).Value))
                ' The snapshots are read in blocks of 125 registers, the first one starting at
                ' 30006.
                Assert.Contains("fc3 read 30006 count 125", s.Log)

                ' the curve view gets the eight series and draws them
                Dim shown As New Frm_Data With {.Tag = MoreEventRecord_Small}
                shown.Show()
                Dialogs.Answer(DialogResult.OK)
                shown.Button1.PerformClick()
                ' The curve dialog is modal, so Dialogs recorded it before closing it.
                Dim curve As Frm_ReadLog = Dialogs.Forms.OfType(Of Frm_ReadLog).First()
                ' The Tag holds the eight series by point: series 0 at point 40 is 1540 and series
                ' 7 at point 40 is 1.
                Dim points(,) As Double = curve.Tag
                Assert.Equal(1540.0, points(0, 40))
                Assert.Equal(1.0, points(7, 40))
                ' Every second pixel of the rendered box is checked for pure red, which shows that
                ' at least one series was drawn.
                Using bmp As New Bitmap(curve.PictureBox1.Width, curve.PictureBox1.Height)
                    curve.PictureBox1.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                    Dim red As Boolean = False
                    For x As Integer = 0 To bmp.Width - 1 Step 2
                        For y As Integer = 0 To bmp.Height - 1 Step 2
                            If bmp.GetPixel(x, y).ToArgb = Color.Red.ToArgb Then red = True
                        Next
                    Next
                    Assert.True(red)
                End Using
                shown.Close()

                ' clearing with the password empties the log
                Dialogs.Answer(DialogResult.OK, "318")
                page.Button2.PerformClick()
                Assert.True(Dialogs.Pump(Function() Not Common.ComCmd.ClrEventLog))
                ' With the password accepted, the clear writes 0 to registers 30000 and 30001.
                Assert.Equal({"fc6 write 30000 = 0", "fc6 write 30001 = 0"}, s.Log.Where(Function(l) l.StartsWith("fc6")))
                Assert.Equal(0, page.ListView1.Items.Count)

                ' more than six records are all read
                w.Timer1.Stop()
                Assert.True(Common_HEM4100EX.ReadWriteData(0, 6, 30000, 7, 0))
                w.Timer1.Start()
                Dialogs.Answer(DialogResult.OK)
                page.Button1.PerformClick()
                Assert.True(Dialogs.Pump(Function() page.ListView1.Items.Count = 7))
            Finally
                Dialogs.Stop()
                w.Close()
            End Try
        End Using
    End Sub
End Class
