Public Class Frm_Volt
    Inherits System.Windows.Forms.Form
End Class
