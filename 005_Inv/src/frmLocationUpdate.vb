' Declares the designer-side half of an inventory form: the controls it holds, two sets of grid
' column index constants, and a few state fields. The constructor builds the controls, and the
' Dispose override releases the component container before handing off to the base form. The two
' constant sets each start at zero, so they address columns in two separate grids. The state
' fields start at their type defaults and are not assigned here.
Option Strict Off
Option Explicit On

Imports JMPUB
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports C1.Win.Olap
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.DataAccess.Excel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmLocationUpdate
	Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Every control field below stays Nothing until InitializeComponent runs, so code that touches
	''' the controls must run after this constructor.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True for an explicit Dispose call and False for finalization; the component
		' container is released only in the first case.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed on both paths, whether or not the components were released
		' above.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents txtFinance As System.Windows.Forms.TextBox
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents _opnLoadType_1 As System.Windows.Forms.RadioButton
	Public WithEvents _opnLoadType_0 As System.Windows.Forms.RadioButton
	Public WithEvents txtRDNo As System.Windows.Forms.TextBox
	Public WithEvents _opnRDType_1 As System.Windows.Forms.RadioButton
	Public WithEvents _opnRDType_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Label3_2 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents frmInv As System.Windows.Forms.GroupBox
	Public WithEvents txtGoodDesc As System.Windows.Forms.TextBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents frmGood As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both lists use the classic FlexGrid API, which the column constants below index into.
    ''' </summary>
    Friend WithEvents flxLocationList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents flxGoodList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadBatchSel As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ToggleSwitch1 As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents dcmInvCode As System.Windows.Forms.ComboBox
    Friend WithEvents CmdBarcodePrint As C1.Win.C1Input.DropDownItem
    Friend WithEvents CmdPageSetup As C1.Win.C1Input.DropDownItem
    Friend WithEvents LcnLocationSel As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents MnuGoodRecdlv As ToolStripMenuItem
    Friend WithEvents RadLcnOrderType As RadioGroup
    Friend WithEvents GroupBox3 As GroupBox
#End Region
	''' <summary>
	''' These fields start as False and 0 until some other code assigns them.
	''' </summary>
	Private MouseDown_ As Boolean
	Private PereviousX As Single
	''' <summary>
	''' Each column index is consecutive with no gaps, from 0 to 21, so inserting a column means
	''' renumbering every constant after it. For example, clLcnCode is 9 and clLcnID is 10.
	''' </summary>
	Private Const clSel As Short = 0
	Private Const clstrDate As Short = 1
	Private Const clRdType As Short = 2
	Private Const clRDNo As Short = 3
	Private Const clTypeNo As Short = 4
	Private Const clRecDlvTypeDsc As Short = 5
	Private Const clInvCode As Short = 6
	Private Const clInvName As Short = 7
	Private Const clGoodCode As Short = 8
	Private Const clLcnCode As Short = 9
	Private Const clLcnID As Short = 10
	Private Const clLcnCodeChap As Short = 11
	Private Const clBatchYear As Short = 12
	Private Const clBatchNo As Short = 13
	Private Const clbatchDsc As Short = 14
	Private Const clstrExpireDate As Short = 15
	Private Const clAmount As Short = 16
	Private Const clStockLine As Short = 17
	Private Const clGoodName As Short = 18
	Private Const clGname As Short = 19
	Private Const clRD_UID As Short = 20
	Private Const clIdRD As Short = 21
	''' <summary>
	''' This second set restarts at 0, so its indexes must never be applied to the grid that uses
	''' the set above. Here clSLcnID is 5 and clNewStock, the last, is 13.
	''' </summary>
	Private Const clSInvCode As Short = 0
	Private Const clSLcnHeight As Short = 1
	Private Const clSLcnWidth As Short = 2
	Private Const clSLcnLength As Short = 3
	Private Const clSLcnName As Short = 4
	Private Const clSLcnID As Short = 5
	Private Const clSLcnCode As Short = 6
	Private Const clSGoodCode As Short = 7
	Private Const clSGoodName As Short = 8
	Private Const clSGHeight As Short = 9
	Private Const clSGWidth As Short = 10
	Private Const clSGLength As Short = 11
	Private Const clStock As Short = 12
	Private Const clNewStock As Short = 13
	Private UserAcR As JMPUB.Pub1.typAccess
	''' <summary>
	''' The Double starts at 0 until another part of the class assigns it.
	''' </summary>
	Private RowChanged_ As Double
	''' <summary>
	''' OLDBN and OLDBY begin as Nothing, so a comparison against them before assignment is a
	''' comparison with Nothing, not with an earlier value.
	''' </summary>
	Private OLDBN As String
	Private OLDBY As String
End Class
