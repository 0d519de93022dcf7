''' <summary>
''' 排气温度显示关联：Sensor 第 370 字(哪一路可编程传感器显示为排气温度)。
''' </summary>
Public Class Frm_11ExhaustTempCorrelate
    Private Rows As ConfigRows

    ''' <summary>
    ''' Linguister creates Rows, so it has to run before ReadValue.
    ''' </summary>
    Private Sub Frm_11ExhaustTempCorrelate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        Rows.NewGroup("排气温度显示关联设置", "排氣溫度顯示關聯設置", "Exhaust Temperature Correlation")
        ' Word 370 is a combo filled from the same CorrelateSensorSet lists that the engine oil
        ' pressure form uses.
        Rows.Combo(BigConfig_Sensor, 370, Lan("关联传感器", "關聯傳感器", "Correlated Sensor"), CorrelateSensorSet_C, CorrelateSensorSet_TW, CorrelateSensorSet_E)
    End Sub
End Class
