Partial Class frmHinPQDuctMulti
	Inherits System.Windows.Forms.Form

	Public WithEvents cboGril_0 As System.Windows.Forms.ComboBox
	Public WithEvents lblGhinban_1 As System.Windows.Forms.Label
	Public WithEvents lblGhinban_0 As System.Windows.Forms.Label
	Public WithEvents cboSyu_0 As System.Windows.Forms.ComboBox
	Public WithEvents cboSyu_1 As System.Windows.Forms.ComboBox
	Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
	Public WithEvents lblStatic_16 As System.Windows.Forms.Label
	Public WithEvents txtRoom_1 As System.Windows.Forms.TextBox
	Public WithEvents txtRoom_0 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtZetaA2 As System.Windows.Forms.TextBox
	Public WithEvents txtZetaA1 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents chkKikiListPes As System.Windows.Forms.CheckBox
End Class
