Partial Class Frm_GensState
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblV_1208 As System.Windows.Forms.Label
    Friend WithEvents LblV_1207 As System.Windows.Forms.Label
    Friend WithEvents LblV_1206 As System.Windows.Forms.Label
    Friend WithEvents LblC_1210 As System.Windows.Forms.Label
    Friend WithEvents LblC_1209 As System.Windows.Forms.Label
    Friend WithEvents LblC_1208 As System.Windows.Forms.Label
    Friend WithEvents LblC_1207 As System.Windows.Forms.Label
    Friend WithEvents LblC_1206 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelLblC_20 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_21 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_22 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_23 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_24 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_25 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_26 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_27 As System.Windows.Forms.Panel
    Friend WithEvents LblC_22 As System.Windows.Forms.Label
    Friend WithEvents LblC_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_22 As System.Windows.Forms.Label
    Friend WithEvents LblV_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_311 As System.Windows.Forms.Label
    Friend WithEvents LblC_311 As System.Windows.Forms.Label
    Friend WithEvents LblV_312 As System.Windows.Forms.Label
    Friend WithEvents LblC_312 As System.Windows.Forms.Label
    Friend WithEvents LblC_313 As System.Windows.Forms.Label
    Friend WithEvents LblV_313 As System.Windows.Forms.Label
End Class
