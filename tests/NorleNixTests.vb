Imports System.Xml
Imports NorleNix

''' <summary>
''' What the shared library 003 does alone: messages, value formatting, the curve grid, the
''' configuration row control and the IP address box.
''' </summary>
<Collection("UI")>
Public Class NorleNixTests

    ''' <summary>
    ''' Common.Language is shared state that Mod_Define.Info reads on each call, so one info_Text
    ''' key yields simplified, traditional or English text depending on the last setting.
    ''' </summary>
    <Fact>
    Public Sub Info_FollowsTheLanguage()
        Common.Language = Common._Language.简体中文
        Assert.Equal("提示", Mod_Define.Info(Mod_Define.info_Text.提示))
        Assert.Equal("请输入曲线名称", Mod_Define.Info(Mod_Define.info_Text.请输入曲线名称))
        Common.Language = Common._Language.繁体中文
        Assert.Equal("請輸入曲綫名稱", Mod_Define.Info(Mod_Define.info_Text.请输入曲线名称))
        Common.Language = Common._Language.English
        Assert.Equal("Please input curve name", Mod_Define.Info(Mod_Define.info_Text.请输入曲线名称))
        Assert.Equal("The curve has been changed. Save the file or not?", Mod_Define.Info(Mod_Define.info_Text.曲线已更改是否保存))
        ' 002 and 001 spell the same languages differently
        Common.Language = Common._Language.TW
        Assert.Equal("請輸入曲綫名稱", Mod_Define.Info(Mod_Define.info_Text.请输入曲线名称))
        Common.Language = Common._Language.简体中文
    End Sub

    <Fact>
    Public Sub MonitorValues_AreSignedScaledAndMarked()
        ' 65531 read as a signed 16-bit word is 65531 - 65536 = -5 °C, and -5 × 9/5 + 32 = 23 °F;
        ' with no second argument both scales are joined by " , ".
        Assert.Equal("-5°C , 23°F", SharedFun.GetTempValue(65531))
        Assert.Equal("-5 °C", SharedFun.GetTempValue(65531, 1))
        ' 32767, the largest positive 16-bit value, is shown as the ++++ marker in both scales
        ' instead of a number.
        Assert.Equal("++++°C , ++++°F", SharedFun.GetTempValue(32767))
        Assert.Equal("-1.0", SharedFun.GetMonitorValue(65526, 1))
        Assert.Equal("####", SharedFun.GetMonitorValue(32766, 2))
        ' 100 kPa gives 100 / 100 = 1.00 bar and 100 × 0.145 = 14.50 Psi, with two decimals by
        ' default; a True third argument drops both to one decimal.
        Assert.Equal("100kPa , 1.00 bar , 14.50 Psi", SharedFun.GetPressValue(100))
        Assert.Equal("100kPa , 1.0 bar , 14.5 Psi", SharedFun.GetPressValue(100, 0, True))
        Assert.Equal("-20kPa , -0.20 bar , -2.90 Psi", SharedFun.GetPressValue(65516))
        Assert.Equal("55 %", SharedFun.GetLevelValue(55))
    End Sub

    <Fact>
    Public Sub Conversions_AndLookups()
        Assert.Equal(CShort(-1), SharedFun.Cint16(65535))
        Assert.Equal(CUShort(65535), SharedFun.Cuint16(-1))
        Assert.Equal(-1, SharedFun.Cint32(4294967295UI))
        Assert.Equal(4294967295UI, SharedFun.CUint32(-1))
        ' The first word is the high half: 1 × 65536 + 2 = 65538, returned as text.
        Assert.Equal("65538", SharedFun.CU16toInt32(1, 2))
        Assert.Equal("++++", SharedFun.CU16toInt32(&H7FFF, &HFFFF))
        Assert.Equal(65538UI, SharedFun.CU16toU32(1, 2))
        ' 5 is binary 101, so bit 2 is set and bit 1 is clear; bits are counted from 0 at the
        ' least significant end.
        Assert.True(SharedFun.BitByteN(5, 2))
        Assert.False(SharedFun.BitByteN(5, 1))
        ' Each byte becomes two uppercase hex digits with a leading space; Nothing gives an empty
        ' string rather than an error.
        Assert.Equal(" 0A FF", SharedFun.ByteArray2HexString(New Byte() {&HA, &HFF}))
        Assert.Equal("", SharedFun.ByteArray2HexString(Nothing))
        Common.Language = Common._Language.English
        Assert.Equal("b", SharedFun.GetLanString(1, {"甲", "乙"}, {"甲", "乙"}, {"a", "b"}))
        Assert.Equal("******", SharedFun.GetLanString(5, {"甲"}, {"甲"}, {"a"}))
        Common.Language = Common._Language.简体中文
        Assert.Equal("乙", SharedFun.GetLanString(1, {"甲", "乙"}, {"甲", "乙"}, {"a", "b"}))
    End Sub

    <Fact>
    Public Sub GetDoubleNum_TruncatesAndRoundsUp()
        ' 截取 truncates: 2.396 kept to one decimal is 2.3, not the rounded 2.4.
        Assert.Equal("2.3", SharedFun.GetDoubleNum(2.396, 1, SharedFun.Add_Cut.截取))
        ' With zero digits the truncating mode still shows one decimal, "2.0", whereas rounding up
        ' with zero digits gives no decimal point.
        Assert.Equal("2.0", SharedFun.GetDoubleNum(2.96, 0, SharedFun.Add_Cut.截取))
        Assert.Equal("1.23", SharedFun.GetDoubleNum(1.239, 2, SharedFun.Add_Cut.截取))
        Assert.Equal("2.3", SharedFun.GetDoubleNum(2.3, 1, SharedFun.Add_Cut.截取))
        ' 进位 rounds up whenever anything is dropped: 2.34 becomes 2.4 even though the dropped
        ' digit is 4.
        Assert.Equal("2.4", SharedFun.GetDoubleNum(2.34, 1, SharedFun.Add_Cut.进位))
        ' 0.1 + 0.2 is 0.30000000000000004 as a Double; rounding up must still give 0.3, so tiny
        ' binary error is not treated as a dropped digit.
        Assert.Equal("0.3", SharedFun.GetDoubleNum(0.1 + 0.2, 1, SharedFun.Add_Cut.进位))
        Assert.Equal("1.24", SharedFun.GetDoubleNum(1.234, 2))
        ' 2.3 rounded up to zero digits is 3.
        Assert.Equal("3", SharedFun.GetDoubleNum(2.3, 0))
    End Sub

    <Fact>
    Public Sub DisplayTime_SplitsIntoUnits()
        ' 1500 min is 1440 + 60, so 1 day and 1 hour; the zero minutes are left out and each shown
        ' unit ends with a space.
        Assert.Equal("1d 1h ", SharedFun.DisplayTime_min(1500))
        Assert.Equal("0min", SharedFun.DisplayTime_min(0))
        Assert.Equal("1d 1h 1min 1s ", SharedFun.DisplayTime_sec(90061))
        Assert.Equal("0s", SharedFun.DisplayTime_sec(0))
    End Sub

    <Fact>
    Public Sub AddData_FillsTheGridFromACurveFile()
        Dim doc As New XmlDocument
        doc.LoadXml("<Curve><TempCurve><CurveNode><Name>T1</Name><Point><Item>(0,10)</Item><Item>(20,150)</Item></Point></CurveNode></TempCurve>" &
                    "<PressCurve><CurveNode><Name>P1</Name><Point><Item>(1,2)</Item></Point></CurveNode><CurveNode><Name>P2</Name><Point><Item>(3,4)</Item></Point></CurveNode></PressCurve>" &
                    "<LevelCurve><CurveNode><Name>L1</Name><Point><Item>(5,6)</Item></Point></CurveNode></LevelCurve></Curve>")
        Dim grid As New DataGridView
        ' AddData writes into existing columns, so four are made first.
        For i As Integer = 0 To 3
            grid.Columns.Add("c" & i, "c" & i)
        Next
        Common.Language = Common._Language.English
        Mod_Curve.AddData(doc, grid)
        Common.Language = Common._Language.简体中文
        Assert.Equal({"Temperature", "Pressure", "Pressure", "Level"}, {0, 1, 2, 3}.Select(Function(r) CStr(grid.Item(1, r).Value)))
        Assert.Equal("P2", grid.Item(2, 2).Value)
        ' Column 0 numbers the rows from 1, so the fourth row holds 4.
        Assert.Equal(4, grid.Item(0, 3).Value)
        Dim info As CurveInfo = grid.Rows(0).Tag
        Assert.Equal(CurveType.温度, info.CurveType)
        Assert.Equal(8, info.PointXY.Length)
        Assert.Equal(New Point(20, 150), info.PointXY(1))
        Assert.Equal("TempCurve", info.CurveTypeNode.Name)
        Assert.Equal("T1", info.CurveNameNode.InnerText)
        Assert.Equal(CurveType.液位, CType(grid.Rows(3).Tag, CurveInfo).CurveType)
    End Sub

    <Fact>
    Public Sub EditConfig_ScalesClampsAndShowsTime()
        ' CValue holds the raw integer; the box shows CValue divided by CNTScale with CNumPoint
        ' decimals, and Label3 shows the same text followed by CUnit.
        Dim ec As New EditConfig_
        ec.CTrackMax = 1000
        ec.CNTScale = 10
        ec.CNumPoint = 1
        ec.CUnit = "V"
        ec.CValue = 255
        Assert.Equal(25.5D, ec.NumericUpDown1.Value)
        Assert.Equal("25.5V", ec.Label3.Text)
        ' 5000 exceeds CTrackMax, so CValue is clamped to 1000 and the box shows 1000 / 10 = 100.
        ec.CValue = 5000
        Assert.Equal(1000L, ec.CValue)
        Assert.Equal(100D, ec.NumericUpDown1.Value)
        ' typing in the box moves the value
        ec.NumericUpDown1.Value = 12.3D
        Assert.Equal(123L, ec.CValue)
        ec.CRange = "(0-100)V"
        Assert.Equal("(0-100)V", ec.Label4.Text)
        ' a scale set after the track range brings both limits of the box along
        Dim m As New EditConfig_
        m.CTrackMax = 1000
        m.CTrackMin = 100
        m.CNTScale = 10
        Assert.Equal({10D, 100D}, {m.NumericUpDown1.Minimum, m.NumericUpDown1.Maximum})

        Dim t As New EditConfig_
        t.CTrackMax = 100000
        t.CViewStyle = EditConfig_.CVType.显示时间
        ' In the 显示时间 style CValue counts seconds: 90 is 1min 30s, with no zero days or hours and
        ' no trailing space, unlike DisplayTime_sec.
        t.CValue = 90
        Assert.Equal("1min 30s", t.Label3.Text)
        t.CValue = 90061
        Assert.Equal("1d 1h 1min 1s", t.Label3.Text)
        ' 002's designers name the numeric display CView, NumViewStyle and TextBox
        t.CViewStyle = EditConfig_.CVType.NumViewStyle
        t.CValue = 7
        ' No unit was set on this control, so its default unit text CUnit follows the number.
        Assert.Equal("7CUnit", t.Label3.Text)
    End Sub

    <Fact>
    Public Sub IpAddr_TypingCapsAndABadAddressIsRefused()
        Dim ip As New IpAddr
        Dim changes As Integer = 0
        AddHandler ip.IpAddr_ValueChange, Sub() changes += 1
        ip.txtIp1.Text = "10"
        ip.txtIp2.Text = "300"
        ip.txtIp3.Text = "0"
        ip.txtIp4.Text = "7"
        Assert.Equal("255", ip.txtIp2.Text)
        Assert.Equal("10.255.0.7", ip.IpAddress)
        Assert.True(changes >= 4)
        ip.IpAddress = "192.168.3.4"
        Assert.Equal(3L, ip.Addr3)
        Assert.Equal("4", ip.txtIp4.Text)

        Common.ModName = "Test"
        Dialogs.Answer(DialogResult.OK)
        ' Each malformed address brings up one message with the ModName caption and leaves the
        ' last good address in place.
        ip.IpAddress = "1.2.3.x"
        ip.IpAddress = "not an address"
        Dialogs.Stop()
        Assert.Equal({"Test", "Test"}, Dialogs.Captions)
        Assert.Equal("192.168.3.4", ip.IpAddress)
    End Sub

    <Fact>
    Public Sub IpAddr_TypedWithDotsGivesWhatWasTyped()
        Dim ip As New IpAddr
        Dim f As New Form
        f.Controls.Add(ip)
        f.Show()
        For Each typed As String In {"192.168.100.200", "10.0.5.77"}
            ip.txtIp1.Focus()
            ip.txtIp1.SelectAll()
            For Each ch As Char In typed
                ' The active box is looked up for every character, because the control moves focus
                ' itself, for example on a dot.
                Dim box As TextBox = ip.ActiveControl
                Dim press As New KeyPressEventArgs(ch)
                ' OnKeyPress is protected, so it is called through reflection; if the control
                ' leaves the key unhandled, the character is inserted as typing would insert it.
                box.GetType.GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {press})
                If Not press.Handled Then box.SelectedText = ch
                ' Digits map to Keys.D0 plus their offset from "0": '7' is code 55, and 55 - 48 =
                ' 7 gives Keys.D7; a dot maps to OemPeriod.
                box.GetType.GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(If(ch = "."c, Keys.OemPeriod, Keys.D0 + AscW(ch) - 48))})
            Next
            Assert.Equal(typed, ip.IpAddress)
        Next
        f.Close()
    End Sub
End Class
