Partial Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    Public WithEvents lExpireDate4 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lDate5 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lExpireDate5 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lDate6 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lExpireDate6 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lDate7 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lExpireDate7 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lDate8 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lExpireDate8 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lDate9 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lExpireDate9 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lDate10 As System.Windows.Forms.MaskedTextBox
    Public WithEvents lExpireDate10 As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents lCaption10 As System.Windows.Forms.Label
    Public WithEvents lblDate10 As System.Windows.Forms.Label
    Public WithEvents Lbled10 As System.Windows.Forms.Label
    Public WithEvents lCaption9 As System.Windows.Forms.Label
    Public WithEvents lblDate9 As System.Windows.Forms.Label
    Public WithEvents Lbled9 As System.Windows.Forms.Label
    Public WithEvents lCaption8 As System.Windows.Forms.Label
    Public WithEvents lblDate8 As System.Windows.Forms.Label
    Public WithEvents Lbled8 As System.Windows.Forms.Label
    Public WithEvents lCaption7 As System.Windows.Forms.Label
    Public WithEvents lblDate7 As System.Windows.Forms.Label
    Public WithEvents Lbled7 As System.Windows.Forms.Label
    Public WithEvents Lbled6 As System.Windows.Forms.Label
    Public WithEvents lblDate6 As System.Windows.Forms.Label
    Public WithEvents lCaption6 As System.Windows.Forms.Label
    Public WithEvents Lbled5 As System.Windows.Forms.Label
    Public WithEvents lblDate5 As System.Windows.Forms.Label
    Public WithEvents lCaption5 As System.Windows.Forms.Label
    Public WithEvents Lbled4 As System.Windows.Forms.Label
    Public WithEvents lblDate4 As System.Windows.Forms.Label
    Public WithEvents lCaption4 As System.Windows.Forms.Label
    Public WithEvents lCaption1 As System.Windows.Forms.Label
    Public WithEvents lblDate1 As System.Windows.Forms.Label
    Public WithEvents Lbled1 As System.Windows.Forms.Label
    Public WithEvents lCaption2 As System.Windows.Forms.Label
    Public WithEvents lblDate2 As System.Windows.Forms.Label
    Public WithEvents Lbled2 As System.Windows.Forms.Label
    Public WithEvents lCaption3 As System.Windows.Forms.Label
    Public WithEvents lblDate3 As System.Windows.Forms.Label
    Public WithEvents Lbled3 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents lblLanguage As System.Windows.Forms.Label
    Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
