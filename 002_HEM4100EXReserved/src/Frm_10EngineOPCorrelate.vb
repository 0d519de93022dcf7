Public Class Frm_10EngineOPCorrelate
    Inherits System.Windows.Forms.Form
End Class
