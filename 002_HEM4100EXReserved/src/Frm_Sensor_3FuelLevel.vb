''' <summary>
''' 燃油位传感器：Sensor 第 96-139 字(第 3 路)及 365(显示升数)、366(油箱容量)，标签为传感器3字符串。
''' </summary>
Public Class Frm_Sensor_3FuelLevel
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_3FuelLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        ' Base 96 matches Config_Sensor's 传感器3类型. Every channel from here on is 44 words apart.
        SensorRows.AddChannel(Rows, 96, 3)
        Rows.NewGroup("油箱", "油箱", "Fuel Tank")
        ' The tank words 365-366 lie after the eight channel blocks (which end at 359) and after
        ' the correlation words 360-364.
        Rows.Check(BigConfig_Sensor, 365, Lan("显示升数", "顯示升數", "Show Litres"))
        Rows.Number(BigConfig_Sensor, 366, Lan("油箱容量", "油箱容量", "Tank Capacity"), 0, 65535, "L")
    End Sub
End Class
