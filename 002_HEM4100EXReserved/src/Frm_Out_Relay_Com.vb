Public Class Frm_Out_Relay_Com
    Inherits System.Windows.Forms.Form
End Class
