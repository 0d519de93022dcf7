Public Class Frm_Output
    Inherits System.Windows.Forms.Form
End Class
