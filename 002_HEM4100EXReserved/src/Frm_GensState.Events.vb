' Formats live readings and configured input and output names for a monitoring form, and turns
' clicks on its control pictures and output buttons into codes stored in ComCmd.RemoteControl. On
' load the form reparents five overlay pictures, then copies the current captions of its sensor,
' input, output, alarm and WHStr labels into arrays. InitView later writes those copied captions
' back while blanking every value label, so it relies on Load having run first. The caption and
' reading helpers read function codes from the BigConfig_Input, BigConfig_Output and
' BigConfig_Sensor lists and pick Simplified Chinese, Traditional Chinese or English text from
' NorleNix.Common.Language. Sensor values come from RealTimeData, where &H7FFF and &H7FFE are
' shown as ++++ and #### placeholders instead of numbers.
Imports NorleNix.Common
Partial Public Class Frm_GensState

    ''' <summary>
    ''' Builds an input caption from the localized input-function table entry selected by the
    ''' input's ModValue. The entry's first three characters are dropped and ID plus two spaces is
    ''' put in front. For an entry 10 characters long, Mid(…, 4, 7) keeps characters 4 to 10. An
    ''' entry shorter than three characters gives Mid a negative length and throws, and one of
    ''' exactly three leaves only the ID prefix.
    ''' </summary>
    Private Function GetInputString(ByVal Index As Config_Input, ByVal MonitorStr As String, ByVal ID As Byte) As String
        Dim StrTem As String

        If NorleNix.Common.Language = _Language.Simplified_Chinese Then
            StrTem = ParaSet_ACC4100.Input_C(BigConfig_Input.ConfigList(Index).ModValue)
        ElseIf NorleNix.Common.Language = _Language.Traditional_Chinese Then
            StrTem = ParaSet_ACC4100.Input_TW(BigConfig_Input.ConfigList(Index).ModValue)
        Else
            StrTem = ParaSet_ACC4100.Input_E(BigConfig_Input.ConfigList(Index).ModValue)
        End If

        StrTem = ID & "  " & Mid(StrTem, 4, StrTem.Length - 3)


        ' A function value of 0 means the operator's own name (MonitorStr) is shown, unless it is
        ' blank. In that case the plain configured name is used.
        If BigConfig_Input.ConfigList(Index).ModValue = 0 Then
            ' IIf evaluates both results before choosing and returns Object, which is converted
            ' back to String on return. A MonitorStr made only of spaces counts as blank.
            Return IIf(Trim(MonitorStr) = "", StrTem, ID & "  " & MonitorStr)
        Else
            Return StrTem
        End If

    End Function
    ''' <summary>
    ''' Uses the same scheme as GetInputString but for outputs, dropping the first four characters
    ''' of the table entry instead of three. There is no operator-name override here.
    ''' </summary>
    Private Function GetOutputString(ByVal Index As Config_Output, ByVal ID As Byte) As String
        Dim tempStr As String
        If NorleNix.Common.Language = _Language.Simplified_Chinese Then
            tempStr = ParaSet_ACC4100.Output_C(BigConfig_Output.ConfigList(Index).ModValue)
        ElseIf NorleNix.Common.Language = _Language.Traditional_Chinese Then
            tempStr = ParaSet_ACC4100.Output_TW(BigConfig_Output.ConfigList(Index).ModValue)
        Else
            tempStr = ParaSet_ACC4100.Output_E(BigConfig_Output.ConfigList(Index).ModValue)
        End If

        tempStr = ID & "  " & Mid(tempStr, 5, tempStr.Length - 4)

        Return tempStr
    End Function

    ''' <summary>
    ''' Both buttons show only for output function code 24, and any other code hides them, so an
    ''' output's button pair is usable only while the output is configured that way.
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As Config_Output, ByVal btn1 As Button, ByVal btn2 As Button)

        If (BigConfig_Output.ConfigList(Index).ModValue = 24) Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Fills one sensor's value label from RealTimeData according to the sensor type code: 1 or 3
    ''' is temperature, 2 or 4 is pressure and 5 is a percentage. A type or curve code of 0 greys
    ''' out both labels and shows dashes. Any other type code enables the labels but leaves LblV's
    ''' text as it was.
    ''' </summary>
    Private Sub ReadConfigSensor(ByVal SensorType As Config_Sensor, ByVal CurveType As Config_Sensor, ByVal CurveUnit As Config_Sensor, ByVal SensorValue As JianKong, ByVal LblC As Label, ByVal LblV As Label, Optional ByVal FuelFlag As Boolean = False)
        ' Or and And here do not short-circuit, so both ConfigList entries are always read.
        If BigConfig_Sensor.ConfigList(SensorType).ModValue = 0 Or BigConfig_Sensor.ConfigList(CurveType).ModValue = 0 Then
            LblC.Enabled = False
            LblV.Enabled = False
            LblV.Text = "- - -"
        Else
            ' For type 4 the form-level FlexibleFlowUnit is set as a side effect. A unit code
            ' other than 0 or 1 leaves its previous value in place.
            If BigConfig_Sensor.ConfigList(SensorType).ModValue = 4 And BigConfig_Sensor.ConfigList(CurveUnit).ModValue = 0 Then
                FlexibleFlowUnit = "m³/h"
            ElseIf BigConfig_Sensor.ConfigList(SensorType).ModValue = 4 And BigConfig_Sensor.ConfigList(CurveUnit).ModValue = 1 Then
                FlexibleFlowUnit = "L/s"
            End If
            LblC.Enabled = True
            LblV.Enabled = True
            Select Case BigConfig_Sensor.ConfigList(SensorType).ModValue
                Case 1, 3
                    ' The &H7FFF and &H7FFE readings are placeholders rather than measurements and
                    ' produce the ++++ and #### texts.
                    If RealTimeData(SensorValue) = &H7FFF Then
                        LblV.Text = "++++°C,++++°F"
                    ElseIf RealTimeData(SensorValue) = &H7FFE Then
                        LblV.Text = "####°C,####°F"
                    Else
                        ' Fahrenheit is 32 + C × 1.8, formatted with "###", which rounds to a
                        ' whole number: 37 gives 98.6 and shows "99°F".
                        LblV.Text = Cint16(RealTimeData(SensorValue)) & "°C," & Format(32 + Cint16(RealTimeData(SensorValue)) * 1.8, "###") & "°F"
                    End If
                Case 2, 4
                    If RealTimeData(SensorValue) = &H7FFF Then
                        LblV.Text = "++++kPa,++++bar,++++psi"
                    ElseIf RealTimeData(SensorValue) = &H7FFE Then
                        LblV.Text = "####kPa,####bar,####psi"
                    Else
                        ' The raw value is taken as kPa. A value of 250 shows
                        ' "250kPa,2.50bar,36.25psi" (250 / 100 and 250 × 0.145).
                        LblV.Text = RealTimeData(SensorValue) & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") & "bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "psi"

                    End If
                Case 5
                    If RealTimeData(SensorValue) = &H7FFF Then
                        ' Litres are added only when config entries 365 and 99 are both 1 and the
                        ' caller passed FuelFlag = True.
                        If BigConfig_Sensor.ConfigList(365).ModValue = 1 And BigConfig_Sensor.ConfigList(99).ModValue = 1 And FuelFlag = True Then
                            LblV.Text = "++++%,++++L"
                        Else
                            LblV.Text = "++++%"
                        End If
                    ElseIf RealTimeData(SensorValue) = &H7FFE Then
                        If BigConfig_Sensor.ConfigList(365).ModValue = 1 And BigConfig_Sensor.ConfigList(99).ModValue = 1 And FuelFlag = True Then
                            LblV.Text = "####%,####L"
                        Else
                            LblV.Text = "####%"
                        End If
                    Else
                        If BigConfig_Sensor.ConfigList(365).ModValue = 1 And BigConfig_Sensor.ConfigList(99).ModValue = 1 And FuelFlag = True Then
                            ' Litres are the percentage of Capacity, rounded to whole litres: 60 %
                            ' of a Capacity of 200 shows "60%,120L".
                            LblV.Text = RealTimeData(SensorValue) & "%," & Format(RealTimeData(SensorValue) * Capacity / 100, "0") & "L"
                        Else
                            LblV.Text = RealTimeData(SensorValue) & "%"
                        End If
                    End If
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Returns the form to its no-data state. Value labels in the listed containers show dashes,
    ''' the date and time show XX placeholders, input pictures show the off image and outputs the
    ''' green light. Captions are rewritten from arrays filled in Frm_GensState_Load, so calling
    ''' this before Load would write empty captions.
    ''' </summary>
    Private Sub InitView()
        Dim lbl As Label
        ' Each control in these group boxes is cast to Label; GroupBox2's labels stand in the panels
        ' of FlowLayoutPanel1. Any other control type placed in them makes the loop throw
        ' InvalidCastException.
        For Each lbl In GroupBox1.Controls
            If lbl.Name.StartsWith("LblV") Then
                lbl.Text = "- - -"
            End If

        Next


        ' Panels are walked only one level deep, so labels nested further inside a panel are not
        ' reset.
        For Each pnl As Panel In FlowLayoutPanel1.Controls
            For Each lbl In pnl.Controls
                If lbl.Name.StartsWith("LblV") Then
                    lbl.Text = "- - -"
                End If
            Next
        Next


        For Each lbl In GroupBox3.Controls
            If lbl.Name.StartsWith("LblV") Then
                lbl.Text = "- - -"
            End If
        Next

        For Each lbl In GroupBox5.Controls
            If lbl.Name.StartsWith("LblV") Then
                lbl.Text = "- - -"
            End If
        Next

        For Each lbl In GroupBox11.Controls
            If lbl.Name.StartsWith("LblV") Then
                lbl.Text = "- - -"
            End If
        Next

        For Each lbl In GroupBox12.Controls
            If lbl.Name.StartsWith("LblV") Then
                lbl.Text = "- - -"
            End If
        Next

        LblV_101.Text = "XX-XX-XX"
        LblV_102.Text = "XX:XX:XX"

        Dim pic As PictureBox

        ' As with the label loops, every control in Panel_Input and Panel_Output is cast to
        ' PictureBox. Pic_Stop and Pic_Start are set separately afterwards.
        For Each pic In Panel_Input.Controls
            pic.Image = My.Resources.开关_断
        Next
        Pic_Stop.Image = My.Resources.急停_断

        For Each pic In Panel_Output.Controls
            pic.Image = My.Resources.Green_Ulight
        Next
        Pic_Start.Image = My.Resources.Green_Ulight

        LblC_41.Text = InputStr(0)
        LblC_42.Text = InputStr(1)
        LblC_43.Text = InputStr(2)
        LblC_44.Text = InputStr(3)
        LblC_45.Text = InputStr(4)

        LblC_81.Text = OutputStr(0)
        LblC_82.Text = OutputStr(1)
        LblC_83.Text = OutputStr(2)
        LblC_84.Text = OutputStr(3)
        LblC_85.Text = OutputStr(4)
        LblC_86.Text = OutputStr(5)

        LblC_1201.Text = WHStr(0)
        LblC_1202.Text = WHStr(1)
        LblC_1203.Text = WHStr(2)
        LblC_1204.Text = WHStr(3)
        LblC_1205.Text = WHStr(4)
        LblC_1206.Text = WHStr(5)
        LblC_1207.Text = WHStr(6)
        LblC_1208.Text = WHStr(7)
        LblC_1209.Text = WHStr(8)
        LblC_1210.Text = WHStr(9)

        ' Only alarm list boxes and labels 1, 4 and 5 are hidden, matching the AlarmLbl slots 0, 3
        ' and 4 filled on load.
        ListBox1.Visible = False
        ListBox4.Visible = False
        ListBox5.Visible = False

        Lbl_Alarm1.Visible = False
        Lbl_Alarm4.Visible = False
        Lbl_Alarm5.Visible = False

        PictureBox7.Image = My.Resources.Led_Q_gray
    End Sub

    ''' <summary>
    ''' Starts Timer1 and sets ReadModdataCount to -1 first. It then runs Linguister ahead of the
    ''' caption copies below, so the arrays hold whatever texts the labels have after Linguister.
    ''' </summary>
    Private Sub Frm_GensState_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Timer1.Enabled = True
        ReadModdataCount = -1
        Call Linguister()

        ' Making each small picture a child of a larger one places it at (3, 2) inside that parent
        ' instead of on the form. Its Transparent back colour then shows the parent behind it.
        PictureBox1.Controls.Add(PictureBox10)
        PictureBox2.Controls.Add(PictureBox11)
        PictureBox3.Controls.Add(PictureBox12)
        PictureBox4.Controls.Add(PictureBox13)
        PictureBox5.Controls.Add(PictureBox14)

        PictureBox10.Location = New Point(3, 2)
        PictureBox11.Location = New Point(3, 2)
        PictureBox12.Location = New Point(3, 2)
        PictureBox13.Location = New Point(3, 2)
        PictureBox14.Location = New Point(3, 2)

        ConfigSensorStr(0) = LblC_24.Text
        ConfigSensorStr(1) = LblC_25.Text
        ConfigSensorStr(2) = LblC_26.Text
        ConfigSensorStr(3) = LblC_27.Text

        InputStr(0) = LblC_41.Text
        InputStr(1) = LblC_42.Text
        InputStr(2) = LblC_43.Text
        InputStr(3) = LblC_44.Text
        InputStr(4) = LblC_45.Text
        ' Only the input captions get a fixed width of 200.
        LblC_41.Width = 200
        LblC_42.Width = 200
        LblC_43.Width = 200
        LblC_44.Width = 200
        LblC_45.Width = 200

        OutputStr(0) = LblC_81.Text
        OutputStr(1) = LblC_82.Text
        OutputStr(2) = LblC_83.Text
        OutputStr(3) = LblC_84.Text
        OutputStr(4) = LblC_85.Text
        OutputStr(5) = LblC_86.Text

        ' Only slots 0, 3 and 4 of AlarmLbl are filled here.
        AlarmLbl(0) = Lbl_Alarm1.Text
        AlarmLbl(3) = Lbl_Alarm4.Text
        AlarmLbl(4) = Lbl_Alarm5.Text

        WHStr(0) = LblC_1201.Text
        WHStr(1) = LblC_1202.Text
        WHStr(2) = LblC_1203.Text
        WHStr(3) = LblC_1204.Text
        WHStr(4) = LblC_1205.Text
        WHStr(5) = LblC_1206.Text
        WHStr(6) = LblC_1207.Text
        WHStr(7) = LblC_1208.Text
        WHStr(8) = LblC_1209.Text
        WHStr(9) = LblC_1210.Text

    End Sub

    ''' <summary>
    ''' One handler serves all twelve output buttons. Btn_n1 and Btn_n2 send the same code (21 for n
    ''' = 1 up to 26 for n = 6). Only RemoteControlFlag tells them apart: 1 for the first button and
    ''' 0 for the second.
    ''' </summary>
    Private Sub Btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_11.Click, Btn_61.Click, Btn_51.Click, Btn_41.Click, Btn_31.Click, Btn_21.Click, Btn_22.Click, Btn_32.Click, Btn_42.Click, Btn_52.Click, Btn_62.Click, Btn_12.Click
        Try
            Dim btn As Button = sender
            ' The flag is set to 1 first, and the second button of each pair overrides it to 0 in
            ' its own case.
            RemoteControlFlag = 1
            ' WorkNum becomes 3 unless it already holds 4, in which case it is left unchanged.
            If WorkNum <> 4 Then
                WorkNum = 3
            End If
            Select Case btn.Name
                Case Btn_11.Name
                    ComCmd.RemoteControl = 21
                Case Btn_12.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 21
                Case Btn_21.Name
                    ComCmd.RemoteControl = 22
                Case Btn_22.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 22
                Case Btn_31.Name
                    ComCmd.RemoteControl = 23
                Case Btn_32.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 23
                Case Btn_41.Name
                    ComCmd.RemoteControl = 24
                Case Btn_42.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 24
                Case Btn_51.Name
                    ComCmd.RemoteControl = 25
                Case Btn_52.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 25
                Case Btn_61.Name
                    ComCmd.RemoteControl = 26
                Case Btn_62.Name
                    RemoteControlFlag = 0
                    ComCmd.RemoteControl = 26
            End Select

        Catch ex As Exception
            ' Any exception, such as a sender that is not a Button, is reported in a message box
            ' instead of being rethrown.
            MsgBox(ex.ToString, MsgBoxStyle.Information, ModName)
        End Try

    End Sub
    ''' <summary>
    ''' Maps the five overlay pictures to command codes, matching their tooltips: Start 1, Stop 2,
    ''' Load 4, Alarm Reset 5, Maint 6.
    ''' </summary>
    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click, PictureBox13.Click, PictureBox12.Click, PictureBox11.Click, PictureBox10.Click

        Dim pic As PictureBox = sender
        Select Case pic.Name
            Case PictureBox10.Name
                ComCmd.RemoteControl = 2
            Case PictureBox11.Name
                ComCmd.RemoteControl = 4
            Case PictureBox12.Name
                ComCmd.RemoteControl = 5
            Case PictureBox13.Name
                ComCmd.RemoteControl = 6
            Case PictureBox14.Name
                ComCmd.RemoteControl = 1
        End Select

    End Sub
    ''' <summary>
    ''' Together the four mouse handlers give pressed, hover and idle looks. They use the same
    ''' purple at alpha 100 while pressed, 50 while hovered or after release, and Transparent once
    ''' the pointer leaves.
    ''' </summary>
    Private Sub PictureBox10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox10.MouseDown, PictureBox14.MouseDown, PictureBox13.MouseDown, PictureBox12.MouseDown, PictureBox11.MouseDown
        Dim pic As PictureBox = sender
        pic.BackColor = Color.FromArgb(100, 172, 0, 247)

    End Sub

    ''' <summary>
    ''' The tooltip text is chosen from the current language on each call. Any language other than
    ''' the two Chinese ones falls back to English.
    ''' </summary>
    Private Sub SetTip(ByRef pic As PictureBox, ByVal str_C As String, ByVal str_TW As String, ByVal str_E As String)
        If NorleNix.Common.Language = _Language.Simplified_Chinese Then
            ToolTip1.SetToolTip(pic, str_C)
        ElseIf NorleNix.Common.Language = _Language.Traditional_Chinese Then
            ToolTip1.SetToolTip(pic, str_TW)
        Else
            ToolTip1.SetToolTip(pic, str_E)
        End If
    End Sub

    ''' <summary>
    ''' Tooltips are set again on every mouse entry, so a language change takes effect at the next
    ''' hover.
    ''' </summary>
    Private Sub PictureBox10_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseEnter, PictureBox14.MouseEnter, PictureBox13.MouseEnter, PictureBox12.MouseEnter, PictureBox11.MouseEnter

        Dim pic As PictureBox = sender
        pic.BackColor = Color.FromArgb(50, 172, 0, 247)
        pic.Cursor = Cursors.Hand
        Select Case pic.Name
            Case PictureBox10.Name
                SetTip(pic, "停机", "停機", "Stop")
            Case PictureBox11.Name
                SetTip(pic, "加载", "加载", "Load")
            Case PictureBox12.Name
                SetTip(pic, "报警复位", "報警復位", "Alarm Reset")
            Case PictureBox13.Name
                SetTip(pic, "维护", "維護", "Maint")
            Case PictureBox14.Name
                SetTip(pic, "开机", "開機", "Start")
        End Select

    End Sub
    Private Sub PictureBox10_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseLeave, PictureBox14.MouseLeave, PictureBox13.MouseLeave, PictureBox12.MouseLeave, PictureBox11.MouseLeave
        Dim pic As PictureBox = sender
        pic.BackColor = Color.Transparent
    End Sub

    Private Sub PictureBox10_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox10.MouseUp, PictureBox14.MouseUp, PictureBox13.MouseUp, PictureBox12.MouseUp, PictureBox11.MouseUp
        Dim pic As PictureBox = sender
        pic.BackColor = Color.FromArgb(50, 172, 0, 247)

    End Sub

    ''' <summary>
    ''' Centres Panel1 horizontally when the form is wider than the panel. Left is an Integer, so
    ''' the Double from / is rounded: a 1025-wide form with a 900-wide panel gives 62.5, stored as
    ''' 62 by banker's rounding. Equal widths take the else branch and fix Left at 10.
    ''' </summary>
    Private Sub Frm_GensState_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Width > Panel1.Width Then
            Panel1.Left = (Me.Width - Panel1.Width) / 2
        Else
            Panel1.Left = 10
        End If
    End Sub

End Class
