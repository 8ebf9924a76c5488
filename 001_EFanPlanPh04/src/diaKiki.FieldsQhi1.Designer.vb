Partial Class diaKiki
    Inherits System.Windows.Forms.Form

    Public WithEvents lblIro_OA_0 As System.Windows.Forms.Label
    Friend WithEvents cboVB_OA_0 As System.Windows.Forms.ComboBox
    Public WithEvents lblVB_OA_0 As System.Windows.Forms.Label
    Friend WithEvents cboAmi_OA_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboZai_OA_0 As System.Windows.Forms.ComboBox
    Public WithEvents lblAmi_OA_0 As System.Windows.Forms.Label
    Friend WithEvents cboFD_OA_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGarari_OA_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblZai_OA_0 As System.Windows.Forms.Label
    Public WithEvents lblGarari_OA_0 As System.Windows.Forms.Label
    Friend WithEvents cboShape_OA_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUse_OA_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblMsgHood_OA_0 As System.Windows.Forms.Label
    Friend WithEvents lblUse_OA_0 As System.Windows.Forms.Label
    Friend WithEvents lblFD_OA_0 As System.Windows.Forms.Label
    Friend WithEvents lblShape_OA_0 As System.Windows.Forms.Label
    Friend WithEvents pan_Qhi_1 As System.Windows.Forms.Panel
    Friend WithEvents cboQhiIro_1 As System.Windows.Forms.ComboBox
    Public WithEvents lblQhiIro_1 As System.Windows.Forms.Label
    Friend WithEvents cboQhiVB_1 As System.Windows.Forms.ComboBox
    Public WithEvents lblQhiVB_1 As System.Windows.Forms.Label
    Friend WithEvents cboQhiShape_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboQhiZai_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboQhiFD_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboQhiHilo_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblQhiShape_1 As System.Windows.Forms.Label
    Friend WithEvents lblQhiZai_1 As System.Windows.Forms.Label
    Friend WithEvents lblQhiHilo_1 As System.Windows.Forms.Label
    Friend WithEvents lblQhiFD_1 As System.Windows.Forms.Label
    Friend WithEvents cboQhiType_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblQhi_1 As System.Windows.Forms.Label
    Friend WithEvents lblMsgHoodQhi_1 As System.Windows.Forms.Label
    Friend WithEvents pan_Qhi_0 As System.Windows.Forms.Panel
    Friend WithEvents cboQhiIro_0 As System.Windows.Forms.ComboBox
    Public WithEvents lblQhiIro_0 As System.Windows.Forms.Label
    Friend WithEvents cboQhiVB_0 As System.Windows.Forms.ComboBox
End Class
