Namespace RP
Partial Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents FilterPanel As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents reportTree As TreeView
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1DockingTab2 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents AstTab As C1.Win.C1Command.C1DockingTabPage
    Public WithEvents GroupBox1 As GroupBox
    Public WithEvents txtrs As TextBox
    Public WithEvents SumCredPrice As TextBox
    Public WithEvents SumDebtPrice As TextBox
    Public WithEvents SumDebtRemain As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Public WithEvents SumCredRemain As TextBox
    Public WithEvents cmdChap As Button
    Public WithEvents cmdShowDoc As Button
    Friend WithEvents BookNav As BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents BookSource As BindingSource
    Dim WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Public WithEvents cmdChapF As Button
    Private WithEvents AllTotalPageGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents AllTotalPageView As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents GCredPrice As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GDebtPrice As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GArticleDesc As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GDocNo As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GStrDocDate As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents RPCHKTOTAL As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Public WithEvents Label14 As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
End Class
End Namespace
