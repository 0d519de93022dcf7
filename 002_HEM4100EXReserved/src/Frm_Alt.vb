Public Class Frm_Alt
    Inherits System.Windows.Forms.Form
End Class
