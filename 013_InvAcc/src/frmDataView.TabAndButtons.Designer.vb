Partial Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' These Private fields can only be reached from inside this class, not from other forms in the
    ''' project.
    ''' </summary>
    Private WithEvents _tab As System.Windows.Forms.TabControl
    Private WithEvents tabPage1 As System.Windows.Forms.TabPage
    Private WithEvents _btnBatch As System.Windows.Forms.Button
    Private WithEvents _btnLoad As System.Windows.Forms.Button
    Private WithEvents _btnSave As System.Windows.Forms.Button
    Private WithEvents Cmdcust As System.Windows.Forms.Button
End Class
