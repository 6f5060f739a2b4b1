' A DevExpress XtraForm whose designer half declares the controls and the form-level state shared
' by its event code. Construction runs the base constructor, then field initializers, then
' InitializeComponent, which builds the declared controls. Dispose releases the components
' container only when called with Disposing True and always passes the call to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmCompanyLimit
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' MyBase.New must run first. VB runs field initializers right after it, so ChildFrm
		' already holds a new frmCreditCompany before InitializeComponent builds the controls.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when the finalizer calls Dispose. Owned components are released only
		' on the True path, and the base disposal runs in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' ToolTip1 is not declared WithEvents, so no Handles clause can attach to its events.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CompanyCode As System.Windows.Forms.TextBox
    Public WithEvents DetailAccDesc As System.Windows.Forms.TextBox
    Public WithEvents detailGroupCode As System.Windows.Forms.TextBox
    Public WithEvents detailGroupName As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdPersonel As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents BranchCode As System.Windows.Forms.TextBox
    Public WithEvents OtherSpec As System.Windows.Forms.TextBox
    Friend WithEvents FText4 As System.Windows.Forms.ComboBox
    Friend WithEvents FText3 As System.Windows.Forms.ComboBox
    Friend WithEvents FText2 As System.Windows.Forms.ComboBox
    Friend WithEvents FText1 As System.Windows.Forms.ComboBox
    Friend WithEvents ActArea As System.Windows.Forms.ComboBox
    Friend WithEvents FText6 As System.Windows.Forms.ComboBox
    Friend WithEvents FText5 As System.Windows.Forms.ComboBox
    Friend WithEvents detailClass As System.Windows.Forms.ComboBox
    Friend WithEvents Address As System.Windows.Forms.TextBox
    Friend WithEvents EconomicCode As System.Windows.Forms.TextBox
#End Region

    Const lblL1 As Short = 7800
    Const txtL1 As Short = 4680
    Const lblL2 As Short = 3240
    Const txtL2 As Short = 120

    ''' <summary>
    ''' Until code assigns them, these Boolean flags start False, the String fields start as Nothing
    ''' and the numeric fields start at 0.
    ''' </summary>
    Dim FirstFloaded As Boolean
    Dim ModFlag As Boolean
    Dim RepositionFlag As Boolean
    Dim AddMark As Boolean
    Dim TempCompanyCode As String
    ''' <summary>
    ''' RecCount is a String, so any arithmetic on it depends on conversion.
    ''' </summary>
    Dim RecCount As String
    Dim Pos As Integer
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim varDetailDescChangeFlag As Boolean
    Dim ChildFrm As New frmCreditCompany
    Dim userAcrCredit As JMPUB.Pub1.typAccess
    Dim CreditDate As Integer
    ''' <summary>
    ''' The bound 16 is the upper index, so lblArray has 17 slots, indexes 0 through 16.
    ''' </summary>
    Dim lblArray(16) As String
    Dim ActAreaFlag As Boolean
    Dim SpecFlag1 As Boolean
    Dim SpecFlag2 As Boolean
    Dim SpecFlag3 As Boolean
    Dim SpecFlag4 As Boolean
    Dim SpecFlag5 As Boolean
    Dim SpecFlag6 As Boolean
    Dim DscFlag As Boolean
    Dim Dsc2Flag As Boolean

End Class
