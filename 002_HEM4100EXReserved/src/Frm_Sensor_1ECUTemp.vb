''' <summary>
''' 发动机温度(ECU)传感器：Sensor 第 0-51 字(第 1 路，另有 44-51 手动加载和减载速度)，标签为传感器1字符串。
''' </summary>
Public Class Frm_Sensor_1ECUTemp
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_1ECUTemp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        ' Channel 1 starts at word 0 and fills offsets 0-33. Its name is stored in the sensor 1
        ' string, not in a word. Channel 2 starts at 52, so this form owns words 0-51.
        SensorRows.AddChannel(Rows, 0, 1)
        Rows.NewGroup("手动速度", "手動速度", "Manual Speeds")
        ' The manual speeds follow the 44-word channel block. Each one accepts the full unsigned
        ' 16-bit range 0-65535.
        Rows.Number(BigConfig_Sensor, 44, Lan("手动加载速度 100%", "手動加載速度 100%", "Manual Load Speed 100%"), 0, 65535)
        Rows.Number(BigConfig_Sensor, 45, Lan("手动加载速度 1800rpm", "手動加載速度 1800rpm", "Manual Load Speed 1800rpm"), 0, 65535)
        Rows.Number(BigConfig_Sensor, 46, Lan("手动加载速度 1500rpm", "手動加載速度 1500rpm", "Manual Load Speed 1500rpm"), 0, 65535)
        Rows.Number(BigConfig_Sensor, 47, Lan("手动加载速度 1200rpm", "手動加載速度 1200rpm", "Manual Load Speed 1200rpm"), 0, 65535)
        ' Words 48-50 sit between the named speeds and are shown by number only.
        Rows.Word(BigConfig_Sensor, 48)
        Rows.Word(BigConfig_Sensor, 49)
        Rows.Word(BigConfig_Sensor, 50)
        Rows.Number(BigConfig_Sensor, 51, Lan("减载手动速度", "減載手動速度", "Manual Derate Speed"), 0, 65535)
    End Sub
End Class
