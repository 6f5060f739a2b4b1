Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
    Public WithEvents lblLanguage As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _opnDate_0 As System.Windows.Forms.RadioButton
    Public WithEvents _opnDate_1 As System.Windows.Forms.RadioButton
    Public WithEvents mseExpireDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents BatchNo As System.Windows.Forms.TextBox
    Public WithEvents chkClosed As System.Windows.Forms.CheckBox
    Public WithEvents Description As System.Windows.Forms.TextBox
    Public WithEvents BatchDsc As System.Windows.Forms.TextBox
    Public WithEvents mskProductDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents TestDatestr As System.Windows.Forms.MaskedTextBox
    Public WithEvents mseConstractDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents lblConstractDate As System.Windows.Forms.Label
    Public WithEvents lblReTest As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents opnDate As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
#End Region
End Class
