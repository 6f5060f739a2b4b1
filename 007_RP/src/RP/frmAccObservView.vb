Imports System.Data.SQLite

Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A RadioButtonArray raises one shared event for all its buttons and passes the index of the
    ''' button that fired.
    ''' </summary>
    Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents FinancYear As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromTotal As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblGTTot As System.Windows.Forms.Label
    Friend WithEvents FromAsstant As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblGFAst As System.Windows.Forms.Label
    Friend WithEvents LblGTDet As System.Windows.Forms.Label
    Friend WithEvents ToCost As System.Windows.Forms.TextBox
    Friend WithEvents DetailDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ArticleDesc As System.Windows.Forms.TextBox
    Friend WithEvents SystemID As System.Windows.Forms.ComboBox
    Friend WithEvents LblGTCost As System.Windows.Forms.Label
    Friend WithEvents LblGTAst As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdFieldRet As System.Windows.Forms.Button
    Friend WithEvents CmdResetDef As System.Windows.Forms.Button
    Friend WithEvents ChkFirstDoc As System.Windows.Forms.CheckBox
    Friend WithEvents LblGFTot As System.Windows.Forms.Label
    Friend WithEvents ChkRemain As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEndDoc As System.Windows.Forms.CheckBox

    'just for FormAccess
    Dim UserAcR As JMPUB.Pub1.typAccess
    'just for Exit from form
    Dim ExitForm As Boolean
    Dim TmpFcost As String
    Dim TmpTcost As String

    Const clRemainDebt As Short = 5
    Const clRemainCred As Short = 6

    Dim Rand As Short

    Dim _pdtype As Short
    Dim DocType As Short
    ''' <summary>
    ''' In VB.NET the single As clause applies to every name in the list, so sodzian, firstdoc and
    ''' Enddoc are all Short.
    ''' </summary>
    Dim sodzian, firstdoc, Enddoc As Short

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 11 Decimals, indexes 0 through 10, all starting
    ''' at 0.
    ''' </summary>
    Dim Remain(10) As Decimal

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent has run, so nothing may use them
    ''' before this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose; on the finalizer path other managed
        ' objects may already be gone and must not be touched.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Called on both paths so the base form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub
End Class
End Namespace
