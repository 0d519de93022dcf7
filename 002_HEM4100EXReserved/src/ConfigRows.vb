Imports NorleNix

''' <summary>
''' 配置页面的行：一个配置字一行，数值用 EditConfig_，选项表用 ComboBox，0/1 用 CheckBox，
''' 标签用 TextBox(最多 20 字节，空时显示灰色提示)。页面在 Load 时建立各行并 ReadValue；ReadValue/WriteValue
''' 在这些控件和 BigConfig 的 IndataValue 之间传值，页面的 EnabledChanged、FormClosed 由这里接好，与 Frm_Maintain
''' 的做法相同；控件显示不了的值(超出范围或不在选项表中)在用户改动之前保持原样。
''' </summary>
Friend Class ConfigRows
    Private ReadOnly Host As Control
    Private Group As Control
    Private NextTop As Integer = 8
    Private ReadOnly Reads As New List(Of Action)
    Private ReadOnly Writes As New List(Of Action)
    ''' <summary>数值行的数值框右移到 264，最长的标题(告警依据)也不被遮住；行和分组框加宽同样多</summary>
    Private Const NumberMove As Integer = 140

    ''' <summary>ReadValue 进行中(控件的改动来自读入，不是用户)</summary>
    Public Reading As Boolean

    ''' <summary>
    ''' 页面变为可用时：ReadValueFlag 为真则读入，否则写回；关闭时写回
    ''' </summary>
    Public Sub New(ByVal page As Form)
        Host = page
        Group = page
        AddHandler page.EnabledChanged, Sub()
                                            If Not page.Enabled Then Return
                                            If ReadValueFlag Then ReadValue() Else WriteValue()
                                        End Sub
        AddHandler page.FormClosed, Sub() WriteValue()
    End Sub

    ''' <summary>
    ''' 以后的行放进一个新的分组框
    ''' </summary>
    Public Function NewGroup(ByVal str_C As String, ByVal str_TW As String, ByVal str_E As String) As GroupBox
        If Group IsNot Host Then NextTop = Group.Bottom + 8
        Dim box As New GroupBox With {.Text = Lan(str_C, str_TW, str_E), .ForeColor = Color.Blue, .Location = New Point(12, NextTop), .Size = New Size(730 + NumberMove, 24)}
        Host.Controls.Add(box)
        Group = box
        NextTop = 20
        Return box
    End Function

    Private Sub Place(ByVal ctl As Control, ByVal height As Integer)
        ctl.Location = New Point(8, NextTop)
        Group.Controls.Add(ctl)
        NextTop += height
        If Group IsNot Host Then Group.Height = NextTop + 6
    End Sub

    ''' <summary>
    ''' 数值：Point 为小数位数(存的是乘以 10^Point 的整数)
    ''' </summary>
    Public Function Number(ByVal table As BigConfig, ByVal index As Integer, ByVal caption As String, ByVal min As Integer, ByVal max As Integer,
                           Optional ByVal unit As String = "", Optional ByVal point As Integer = 0) As EditConfig_
        Dim ec As New EditConfig_
        ec.CNTScale = CLng(10 ^ point)
        ec.CNumPoint = point
        ec.CTrackMax = max
        ec.CTrackMin = min
        ec.CUnit = unit
        ec.CRange = "(" & min / ec.CNTScale & "-" & max / ec.CNTScale & ")" & unit
        ec.CName = caption
        ec.CNumRightMove = NumberMove
        ec.Size = New Size(697 + NumberMove, 29)
        Place(ec, 30)
        Dim raw As UShort, shown As Long
        Reads.Add(Sub()
                      raw = table.ConfigList(index).IndataValue
                      ec.CValue = raw
                      shown = ec.CValue
                  End Sub)
        Writes.Add(Sub() table.ConfigList(index).IndataValue = IIf(ec.CValue <> shown, ec.CValue, raw))
        Return ec
    End Function

    ''' <summary>
    ''' 没有说明的字：按序号显示，0-65535
    ''' </summary>
    Public Function Word(ByVal table As BigConfig, ByVal index As Integer, Optional ByVal caption As String = Nothing) As EditConfig_
        Return Number(table, index, If(caption, Lan("参数 ", "參數 ", "Word ") & index), 0, 65535)
    End Function

    Public Function Combo(ByVal table As BigConfig, ByVal index As Integer, ByVal caption As String, ByVal list_C() As String, ByVal list_TW() As String, ByVal list_E() As String) As ComboBox
        Dim row As New Panel With {.ForeColor = Color.Black, .Size = New Size(697, 26)}
        row.Controls.Add(New Label With {.Text = caption, .Location = New Point(0, 4), .Size = New Size(250, 20)})
        Dim box As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(254, 1), .Size = New Size(260, 20)}
        Common_ACC4100.AddComboItem(box, list_C, list_TW, list_E)
        SharedFun.SetCombobox_DroplistWidth(box)
        row.Controls.Add(box)
        Place(row, 28)
        Dim raw As UShort, shown As Integer
        Reads.Add(Sub()
                      raw = table.ConfigList(index).IndataValue
                      box.SelectedIndex = IIf(raw < box.Items.Count, raw, -1)
                      shown = box.SelectedIndex
                  End Sub)
        Writes.Add(Sub() table.ConfigList(index).IndataValue = IIf(box.SelectedIndex >= 0 AndAlso box.SelectedIndex <> shown, box.SelectedIndex, raw))
        Return box
    End Function

    ''' <summary>
    ''' 开关：选中时存 OnValue(默认 1)，否则存 1-OnValue
    ''' </summary>
    Public Function Check(ByVal table As BigConfig, ByVal index As Integer, ByVal caption As String, Optional ByVal onValue As Integer = 1) As CheckBox
        Dim box As New CheckBox With {.Text = caption, .ForeColor = Color.Black, .Size = New Size(500, 22)}
        Place(box, 26)
        Dim raw As UShort, shown As Boolean
        Reads.Add(Sub()
                      raw = table.ConfigList(index).IndataValue
                      box.Checked = (raw = onValue)
                      shown = box.Checked
                  End Sub)
        Writes.Add(Sub() table.ConfigList(index).IndataValue = IIf(box.Checked <> shown, IIf(box.Checked, onValue, 1 - onValue), raw))
        Return box
    End Function

    ''' <summary>
    ''' 标签：最多 20 字节，空时显示灰色的提示文字，提示本身不存入
    ''' </summary>
    Public Function LabelText(ByVal caption As String, ByVal prompt As String, ByVal getValue As Func(Of String), ByVal setValue As Action(Of String)) As TextBox
        Dim row As New Panel With {.ForeColor = Color.Black, .Size = New Size(697, 26)}
        row.Controls.Add(New Label With {.Text = caption, .Location = New Point(0, 4), .Size = New Size(250, 20)})
        Dim box As New TextBox With {.Location = New Point(254, 1), .Size = New Size(300, 21)}
        row.Controls.Add(box)
        Place(row, 28)
        Dim showPrompt As Action = Sub()
                                       If Trim(box.Text) = "" Then
                                           box.Text = prompt
                                           box.ForeColor = Color.FromArgb(124, 124, 124)
                                       End If
                                   End Sub
        AddHandler box.Enter, Sub()
                                  If box.Text = prompt Then
                                      box.Text = ""
                                      box.ForeColor = Color.Black
                                  End If
                              End Sub
        AddHandler box.Leave, Sub() showPrompt()
        AddHandler box.TextChanged, Sub()
                                        If box.Text <> prompt Then Common_ACC4100.ChkTxtMaxByte(box, 20)
                                    End Sub
        Reads.Add(Sub()
                      box.Text = getValue()
                      box.ForeColor = Color.Black
                      showPrompt()
                  End Sub)
        Writes.Add(Sub() setValue(IIf(box.Text = prompt, "", LTrim(box.Text))))
        Return box
    End Function

    Public Sub ReadValue()
        Reading = True
        For Each r In Reads
            r()
        Next
        Reading = False
    End Sub

    Public Sub WriteValue()
        For Each w In Writes
            w()
        Next
    End Sub
End Class
