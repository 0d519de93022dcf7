''' <summary>
''' 发动机油压(ECU)传感器：Sensor 第 52-95 字(第 2 路)，标签为传感器2字符串。
''' </summary>
Public Class Frm_Sensor_2ECUOilPress
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_2ECUOilPress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        ' Base 52 is where channel 1's 52 words end. n = 2 selects the sensor 2 name string and
        ' the resistance curve tables.
        SensorRows.AddChannel(Rows, 52, 2)
    End Sub
End Class
