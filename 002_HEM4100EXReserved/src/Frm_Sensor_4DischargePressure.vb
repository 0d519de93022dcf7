''' <summary>
''' 排气压力传感器：Sensor 第 140-183 字(第 4 路)，标签为传感器4字符串。
''' </summary>
Public Class Frm_Sensor_4DischargePressure
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_4DischargePressure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        ' Base 140 is 96 + 44. n = 4 is the only channel for which FillByType offers the water
        ' pressure unit list for pressure types.
        SensorRows.AddChannel(Rows, 140, 4)
    End Sub
End Class
