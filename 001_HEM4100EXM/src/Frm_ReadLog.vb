Public Class Frm_ReadLog
    Inherits System.Windows.Forms.Form
End Class
