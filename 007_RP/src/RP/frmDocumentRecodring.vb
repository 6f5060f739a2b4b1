Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid.Classic
Imports vb = Microsoft.VisualBasic
Imports Telerik.WinControls
Imports JMPUB.Pub1

Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtDetailCode1 As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents txtWaitMsg As System.Windows.Forms.TextBox
    Friend WithEvents SSCommand1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents label10 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SSCommand2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMoveFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdRmvFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents Astdropdown As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblCost As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblDet As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblAst As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblKol As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MultiSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblDetailCode3 As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmbcostcenter As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents TlbPreDocMan As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuDoc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuAddRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDocOpCode As System.Windows.Forms.TextBox
    Friend WithEvents TglDocType As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdDocChanges As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdAllDocsGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents CodeDropDown As C1.Win.C1Input.C1DropDownControl

    ''' <summary>
    ''' A Short allows at most 32,767, so this value must stay within that range.
    ''' </summary>
    Const DocOpcode_ As Short = 1000

    Public DocStatus As Short

    Dim _DocType As Short

    ''' <summary>
    ''' A Double holds whole numbers exactly only up to 2^53 (9,007,199,254,740,992). Larger
    ''' identifiers would be rounded and no longer match when compared.
    ''' </summary>
    Dim IdAutoDoc_ As Double

    Dim OldUser As Integer
    Private UserAcR As typAccess

    Dim ExitForm As Boolean
    Dim WhenExit As Boolean

    Dim activefilter As Boolean
    ''' <summary>
    ''' A Byte only takes 0 to 255. Assigning a value outside that range raises an
    ''' OverflowException.
    ''' </summary>
    Dim AutoFlag As Byte
    Dim TotAccLoad As Boolean
    Dim DocModFlag As Boolean

    Dim Cstate As enmFormState
    Dim DocNo As Integer
    Dim NDate As Integer
    Dim DocDate As Integer
    Dim SqlSt1 As String
    Dim SqlSt2 As String
    Dim RowCounter As Decimal
    Dim A_AstDsc_Open As Boolean
    Private A_DetailAccIdent_Open As Boolean
    Dim m_AstCode As String
    Dim m_DetailCode As String
    Private ListAfterColEdit As Boolean
    Private RsAccCondition As DataView
    Private RSDetailAccCode As DataView
    Dim m_ArticleDesc As String
    Private rsAst As DataView
    Dim eventFlag As Boolean
    Dim HelpFlag As Boolean

    ''' <summary>
    ''' These indices run 0 to 22 with no gaps or repeats. Addressing every one needs 23 slots, so a
    ''' new index means widening whatever is sized to the last one. Giving two names the same value
    ''' makes them address the same slot.
    ''' </summary>
    Private Const clRowId As Short = 0
    Private Const clAstAccCode As Short = 1
    Private Const clAstAccDesc As Short = 2
    Private Const clDetailCode2 As Short = 3
    Private Const clDetailAccCode As Short = 4
    Private Const clDetailCode3 As Short = 5
    Private Const clArticleDesc As Short = 6
    Private Const clDebtPrice As Short = 7
    Private Const clCredPrice As Short = 8
    Private Const clAccCondition As Short = 9
    Private Const clTotalAccDesc As Short = 10
    Private Const clDetailAccDesc As Short = 11
    Private Const clACode As Short = 12
    Private Const clAmount As Short = 13
    Private Const clAName As Short = 14
    Private Const clAPrice As Short = 15
    Private Const clIDRow As Short = 16
    Private Const clIdAutoDoc As Short = 17
    Private Const clDetail1Flag As Short = 18
    Private Const clDetail2Flag As Short = 19
    Private Const clDetail3Flag As Short = 20
    Private Const clDetailAccDesc2 As Short = 21
    Private Const clDetailAccDesc3 As Short = 22
    Private Const DOC_FILTER_REPORT_ID As Short = 311
    Private FlagShow2 As Boolean
    Private FlagShow3 As Boolean
    Private Detail1Flag As Boolean
    Private Detail2Flag As Boolean
    Private Detail3Flag As Boolean
    Dim _srchArticle As String
    Private _IdRow As Decimal

End Class
End Namespace
