Public Class Frm_Sensor_3FuelLevel
    Inherits System.Windows.Forms.Form
End Class
