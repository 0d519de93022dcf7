Public Class Frm_Sensor_9TempCorrelate
    Inherits System.Windows.Forms.Form
End Class
