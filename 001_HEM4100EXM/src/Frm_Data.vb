' Shows the sample records passed in through the form's Tag as a grid of engine readings, and
' offers a plain-text export and a curve view. On load, Linguister sets the captions before the
' record count is appended, then each row fills both the grid and the Points matrix that Button1
' hands to Frm_ReadLog. The export rebuilds fixed-width columns from the grid's visible cells. A
' timer keeps the grid group disabled while either communication error flag is set.
Imports System.Text
Imports System.Windows.Forms
Imports NorleNix
Imports System.IO

Public Class Frm_Data


    ''' <summary>
    ''' Record array taken from Tag; its length sets the grid's row count and the second dimension
    ''' of Points.
    ''' </summary>
    Dim tempData() As _MoreEventRecord_Small
    ''' <summary>
    ''' Indexed as Points(channel, sample): channels 0 to 7 get speed through load as numbers, and
    ''' channels 8 to 12 are allocated but not filled here.
    ''' </summary>
    Dim Points(,) As Double
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Private Sub Frm_Data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Linguister()

        tempData = Me.Tag
        Me.DataGridView1.RowCount = tempData.Length
        Me.GroupBox18.Text = Me.GroupBox18.Text & "(" & tempData.Length & ")"
        Me.Label1.Text = MoreEventRecord_Big(selectID).EventType & "   " & MoreEventRecord_Big(selectID).EventDate & " " & MoreEventRecord_Big(selectID).EventTime
        ReDim Points(12, tempData.Length - 1)

        DataGridView1.SuspendLayout()

        Try
            ' The loop bound comes from tempData, but every value is read from
            ' MoreEventRecord_Small at the same index, so that array needs at least as many
            ' entries.
            For j As Integer = 0 To tempData.Length - 1
                DataGridView1.Item(0, j).Value = j + 1
                DataGridView1.Item(1, j).Value = MoreEventRecord_Small(j).转速
                DataGridView1.Item(2, j).Value = MoreEventRecord_Small(j).水温
                DataGridView1.Item(3, j).Value = MoreEventRecord_Small(j).排压
                DataGridView1.Item(4, j).Value = MoreEventRecord_Small(j).排温
                DataGridView1.Item(5, j).Value = MoreEventRecord_Small(j).油压
                DataGridView1.Item(6, j).Value = MoreEventRecord_Small(j).燃油位
                DataGridView1.Item(7, j).Value = MoreEventRecord_Small(j).电池
                ' The grid shows a text flag (0 gives "Unload", any other value "OnLoad"), while
                ' Points row 7 keeps the raw number through Val.
                DataGridView1.Item(8, j).Value = IIf(MoreEventRecord_Small(j).加载 = 0, "Unload", "OnLoad")
                Points(0, j) = Val(MoreEventRecord_Small(j).转速)
                Points(1, j) = Val(MoreEventRecord_Small(j).水温)
                Points(2, j) = Val(MoreEventRecord_Small(j).排压)
                Points(3, j) = Val(MoreEventRecord_Small(j).排温)
                Points(4, j) = Val(MoreEventRecord_Small(j).油压)
                Points(5, j) = Val(MoreEventRecord_Small(j).燃油位)
                Points(6, j) = Val(MoreEventRecord_Small(j).电池)
                Points(7, j) = Val(MoreEventRecord_Small(j).加载)
            Next
            DataGridView1.ResumeLayout()
            DataGridView1.AutoGenerateColumns = False
            debugPrint(Me.DataGridView1.ColumnCount, False)
        Catch err As Exception
            Throw err

        End Try

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim j As Integer = 0
        Dim LastColumn As UInt16 = 8
        Try
            ' Only the first cell of the first row decides whether there is anything to save.
            If Trim(Me.DataGridView1.Rows(0).Cells(0).Value) = "" Then
                MsgBox(Info(info_Text.没有要保存的内容), MsgBoxStyle.Information, Info(info_Text.提示))
                Exit Sub
            End If
            Dim dlg As New SaveFileDialog()
            If Language = _Language.中文 Then
                dlg.Filter = "文本文件(.txt)|*.txt"
            ElseIf Language = _Language.繁体 Then
                dlg.Filter = "文本文件(.txt)|*.txt"
            Else
                dlg.Filter = "File(.txt)|*.txt"
            End If

            If dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' Print and FileClose below address the open file through this number.
            Dim filenum As Integer = FreeFile()
            FileOpen(filenum, dlg.FileName, OpenMode.Output)
            For j = 0 To LastColumn
                If Not DataGridView1.Columns(j).Visible Then Continue For
                Dim str As String = DataGridView1.Columns(j).HeaderText
                ' Widths count display columns, not characters: n is the byte count in the system
                ' ANSI code page, so padding to width - n + Len(str) leaves width - n spaces.
                ' Where each Chinese character takes two bytes, "序号" has n=4 and Len=2 and is
                ' padded to 6 characters, filling 8 columns. PadRight never truncates, so a header
                ' longer than the width, such as "Discharge Pressure(kPa)", gets no trailing
                ' space.
                Dim n As Integer = Encoding.Default.GetBytes(str).Length
                If j = 0 Then
                    ' The serial-number column is 8 columns wide; every other column is 14.
                    Print(filenum, DataGridView1.Columns(j).HeaderText.PadRight(8 - n + Len(str)))
                Else
                    Print(filenum, DataGridView1.Columns(j).HeaderText.PadRight(14 - n + Len(str)))
                End If
            Next
            Print(filenum, vbCrLf)
            For j = 0 To DataGridView1.Rows.Count - 1
                For i As Integer = 0 To LastColumn
                    Dim ss As DataGridViewCell = DataGridView1(i, j)
                    If Not ss.Visible Then Continue For
                    ' An empty cell writes nothing, not even padding, so later values on that line
                    ' shift left.
                    If ss.Value Is Nothing Then
                        debugPrint("空引用", False)
                    Else
                        Dim str As String = DataGridView1(i, j).Value.ToString
                        Dim n As Integer = Encoding.Default.GetBytes(str).Length
                        If i = 0 Then
                            ' n was measured before the two-space prefix, so the extra -2 keeps
                            ' the total at 8: for "12", n=2, Len=4, and the width is 8-2+4-2=8.
                            str = "  " & str
                            Print(filenum, str.PadRight(8 - n + Len(str) - 2))
                        Else
                            Print(filenum, str.PadRight(14 - n + Len(str)))
                        End If
                    End If


                Next
                ' Print adds no line break itself, so each header and row line is ended
                ' explicitly.
                Print(filenum, vbCrLf)

            Next

            FileClose(filenum)
            MsgBox(Info(info_Text.保存历史记录成功), MsgBoxStyle.Information, Info(info_Text.提示))
        Catch err As Exception
            ' Without a file number this closes every file opened with FileOpen, including the
            ' partly written export.
            FileClose()
            MsgBox(err.ToString)

        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Read_Log As New Frm_ReadLog
        ' The curve form receives the numeric matrix through Tag, the same way this form receives
        ' its records.
        Read_Log.Tag = Points
        Read_Log.ShowDialog()
    End Sub

    ''' <summary>
    ''' Picks captions for simplified Chinese, traditional Chinese, or English for any other
    ''' Language value. Column headers set here are also what the export writes.
    ''' </summary>
    Private Sub Linguister()
        If Language = _Language.中文 Then
            Me.Text = "数据记录"
            Me.GroupBox18.Text = "数据记录"
            With Me.DataGridView1
                .Columns(0).HeaderText = "序号"
                .Columns(1).HeaderText = "转速(r/min)"
                .Columns(2).HeaderText = "水温(℃)"
                .Columns(3).HeaderText = "排气压力(kPa)"
                .Columns(4).HeaderText = "排气温度(℃)"
                .Columns(5).HeaderText = "油压(kPa)"
                .Columns(6).HeaderText = "燃油位(%)"
                .Columns(7).HeaderText = "电池电压(V)"
                .Columns(8).HeaderText = "加载"
            End With
            Me.Button1.Text = "曲线分析"
            Me.Button2.Text = "导出到文本"
            Me.Button3.Text = "退出"
        ElseIf Language = _Language.繁体 Then
            Me.Text = "數據記錄"
            Me.GroupBox18.Text = "數據記錄"
            With Me.DataGridView1
                .Columns(0).HeaderText = "序號"
                .Columns(1).HeaderText = "轉速(r/min)"
                .Columns(2).HeaderText = "水溫(℃)"
                .Columns(3).HeaderText = "排氣壓力(kPa)"
                .Columns(4).HeaderText = "排氣溫度(℃)"
                .Columns(5).HeaderText = "油壓(kPa)"
                .Columns(6).HeaderText = "燃油位(%)"
                .Columns(7).HeaderText = "電池電壓(V)"
                .Columns(8).HeaderText = "加載"
            End With
            Me.Button1.Text = "曲線分析"
            Me.Button2.Text = "導出到文本"
            Me.Button3.Text = "退出"
        Else
            Me.Text = "Data Log"
            Me.GroupBox18.Text = "Data Log"
            With Me.DataGridView1
                .Columns(0).HeaderText = "No."
                .Columns(1).HeaderText = "Speed(r/min)"
                .Columns(2).HeaderText = "Temp.(℃)"
                .Columns(3).HeaderText = "Discharge Pressure(kPa)"
                .Columns(4).HeaderText = "Discharge Temp(℃)"
                .Columns(5).HeaderText = "Oil Press(kPa)"
                .Columns(6).HeaderText = "Fuel Level(%)"
                .Columns(7).HeaderText = "Battery(V)"
                .Columns(8).HeaderText = "Load"
            End With
            Me.Button1.Text = "Curve"
            Me.Button2.Text = "Export"
            Me.Button3.Text = "Exit"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Re-checked on every tick, so the group is re-enabled as soon as both flags clear.
        If ComData_Err Or Com_Err Then
            Me.GroupBox18.Enabled = False
        Else
            Me.GroupBox18.Enabled = True
        End If
    End Sub
End Class
