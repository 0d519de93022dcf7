''' <summary>
''' 发动机油压关联：Sensor 第 367 字(哪一路可编程传感器提供发动机油压)和 368、369。
''' </summary>
Public Class Frm_10EngineOPCorrelate
    Private Rows As ConfigRows

    ''' <summary>
    ''' Linguister has to run before ReadValue, because Linguister is what creates Rows. Until then
    ''' the field is Nothing.
    ''' </summary>
    Private Sub Frm_10EngineOPCorrelate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Rows.ReadValue()
    End Sub

    Private Sub Linguister()
        Rows = New ConfigRows(Me)
        Rows.NewGroup("发动机油压关联设置", "發動機油壓關聯設置", "Engine Oil Pressure Correlation")
        ' Word 367 picks its value from the CorrelateSensorSet lists for the current language.
        Rows.Combo(BigConfig_Sensor, 367, Lan("关联传感器", "關聯傳感器", "Correlated Sensor"), CorrelateSensorSet_C, CorrelateSensorSet_TW, CorrelateSensorSet_E)
        ' Words 368 and 369 get rows through Rows.Word without a caption of their own.
        Rows.Word(BigConfig_Sensor, 368)
        Rows.Word(BigConfig_Sensor, 369)
    End Sub
End Class
