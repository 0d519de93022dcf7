Public Class Frm_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form
End Class
