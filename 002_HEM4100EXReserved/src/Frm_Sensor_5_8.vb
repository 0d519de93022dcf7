''' <summary>
''' 可编程传感器 1-4(Tag 0-3)：Sensor 第 184+44·Tag 起的 44 个字(第 5+Tag 路)，标签为传感器(5+Tag)字符串。
''' </summary>
Public Class Frm_Sensor_5_8
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_5_8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        SensorRows.AddChannel(Rows, 184 + 44 * CInt(Me.Tag), 5 + CInt(Me.Tag))
    End Sub
End Class
