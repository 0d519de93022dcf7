Public Class Frm_StateDelay
    Inherits System.Windows.Forms.Form
End Class
