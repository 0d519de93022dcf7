Public Class Frm_Sensor_5_8
    Inherits System.Windows.Forms.Form
End Class
