Public Class Frm_11ExhaustTempCorrelate
    Inherits System.Windows.Forms.Form
End Class
