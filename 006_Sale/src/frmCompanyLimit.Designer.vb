Partial Friend Class frmCompanyLimit
	Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	Public WithEvents FText8 As System.Windows.Forms.MaskedTextBox
	Public WithEvents Dsc2 As System.Windows.Forms.TextBox
	Public WithEvents Dsc1 As System.Windows.Forms.TextBox
	Public WithEvents Tel As System.Windows.Forms.TextBox
	Public WithEvents Manager As System.Windows.Forms.TextBox
	Public WithEvents Fax As System.Windows.Forms.TextBox
	Public WithEvents FText7 As System.Windows.Forms.TextBox
	Public WithEvents Dsc4 As System.Windows.Forms.MaskedTextBox
	Public WithEvents Dsc3 As System.Windows.Forms.MaskedTextBox
	Public WithEvents StrDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents _lblDesc_18 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_16 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_15 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_14 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_4 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_2 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_0 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_6 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_8 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_10 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_1 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_3 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_5 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_7 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_9 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_11 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_13 As System.Windows.Forms.Label
	Public WithEvents _lblDesc_12 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents lblDesc As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
