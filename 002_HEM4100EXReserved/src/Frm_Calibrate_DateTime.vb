Public Class Frm_Calibrate_DateTime
    Inherits System.Windows.Forms.Form
End Class
