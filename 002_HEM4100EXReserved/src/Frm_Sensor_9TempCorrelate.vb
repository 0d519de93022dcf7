''' <summary>
''' 发动机温度关联：Sensor 第 360 字(哪一路可编程传感器提供发动机温度)和 361-364。
''' </summary>
Public Class Frm_Sensor_9TempCorrelate
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_9TempCorrelate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        Rows.NewGroup("发动机温度关联设置", "發動機溫度關聯設置", "Engine Temperature Correlation")
        ' Word 360 follows the last programmable channel, 316 + 44 = 360.
        Rows.Combo(BigConfig_Sensor, 360, Lan("关联传感器", "關聯傳感器", "Correlated Sensor"), CorrelateSensorSet_C, CorrelateSensorSet_TW, CorrelateSensorSet_E)
        ' Words 361-364 have no known meaning here and are shown by number.
        For i As Integer = 361 To 364
            Rows.Word(BigConfig_Sensor, i)
        Next
    End Sub
End Class
