' Declares the controls and private state of a DevExpress XtraForm: a C1FlexGrid, a split
' container, a DevExpress GridControl with grid, layout and card views, the layout view's columns
' and card fields, and input controls such as document-number text boxes, radio groups, combo
' boxes and a check box. Every control field except ToolTip1 is WithEvents, so a Handles clause
' bound to one follows whatever instance is later assigned to that field. After the controls come
' fixed column positions, seven DataTable references, and string, flag and mode fields that get no
' value where they are declared.
Imports DevExpress.XtraGrid.Views.Base
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public on a member of a Friend class reaches no further than Friend. With no WithEvents
    ''' here, no Handles clause can bind to ToolTip1's events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The ComponentOne grid and the DevExpress GridControl below are separate controls, so rows
    ''' loaded into one do not show in the other unless each is filled or bound on its own.
    ''' </summary>
    Friend WithEvents fgList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SplitContainer1 As SplitContainer
    ''' <summary>
    ''' A DevExpress GridControl draws its data through one main view at a time, so grid, layout and
    ''' card view objects are different ways of showing one data source, not separate data stores.
    ''' </summary>
    Friend WithEvents EqList As DevExpress.XtraGrid.GridControl
    Friend WithEvents EqGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChkComptFlag As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' The LayoutViewColumn and LayoutViewField fields below belong to this view type: each column
    ''' holds the data binding, and each field places a column on the card.
    ''' </summary>
    Friend WithEvents EqLayout As DevExpress.XtraGrid.Views.Layout.LayoutView
    Friend WithEvents EqCard As DevExpress.XtraGrid.Views.Card.CardView
    ''' <summary>
    ''' The cl prefix marks one set of LayoutViewColumn fields. The clg fields and the unprefixed
    ''' fields are separate objects with matching names, so a change to one field's caption, width
    ''' or visibility does not reach its namesakes.
    ''' </summary>
    Friend WithEvents clRowId As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clSel As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clAutoFlag As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDocStatus As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDocStatusName As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clFinancYear As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clTempDocNo As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clAlDocNo As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clTotaldocNo As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clStrDocDate As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDocDate As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clInsertDate As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clSystemCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clSysDesc As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clUserCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clUserName As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clOKUserCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clOKUserName As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDocOpCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clBDocDesc As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDocDesc As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clTotalAccCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clTotalAccDesc As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clAstAccCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clAstAccDesc As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDetailAccCode2 As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDetailAccDesc2 As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDetailAccCode As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDetailAccDesc1 As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDetailAccCode3 As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDetailAccDesc3 As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clArticle As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clDebtPrice As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clCredPrice As DevExpress.XtraGrid.Columns.LayoutViewColumn
    ''' <summary>
    ''' clidRow and clidAutoDoc are separate column objects from clRowId and clAutoFlag despite the
    ''' similar names, so changing a caption or visibility on one leaves the others as they were.
    ''' </summary>
    Friend WithEvents clidRow As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents clidAutoDoc As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents CmdReplace As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A DevExpress RadioGroup reports its choice through EditValue, which holds the selected
    ''' item's Value, and through SelectedIndex, which is -1 while no item is selected.
    ''' </summary>
    Friend WithEvents RdView As DevExpress.XtraEditors.RadioGroup
    ''' <summary>
    ''' txtDocTo and txtDocF are plain TextBoxes, so they accept any text; a number range taken from
    ''' them must be parsed first, and nothing here stops the From value from exceeding the To
    ''' value.
    ''' </summary>
    Friend WithEvents txtDocTo As TextBox
    Friend WithEvents LblDocNoF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblDocNoTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDocF As TextBox
    Friend WithEvents LbtDocDateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbtDocDateF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadSelDocType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents layoutViewField_clRowId As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clSel As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clAutoFlag As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDocStatus As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDocStatusName As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    ''' <summary>
    ''' Item1 and Item2 break the layoutViewField_ naming pattern. A LayoutViewField is linked to
    ''' its column through the field's own column setting, not through its name, so renaming either
    ''' side does not change the pairing.
    ''' </summary>
    Friend WithEvents Item1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents Item2 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clAlDocNo As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clTotaldocNo As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clStrDocDate As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDocDate As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clInsertDate As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clSystemCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clSysDesc As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clUserCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clUserName As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clOKUserCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clOKUserName As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDocOpCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clBDocDesc As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDocDesc As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clTotalAccCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clTotalAccDesc As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clAstAccCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clAstAccDesc As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDetailAccCode2 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDetailAccDesc2 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDetailAccCode As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDetailAccDesc1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDetailAccCode3 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDetailAccDesc3 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clArticle As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clDebtPrice As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clCredPrice As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clidRow As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_clidAutoDoc As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    ''' <summary>
    ''' LayoutViewCard1 is the card template that holds the layout fields. Group1 and Group2 are
    ''' layout groups that can contain items, so moving a field between groups changes where it sits
    ''' on every card.
    ''' </summary>
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents Group1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Group2 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' A DevExpress PrintingSystem builds a printable document from a control's current contents,
    ''' so the order, filtering and visible columns at print time decide what is printed.
    ''' </summary>
    Friend WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    ''' <summary>
    ''' CmbOtherClause and CmbAct are standard WinForms ComboBoxes: SelectedIndex is -1 and
    ''' SelectedItem is Nothing until the user or code makes a choice.
    ''' </summary>
    Friend WithEvents CmbOtherClause As ComboBox
    Friend WithEvents MnuSel As ToolStripMenuItem
    Friend WithEvents CmbAct As ComboBox

    ''' <summary>
    ''' Fixed zero-based positions 0 to 5. Being Const, a new value takes effect at every use on the
    ''' next build. Two constants with the same value would point two names at one column.
    ''' </summary>
    Const colRowId As Short = 0
    ''' <summary>
    ''' Example: colDied = 5 names the sixth column, counting from zero. Short widens to Integer
    ''' implicitly, so these values can be passed to Integer index parameters without a cast.
    ''' </summary>
    Const colUserCode As Short = 1
    Const colUserName As Short = 2
    Const colUserID As Short = 3
    Const coldeveloperFlag As Short = 4
    Const colDied As Short = 5

    ''' <summary>
    ''' Every table stays Nothing until assigned, so code that reads rows before loading must check
    ''' for Nothing first.
    ''' </summary>
    Private SysTable As DataTable
    ''' <summary>
    ''' DataTable is a reference type, so assigning one of these fields to another makes both point
    ''' to the same table, and changing rows through either field is seen through both.
    ''' </summary>
    Private BaseDocTable As DataTable
    Private UserTable As DataTable
    Private TotalTable As DataTable
    Private AstTable As DataTable
    Private DetailTable As DataTable
    Private DocStatusTable As DataTable


    ''' <summary>
    ''' String fields start as Nothing, not as text. Concatenation with &amp; treats Nothing as no
    ''' text, but calling a String method on one of these before it is set throws a
    ''' NullReferenceException.
    ''' </summary>
    Private _LQuery As String
    ''' <summary>
    ''' The &amp; operator adds no separator, so code that joins query, clause and order text must
    ''' supply any spaces or keywords between them itself.
    ''' </summary>
    Private _LCluase As String
    Private _LOrder As String

    ''' <summary>
    ''' Each of these holds one String rather than a collection, so any list it carries must be
    ''' packed into, and split back out of, a single piece of text.
    ''' </summary>
    Private _LCaptions As String
    Private _LColList As String
    ''' <summary>
    ''' Starts at 0 until set, and the Boolean fields below start False, so an unset form behaves as
    ''' mode 0 with every flag off.
    ''' </summary>
    Private _LFormMode As Int16
    ''' <summary>
    ''' _LForView and _LNoWrite start False, so until they are set the form acts as if neither flag
    ''' applies.
    ''' </summary>
    Private _LForView As Boolean
    Private _LNoWrite As Boolean
    ''' <summary>
    ''' These three strings start as Nothing, so a String method called on them before they are
    ''' assigned throws, even though &amp; would treat them as empty.
    ''' </summary>
    Private _LOtherLbl As String
    Private _LOtherClauseQuery As String
    Private _LOtherCare As String

    Private _LOtherValueDesc As String
    ''' <summary>
    ''' Stays False until assigned, like the other Boolean fields above.
    ''' </summary>
    Private _LForFilter As Boolean

End Class
