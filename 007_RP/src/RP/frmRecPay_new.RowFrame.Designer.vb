Namespace RP
Partial Class frmRecPay_new
	Inherits DevExpress.XtraEditors.XtraForm
    Public WithEvents RowTax As C1.Win.C1Input.C1NumericEdit
    Public WithEvents RowPrice As C1.Win.C1Input.C1NumericEdit
    Public WithEvents txtBaseNo As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents txtBaseYear As System.Windows.Forms.TextBox
    Public WithEvents DetailCode1 As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc1 As System.Windows.Forms.TextBox
    Public WithEvents txtRPID As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblDetail1 As System.Windows.Forms.Label
    Public WithEvents lblRPDsc As System.Windows.Forms.Label
    Public WithEvents lblBaseTitle As System.Windows.Forms.Label
    Public WithEvents Frame1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents ssfAction As DevExpress.XtraEditors.GroupControl
    Public WithEvents lblAst As System.Windows.Forms.Label
    Public WithEvents lblTotal As System.Windows.Forms.Label
End Class
End Namespace
