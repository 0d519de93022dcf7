Public Class Frm_Sensor_4DischargePressure
    Inherits System.Windows.Forms.Form
End Class
