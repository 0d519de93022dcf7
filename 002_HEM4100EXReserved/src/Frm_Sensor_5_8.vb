''' <summary>
''' 可编程传感器 1-4(Tag 0-3)：Sensor 第 184+44·Tag 起的 44 个字(第 5+Tag 路)，标签为传感器(5+Tag)字符串。
''' </summary>
Public Class Frm_Sensor_5_8
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_5_8_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Sensor_5_8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Sensor_5_8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Rows.ReadValue()
    End Sub

    Private Sub WriteValue()
        Rows.WriteValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        SensorRows.AddChannel(Rows, 184 + 44 * CInt(Me.Tag), 5 + CInt(Me.Tag))
    End Sub
End Class
