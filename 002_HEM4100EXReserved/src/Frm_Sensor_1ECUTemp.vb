Public Class Frm_Sensor_1ECUTemp
    Inherits System.Windows.Forms.Form
End Class
