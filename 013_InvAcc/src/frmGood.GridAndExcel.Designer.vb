Partial Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents txtc2 As System.Windows.Forms.TextBox
    Public WithEvents txtc3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbDist4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDist3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDist2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDist1 As System.Windows.Forms.ComboBox
    Public WithEvents cmdRefresh As System.Windows.Forms.Button
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GoodName As System.Windows.Forms.TextBox
    Public WithEvents CmdNewGoodCode As System.Windows.Forms.Button
    Public WithEvents LabelList As System.Windows.Forms.Label
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents SplitList As System.Windows.Forms.SplitContainer
    Public WithEvents CmdListSave As System.Windows.Forms.Button
    Public WithEvents CmdLoadExcel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Public WithEvents ChkHeader As System.Windows.Forms.CheckBox
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents ChkGoodCodeSys As System.Windows.Forms.CheckBox
    Public WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents CmdExportExcel As System.Windows.Forms.Button
    Friend WithEvents GridGood As DevExpress.XtraGrid.GridControl
    Friend WithEvents VGood As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmdRemPic As System.Windows.Forms.Button
    Friend WithEvents CmdAddPic As System.Windows.Forms.Button
    Public WithEvents GoodImage As System.Windows.Forms.PictureBox
End Class
