Public Class Frm_Input
    Inherits System.Windows.Forms.Form
End Class
