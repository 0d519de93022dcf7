Public Class Frm_Sensor_2ECUOilPress
    Inherits System.Windows.Forms.Form
End Class
