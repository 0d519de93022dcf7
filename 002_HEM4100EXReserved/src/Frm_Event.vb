Public Class Frm_Event
    Inherits System.Windows.Forms.Form
End Class
