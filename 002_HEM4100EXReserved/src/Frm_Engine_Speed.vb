Public Class Frm_Engine_Speed
    Inherits System.Windows.Forms.Form
End Class
