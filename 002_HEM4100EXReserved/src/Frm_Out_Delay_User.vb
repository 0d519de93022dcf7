Public Class Frm_Out_Delay_User
    Inherits System.Windows.Forms.Form
End Class
