' Declares the controls and the form-level state of a DevExpress XtraForm: text boxes, a combo
' box, a masked date box, toolbar buttons, a timer and a C1 FlexGrid Classic grid, along with data
' views, binding sources, flags and grid column index constants. The constructor builds the
' controls through InitializeComponent. Dispose releases the component container before handing
' off to the base form. With Option Strict Off, late binding and implicit narrowing conversions
' compile anywhere in this class.
Option Strict Off
Option Explicit On

Imports JMPUB.Pub1
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccDocuments
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent has to run before any control field is touched, because every WithEvents
    ''' field stays Nothing until it is assigned there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call; on the finalizer path the managed
        ' components are left alone, since they may already have been collected.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths, whatever the value of Disposing.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods in this class handle these controls' events through Handles clauses,
    ''' and assigning a new object to the field moves those handlers onto it.
    ''' </summary>
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmbDocStatus As System.Windows.Forms.ComboBox
    Public WithEvents txtUserName As System.Windows.Forms.TextBox
    Public WithEvents TotalDocNo As System.Windows.Forms.TextBox
    Public WithEvents AlDocNo As System.Windows.Forms.TextBox
    Public WithEvents TempDocNo As System.Windows.Forms.TextBox
    Public WithEvents DocDesc As System.Windows.Forms.TextBox
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents SemiDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents txtSysDesc As System.Windows.Forms.TextBox
    Public WithEvents lblDocStatus As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The grid cells are addressed through the column index constants declared below.
    ''' </summary>
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ssCommand2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents label10 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ssCommand1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMoveFilter As System.Windows.Forms.ToolStripButton
#End Region


    Public DocStatus As Short
    Const DocOpcode_ As Short = 1000
    Dim IdAutoDoc_ As Double


	Dim OldUser As Short

	Dim UserAcR As typAccess
	Dim ExitForm As Boolean
	Dim WhenExit As Boolean

	Dim AutoFlag As Byte

	Dim TotAccLoad As Boolean
	Dim DocModFlag As Boolean

    Dim Cstate As enmFormState

    Dim DocNo As Short
    Dim NDate As Integer
    Dim DocDate As Integer
    Dim SqlSt1 As String
    Dim SqlSt2 As String

    Dim RowCounter As Decimal

    ''' <summary>
    ''' These DataView fields start as Nothing until code assigns them, unlike the BindingSource
    ''' fields, which are created by their initializers before the constructor body runs.
    ''' </summary>
    Dim A_AccDocMaxNo As DataView
    Dim A_AccDocuments As DataView
    Dim A_AccDocItems As New BindingSource
    Dim A_AstDsc As DataView
    Dim A_AstDsc_Open As Boolean
    Dim A_DetailAccIdent As New BindingSource
    Dim A_DetailAccIdent_Open As Boolean
    Dim m_AstCode As String
    Dim m_DetailCode As String
    Dim ListAfterColEdit As Boolean
    Public FirstLast As Boolean

    Dim adcdoc As New BindingSource


    Dim m_ArticleDesc As String

    Public strMoveFilter As String
    Public cond As String


    ''' <summary>
    ''' The column indices run from 1 to 15 with no gaps or repeats. clAmount and clAName are
    ''' declared out of numeric order, so check the values, not the positions, before adding a
    ''' column.
    ''' </summary>
    Const clDetailAccCode As Short = 1
    Const clAstAccCode As Short = 2
    Const clArticleDesc As Short = 3
    Const clDebtPrice As Short = 4
    Const clCredPrice As Short = 5
    Const clAccCondition As Short = 6
    Const clTotalAccDesc As Short = 7
    Const clAstAccDesc As Short = 8
    Const clDetailAccDesc As Short = 9
    Const clACode As Short = 10
    Const clAName As Short = 12
    Const clAmount As Short = 11
    Const clAPrice As Short = 13
    Const clIDRow As Short = 14
    Const clIdAutoDoc As Short = 15

    ''' <summary>
    ''' In VB, Dim x(20) creates 21 elements with indices 0 to 20, so collock and ColFlags can be
    ''' indexed by every column constant, with room up to column 20.
    ''' </summary>
    Dim collock(20) As Boolean
    Dim ColFlags(20) As Boolean
    ''' <summary>
    ''' colOrder(15) holds indices 0 to 15, exactly up to clIdAutoDoc, so a column numbered 16 or
    ''' higher would need a larger array.
    ''' </summary>
    Dim colOrder(15) As Short

    Dim rsAst As DataView
    Dim eventFlag As Boolean
    Dim HelpFlag As Boolean

    ''' <summary>
    ''' Kept as a field so code can compare or assign the color without building a new value each
    ''' time.
    ''' </summary>
    Dim WhiteConstant As System.Drawing.Color = System.Drawing.Color.White

    Const DOC_FILTER_REPORT_ID As Short = 311
End Class
