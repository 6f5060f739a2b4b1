' Handles the total-level ledger and report buttons and the form's load, activation and close.
' Load checks the user's read right and sets ExitForm; Activated then shows a message and closes
' the form when that right is missing. Load also fills the shared TmpFcost and TmpTcost, which
' ResetDef and the cost-centre Leave handlers use as the cost-centre defaults.
' SendReportGenerator_DocType and state are shared with the filter handlers and the other book
' buttons.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.DateConvert
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Message

Partial Friend Class frmAccOverView
    Inherits System.Windows.Forms.Form

    Private WithEvents RPCHKCOST As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Private WithEvents CostGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents CostView As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit

    ''' <summary>
    ''' Mode 1. The focused total row's AccCode fills both total bounds, and the ledger, detail and
    ''' cost-centre ranges come from the filter boxes. The arguments follow the same positional
    ''' order as the ledger and detail book buttons.
    ''' </summary>
    Private Sub BtnTotalBook_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnTotalBook.Click
        If TotalView.RowCount > 0 Then
            Dim frmtotview As frmAccObservView = New frmAccObservView
            frmtotview.outcall(Me, 1, FinancYear.Text, SDocDate.Text, EDocDate.Text, TotalView.GetFocusedRowCellValue("AccCode"), TotalView.GetFocusedRowCellValue("AccCode"), FromAsstant.Text, ToAsstant.Text, FromDetail.Text, ToDetail.Text, FromCost.Text, ToCost.Text, SystemID.SelectedValue, Opcode.SelectedValue, TotalView.GetFocusedRowCellValue("AccDesc"), IIf(_ssdoctype_0.Checked = True, -1, 0), ArticleDesc.Text, DetailDesc.Text, IIf(ChkSodZian.CheckState = CheckState.Checked, 1, 0), IIf(ChkFirstDoc.CheckState = CheckState.Checked, 1, 0), IIf(ChkEndDoc.CheckState = CheckState.Checked, 1, 0))
        End If
    End Sub

    Private Sub cmdAstOverView_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        ' RowCount is converted to Boolean here, so any nonzero row count opens the view.
        If AstView.RowCount Then
            Dim frmtotview As frmAccObservView = New frmAccObservView
            frmtotview.outcall(Me, 1, FinancYear.Text, SDocDate.Text, EDocDate.Text, TotalView.GetFocusedRowCellValue("AccCode"), TotalView.GetFocusedRowCellValue("AccCode"), FromAsstant.Text, ToAsstant.Text, FromDetail.Text, ToDetail.Text, FromCost.Text, ToCost.Text, SystemID.SelectedValue, Opcode.SelectedValue, TotalView.GetFocusedRowCellValue("AccDesc"), IIf(_ssdoctype_0.Checked = True, -1, 0), ArticleDesc.Text, DetailDesc.Text, IIf(ChkSodZian.CheckState = CheckState.Checked, 1, 0), IIf(ChkFirstDoc.CheckState = CheckState.Checked, 1, 0), IIf(ChkEndDoc.CheckState = CheckState.Checked, 1, 0))
        End If
    End Sub

    Private Sub BtnTotalChap_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnTotalChap.Click
        Dim frmRepGen As New frmReportGenerator
        Dim strParam As String = ""
        ' Uses the same "@@Name = value" pair format as the other print buttons. Dates go in as
        ' DtoN numbers and range boxes as raw text, so an empty box leaves a pair with no value.
        strParam = " @@FirstDate = " & DtoN(SDocDate.Text)
        strParam = strParam & " and @@FDate = " & DtoN(SDocDate.Text) & " and @@TDate = " & DtoN(EDocDate.Text) & " and @@DocType = " & SendReportGenerator_DocType
        strParam = strParam & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        strParam = strParam & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text
        strParam = strParam & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        strParam = strParam & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        strParam = strParam & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        ' These two values stay fixed whatever the filter boxes hold.
        strParam = strParam & " and @@Num1 = 0 and @@num2 =  99999999"
        ' Report 520004 is run with the filter string built above, and RunRep must follow outcall.
        frmRepGen.outcall(520004, True, "گزارش تراز کل", Me, strParam, True, "", False)

        frmRepGen.RunRep()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub TotalGrid_Enter1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmMainObj As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        ' Puts the Enter hint in the main status bar. FormClosed puts the company name back.
        frmMainObj.SetsbMain("Enter : تراز معين")
    End Sub

    Private Sub FinancYear_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles FinancYear.TextChanged
    End Sub

    Private Sub FinancYear_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles FinancYear.Enter
        FinancYear.SelectAll()
    End Sub

    Private Sub frmAccOverView_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        ' ExitForm is set during Load when the user has no read right.
        If ExitForm Then
            eMsg(enmMssg.UNoAcR, MsgBoxStyle.OkOnly)
            Me.Close()
        End If
        FinancYear.Focus()
    End Sub

    Private Sub frmAccOverView_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' -1 matches the first doc-type radio button, which ResetDef checks by default.
        SendReportGenerator_DocType = -1

        ' The size comes from ParentForm, so the form must be shown with a parent form, or this
        ' line throws.
        Width = Me.ParentForm.ClientSize.Width - 20
        Height = Me.ParentForm.ClientSize.Height - 200

        CFP(Me)
        ' The book buttons later set this to 2.
        state = 1
        ExitForm = False
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), 20, 4)
        ' Without read right, nothing else is loaded and Activated closes the form.
        If UserAcR.IsRead = False Then
            ExitForm = True
        Else
            Dim strWhere As String = ""
            Dim dtDetails As DataTable
            ' Non-developer users only see the detail codes that I_LimitInvUserType allows for
            ' their user type and system. Developer users get every Inventory row.
            If Not objConnect.DeveloperFlag Then
                strWhere = strWhere & " AND UserTypeCode = " & objConnect.UserTypeCode & " AND " & " SysCode  = " & objConnect.SystemCode & " AND AllowFlag = 1"

                Dim strQuery As String = " select distinct InvCode,InvName,[Address],InvType,DetailCode,invClass from I_LimitInvUserType L where L.UserTypeCode = " & objConnect.UserTypeCode & " AND " & " L.SysCode  = " & objConnect.SystemCode & " AND L.AllowFlag = 1  "
                Dim ObjTr As IDbTransaction = Nothing
                dtDetails = SelectX(strQuery, ObjTr, "", True, 0, 200, False, False, 3600)
            Else
                Dim strQuery As String = "select  InvCode,InvName,[Address],InvType,DetailCode,invClass from Inventory"

                Dim ObjTr As IDbTransaction = Nothing
                dtDetails = SelectX(strQuery, ObjTr, "", True, 0, 200, False, False, 3600)
            End If

            Dim DtView As DataView = New DataView
            DtView = dtDetails.DefaultView
            ' With no permitted rows and no read-all right, Load stops here, so the date boxes,
            ' the system list and the cost defaults stay unset.
            If DtView.Count = 0 And Not UserAcR.IsReadAll Then Exit Sub
            If DtView.Count > 0 Then
                ' Sorting ascending and then descending picks the lowest and the highest
                ' DetailCode. For example, codes 120, 305 and 210 give TmpFcost 120 and TmpTcost
                ' 305.
                DtView.Sort = "Detailcode ASC"
                TmpFcost = DtView.Item(0).Item("Detailcode")

                DtView.Sort = "Detailcode DESC"
                TmpTcost = DtView.Item(0).Item("Detailcode")
            End If
            DtView.Dispose()

            ' Read-all users get the full 0 to 99999999 range and editable cost boxes. Other users
            ' are held to their own range with the boxes disabled.
            If UserAcR.IsReadAll = True Then
                TmpFcost = "0"
                TmpTcost = "99999999"

                FromCost.Enabled = True
                ToCost.Enabled = True
            Else
                FromCost.Enabled = False
                ToCost.Enabled = False
            End If

            FinancYear.Text = Trim(objYear.Financyear)
            SDocDate.Text = NtoD(objYear.StartDate)
            ' The end date is today while today is within the fiscal year, otherwise the year's
            ' end date. This is the same rule ResetDef uses.
            EDocDate.Text = IIf(DtoN(curDate) <= objYear.EndDate, curDate, NtoD(objYear.EndDate))

            ' The union adds a -1 "all" row to the system list. SystemID's SelectedValueChanged
            ' handler reloads Opcode's list from the chosen system.
            SystemID.DataSource = SelectX("SELECT  SysCode, SysDesc " & "FROM  Z_Systems " & "WHERE sysType IN (1, 2, 3, 4, 5, 8, 20) " & "UNION SELECT  - 1 AS SysCode, 'همه' AS SysDesc", Nothing, "syscode", True, 0, 200, False, False, 3600)
        End If
    End Sub

    Private Sub frmAccOverView_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        ' Restores the company name that the Enter hints replace in the main status bar.
        Dim frmMainObj As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        frmMainObj.SetsbMain(Buyer_Company)
    End Sub

    Private Sub SDocDate_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SDocDate.Enter
        SDocDate.SelectAll()
    End Sub

    Private Sub EDocDate_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EDocDate.Enter
        EDocDate.SelectAll()
    End Sub
End Class
