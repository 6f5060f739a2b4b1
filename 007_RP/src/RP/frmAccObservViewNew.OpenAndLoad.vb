' Sets up a modal ledger-view dialog, fills its filter fields and hands them to a report
' generator. outcall_Conditions is the entry point: it stores the type, clause and code, loads the
' system lookup, derives DocType from the clause, sets the caption and calls ShowDialog. Load then
' runs inside ShowDialog. It checks read access, takes default cost bounds from the permitted
' inventories' detail codes, and replays an Enter key on the end date with the stored clause.
' Activated closes the form when Load flagged denied access, and FormClosed restores the main
' form's status text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports JMPUB.Pub1

Namespace RP
Partial Friend Class frmAccObservViewNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdFieldRet As System.Windows.Forms.Button
    Public WithEvents CmdResetDef As System.Windows.Forms.Button
    Public WithEvents CmdExpExcel As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Stores the arguments in fields that Load reads later, so they must be set before ShowDialog
    ''' at the end. When pdtype is 0 the code string is cleared and StrCode is ignored.
    ''' </summary>
    Public Sub outcall_Conditions(ByRef OForm As System.Windows.Forms.Form, ByVal pdtype As Short, ByVal StrWhere As String, ByVal StrCode As String)
        Rand = 4321
        _pdtype = pdtype
        _StrClause = StrWhere
        If _pdtype = 0 Then
            _CodeStr = ""
        Else
            _CodeStr = StrCode
        End If
        ' Limits the system lookup to the listed sysType values, exposing SysCode as SystemCode
        ' alongside SysDesc.
        With SystemID.Properties
            .DataSource = _
                JMPUB.SQLLib.SelectX("SELECT  SysCode as SystemCode, SysDesc FROM  Z_Systems WHERE sysType IN (1, 2, 3, 4, 5, 8, 20) ", CType(Nothing, IDbTransaction), "syscode", True, 0, 200, False, False, 3600)
        End With

        ' Plain substring test: a clause holding exactly "[AlDocNo] <> 0" gives DocType 0 and
        ' checks _ssDocType_1. Any other text, including different spacing, gives -1 and checks
        ' _ssDocType_0.
        If StrWhere.Contains("[AlDocNo] <> 0") Then
            DocType = 0
            SendReportGenerator_DocType = 0
        Else
            DocType = -1
            SendReportGenerator_DocType = -1
        End If

        If DocType = -1 Then
            _ssDocType_0.Checked = True
            _ssDocType_1.Checked = False
        Else
            _ssDocType_1.Checked = True
            _ssDocType_0.Checked = False
        End If
        ' Picks the window caption from pdtype. Values 1 to 4 have their own captions, and any
        ' other value, including 0, falls through to the last one.
        If pdtype = 1 Then
            Text = "دفتر کل"
        ElseIf pdtype = 2 Then
            Text = "دفتر معین"
        ElseIf pdtype = 3 Then
            Text = "دفترتفصیل"
        ElseIf pdtype = 4 Then
            Text = "دفتر مرکز فعالیت" 'Cost
        Else
            Text = "دفتر تفصیل 3"
        End If
        ' Only blank boxes are filled, so a range already typed in survives. Load repeats this
        ' check after it recomputes TmpFcost and TmpTcost.
        If VB.Len(VB.Trim(FromCost.Text)) = 0 Then
            FromCost.Text = TmpFcost
        End If

        If VB.Len(VB.Trim(ToCost.Text)) = 0 Then
            ToCost.Text = TmpTcost
        End If
        ' Modal: Load and Activated fire inside this call, and the method returns only after the
        ' form closes.
        ShowDialog(OForm)
    End Sub
    Private Sub BtnTotalChap_Click(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs)
        Dim NewFrm As New frmReportGenerator
        Dim NewFind As String = ""

        ' Builds a chain of "@@name = value" pairs joined by " and ". @@FirstDate and @@FDate both
        ' take the start date converted by DtoN, and @@DocType comes from the shared value that
        ' Load sets.
        NewFind = " @@FirstDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text)
        NewFind = NewFind & " and @@FDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text) & " and @@TDate = " & JMPUB.DateConvert.DtoN(EDocDate.Text) & " and @@DocType = " & JMPUB.Pub1.SendReportGenerator_DocType

        ' Text box contents are appended unquoted and unchecked. For example, FromTotal "1100"
        ' yields "@@FTotAcCcode =  1100".
        NewFind = NewFind & " and @@FTotAcCcode =  " & CStr(FromTotal.Text) & " and @@TTotAccCode =  " & CStr(ToTotal.Text)
        NewFind = NewFind & " and @@FAstAcc =  " & CStr(FromAsstant.Text) & " and @@TAstAcc =  " & CStr(ToAsstant.Text)
        NewFind = NewFind & " and @@FCostCenter =  " & CStr(FromCost.Text) & " and @@ToCostCenter =  " & CStr(ToCost.Text)
        NewFind = NewFind & " and @@FDetailCode =  " & CStr(FromDetail.Text) & " and @@ToDetailCode =  " & CStr(ToDetail.Text)
        NewFind = NewFind & " and @@FDetailCode =  " & CStr(FromDetail.Text) & " and @@ToDetailCode =  " & CStr(ToDetail.Text)
        NewFind = NewFind & " and @@Num1 = 0 and @@num2 =  999999"
        ' Passes this form as the owner, then RunRep produces the report with the clause given.
        NewFrm.outcall(520004, True, "گزارش تراز کل", Me, NewFind, True, "", False)
        NewFrm.RunRep()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object,
                              ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub
    Private Sub TotalGrid_Enter1(ByVal sender As Object, ByVal e As EventArgs)
        Dim MainForm As frmMain
        ' Finds the main form by its name "frmMain" in the open forms collection. The call assumes
        ' it is open.
        MainForm = CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain)
        MainForm.SetsbMain("Enter : دفاتر")
    End Sub
    Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object,
                                       ByVal eventArgs As System.EventArgs) Handles FinancYear.TextChanged

    End Sub
    ''' <summary>
    ''' Entering each of these boxes selects its whole text, so typing replaces the value rather
    ''' than inserting into it.
    ''' </summary>
    Private Sub FinancYear_Enter(ByVal eventSender As System.Object,
                                 ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter

        FinancYear.SelectAll()
    End Sub
    Private Sub frmAccObservView_Activated(ByVal eventSender As System.Object,
                                           ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' ExitForm is set by Load when read access fails. The user gets the access-denied message
        ' before the form closes.
        If ExitForm = True Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.msgUsrAccessDenied, MsgBoxStyle.OkOnly)
            Close()
        End If
        FinancYear.Focus()
    End Sub
    Private Sub frmAccObservView_Load(ByVal eventSender As System.Object,
                                      ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim TmpDtTr As DataTable
        Dim TmpDvTr As DataView
        Dim StrSql As String

        ' Load runs inside ShowDialog, after outcall_Conditions, so this keeps the DocType
        ' value set there.
        Pub1.SendReportGenerator_DocType = DocType
        'keep the History of Current Form State
        state = 1
        '-- check user acess
        ExitForm = False
        ' Without read right Load stops at once, leaving the cost defaults and the initial data
        ' load undone.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), 20, 4)
        If Not UserAcR.IsRead Then
            ExitForm = True
            Exit Sub
        End If

        StrSql = ""
        ' For non-developers, only inventories allowed for the current user type and system are
        ' read. Developers get every row of Inventory.
        If Not objConnect.DeveloperFlag Then
            StrSql = StrSql & " AND UserTypeCode = " & CStr(objConnect.UserTypeCode) & " AND  SysCode  = " & CStr(objConnect.SystemCode) & " AND AllowFlag = 1"
            TmpDtTr = JMPUB.SQLLib.SelectX(" select distinct InvCode,InvName,[Address],InvType,DetailCode,invClass from I_LimitInvUserType L where L.UserTypeCode = " & CStr(objConnect.UserTypeCode) & " AND  L.SysCode  = " & CStr(objConnect.SystemCode) & " AND L.AllowFlag = 1  ", CType(Nothing, IDbTransaction), "", True, 0, 200, False, False, 3600)
        Else
            TmpDtTr = JMPUB.SQLLib.SelectX("select  InvCode,InvName,[Address],InvType,DetailCode,invClass from Inventory", CType(Nothing, IDbTransaction), "", True, 0, 200, False, False, 3600)
        End If
        TmpDvTr = New DataView
        TmpDvTr = TmpDtTr.DefaultView
        ' With no inventory rows the cost boxes keep their current text and the initial Enter
        ' replay is skipped.
        If TmpDvTr.Count = 0 Then
            Exit Sub
        End If
        ' The ascending sort gives the lowest Detailcode and the descending sort the highest. For
        ' example, codes 105, 230 and 310 give From 105 and To 310.
        TmpDvTr.Sort = "Detailcode ASC"
        TmpFcost = CStr(TmpDvTr.Item(0)("Detailcode"))
        TmpDvTr.Sort = "Detailcode DESC"
        TmpTcost = CStr(TmpDvTr.Item(0)("Detailcode"))
        TmpDvTr.Dispose()
        If VB.Len(VB.Trim(FromCost.Text)) = 0 Then FromCost.Text = TmpFcost
        If VB.Len(VB.Trim(ToCost.Text)) = 0 Then ToCost.Text = TmpTcost
        ' Calls the end-date key handler as if Enter had been pressed, passing the clause stored
        ' by outcall_Conditions.
        Call EDocDate_KeyDown(EDocDate, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter), _StrClause)
    End Sub
    Private Sub frmAccObservView_FormClosed(ByVal eventSender As Object,
                                            ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed

        Dim MainForm As frmMain

        ' Resets the main status text to Buyer_Company once the dialog is gone.
        MainForm = CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain)
        MainForm.SetsbMain(Pub1.Buyer_Company)

    End Sub
    Private Sub SDocDate_Enter(ByVal eventSender As System.Object,
                               ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter

        SDocDate.SelectAll()
    End Sub
    Private Sub EDocDate_Enter(ByVal eventSender As System.Object,
                               ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter

        EDocDate.SelectAll()
    End Sub
End Class
End Namespace
