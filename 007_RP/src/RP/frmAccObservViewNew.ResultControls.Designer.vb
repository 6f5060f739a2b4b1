Namespace RP
Partial Class frmAccObservViewNew
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents FilterPanel As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents reportTree As System.Windows.Forms.TreeView
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1DockingTab2 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents AstTab As C1.Win.C1Command.C1DockingTabPage
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdChap As System.Windows.Forms.Button
    Public WithEvents cmdShowDoc As System.Windows.Forms.Button
    Friend WithEvents BookNav As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator


    Public WithEvents cmdChapF As System.Windows.Forms.Button


    Private WithEvents GCredPrice As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GDebtPrice As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GArticleDesc As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GDocNo As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GStrDocDate As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents RPCHKTOTAL As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
