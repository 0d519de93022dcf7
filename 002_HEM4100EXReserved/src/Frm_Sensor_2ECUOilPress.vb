''' <summary>
''' 发动机油压(ECU)传感器：Sensor 第 52-95 字(第 2 路)，标签为传感器2字符串。
''' </summary>
Public Class Frm_Sensor_2ECUOilPress
    Private Rows As ConfigRows

    Private Sub Frm_Sensor_2ECUOilPress_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Sensor_2ECUOilPress_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Sensor_2ECUOilPress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        SensorRows.AddChannel(Rows, 52, 2)
    End Sub
End Class
