Partial Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm
    Public WithEvents Label4 As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents frmList As System.Windows.Forms.GroupBox
    Public WithEvents lblAmount As System.Windows.Forms.Label
    Public WithEvents shpAmount As System.Windows.Forms.Label
    Public WithEvents lblChecked As System.Windows.Forms.Label
    Public WithEvents shpChecked As System.Windows.Forms.Label
    Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents opnLoadType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents opnRDType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
End Class
