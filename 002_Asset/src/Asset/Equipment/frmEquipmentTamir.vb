' Shows one asset's details by its code, lists its repair-log rows, and lets the user post a
' repair, reverse a logged repair, or delete one. LoadInformation fills the text boxes from the
' first row that oper.GetDataSetZC returns for M_str_BH and binds the log grid. Each action
' handler calls it again after committing, so the grid reflects the change. Posting and reversing
' hand document generation to oper inside a transaction opened on the shared connection Pub1.MyCn,
' while deletion runs its own SQL. All three handlers share one On Error path: report the error,
' roll back any open transaction, then show queued errors.
Imports JMPUB

Namespace Asset.Equipment
Public Class frmEquipmentTamir

    ''' <summary>
    ''' Shared helper used both to read the asset row and to generate repair documents within the
    ''' caller's transaction.
    ''' </summary>
    Private oper As New BaseClass.Operation
    Public M_frmMain As frmMain = Nothing
    ''' <summary>
    ''' Asset code read by LoadInformation on load, so the caller sets it before showing the form;
    ''' if no row matches it, Rows(0) throws.
    ''' </summary>
    Public M_str_BH As String = ""

    ''' <summary>
    ''' Both repair generators below are passed DocTrans.
    ''' </summary>
    Public Enum EnmAssetDocType As Integer
        DocBuy = 1
        DocUse = 2
        DocTrans = 3
        DocSale = 4
        DocClear = 5
        DocCost = 6
        DocTransRet = 7

    End Enum
    Public Enum EnmAssetDocState As Integer
        NoDocBuyNoDocUse_State = 1
        YesDocBuyNoDocUse_State = 2
        YesDocBuyYesDocUse_State = 3
        NoState_State = 4

    End Enum

    ''' <summary>
    ''' Without write access on right 709, and unless the developer flag is set, the form is closed.
    ''' </summary>
    Private Sub frmEquipmentClear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iAccess As Integer = 0, iDboAccess As Short = 0

        '--------- openning access section (do not change below section) ------------
        If UserAccess.AccessRight(iAccess, iDboAccess, 709).IsWrite = False And
           Pub1.mvarDeveloperFlag = False Then
            Me.Close()
        End If
        LoadInformation()
    End Sub

    Private Sub LoadInformation()
        ' Every field is taken from the first row of the first table.
        Dim DS = oper.GetDataSetZC(M_str_BH)
        txtBH.Text = DS.Tables(0).Rows(0)("BH").ToString
        txtMC.Text = DS.Tables(0).Rows(0)("MC").ToString
        txtXxpz.Text = DS.Tables(0).Rows(0)("Xxpz").ToString
        txtSybm.Text = DS.Tables(0).Rows(0)("Sybm").ToString
        txtSyqk.Text = DS.Tables(0).Rows(0)("Syqk").ToString
        txtzcjz.Text = DS.Tables(0).Rows(0)("zcjz").ToString
        txtBgry.Text = DS.Tables(0).Rows(0)("Bgry").ToString
        ' The responsible person is shown as code and description joined by a vertical bar.
        txtperson1.Text = DS.Tables(0).Rows(0)("detailcode").ToString & "|" & DS.Tables(0).Rows(0)("detailcodedesc").ToString
        txtdjrNew.Text = Trim(Pub1.MyUserName)
        ' The asset code is quoted with single quotes doubled; the dbo.Ntod and dbo.SDate
        ' functions turn the stored dates into display values.
        EqList.DataSource = SQLLib.SelectX("select id, bh, zcjz, Price, Tax, detailcode, detailname, dbo.Ntod(ActionDate) as ActionDate, dbo.SDate(savedate) as savedate, DocNo, DocYear, IDAutoDoc from AS_RepairLog where bh='" & txtBH.Text.Trim().Replace("'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
        ' Delete is enabled only while the grid has rows; because every action reloads here, the
        ' button stays in step with the log.
        If Not (EqGrid.RowCount > 0) Then
            BtnDel.Enabled = False
        Else
            BtnDel.Enabled = True
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnTrans_Click(sender As Object, e As EventArgs) Handles BtnTrans.Click
        If MsgBox("مطمین هستید؟", vbQuestion Or vbExclamation Or vbYesNo Or vbMsgBoxRight) = vbNo Then Return
        Dim myTrans As SqlClient.SqlTransaction, ErrNum As Integer, lRec As Long
        Dim dblTax As Integer, strSql As String
        errText.Clear()

        ' The amount must be non-empty, numeric and above zero, so "0", "-5" or "abc" are all
        ' rejected before any transaction starts.
        If txtTamir.Text.Trim() = "" Or Not IsNumeric(txtTamir.Text) Or Val(txtTamir.Text.Trim()) <= 0 Then
            errText.SetError(txtTamir, "مبلغ صحیح تعمیر وارد گردد!")
            txtTamir.Focus()
            Exit Sub
        End If
        ' DtoN yields zero or less for a date it cannot convert, which is rejected here.
        If DateConvert.DtoN(dtpTransDate.Text) <= 0 Then
            errText.SetError(dtpTransDate, "تاریخ انتقال صحیح وارد گردد!")
            dtpTransDate.Focus()
            Exit Sub
        End If
        ' From here on, any runtime error jumps to TrapErr, which rolls back the transaction if
        ' one is open.
        On Error GoTo TrapErr
        If txtTamir.Text.Trim() <> "" Or Val(txtTamir.Text.Trim()) > 0 Then
            myTrans = Pub1.MyCn.BeginTransaction
            ' Amount, tax and person are passed as raw text; a False result takes the rollback
            ' path.
            If Not oper.AssetDocTamirGen(txtBH.Text, EnmAssetDocType.DocTrans, DateConvert.DtoN(dtpTransDate.Text), txtTamir.Text, txtTamirTax.Text, TxtPerson.Text, myTrans) Then GoTo TrapErr
            If ErrNum < 0 Then GoTo TrapErr
            myTrans.Commit()
            ' Clearing the reference after commit keeps TrapErr from trying to roll back a
            ' transaction that has already been committed.
            myTrans = Nothing
        End If
        MessageBox.Show("تعمیر این پلاک با موفقیت انجام شد!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        LoadInformation()

        Exit Sub
TrapErr:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNum) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        ' A rollback happens only when a transaction was begun and not yet committed.
        If Not myTrans Is Nothing Then myTrans.Rollback()
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TXTPerson_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPerson.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Select Case KeyCode

            ' F2 opens the person search, which fills both the code box and its description box.
            Case System.Windows.Forms.Keys.F2
                Dsc_Srch.DscSrch(Pub1.enmSearchCode.srchPerson, TxtPerson, TxtPersonDesc, Pub1.CallTypeEnum.ctLoadSelect, "", 0, 0, 0, DevTools.DataLoadType.Common)

        End Select
    End Sub

    Private Sub TXTPerson_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPerson.Leave
        With TxtPerson
            ' On leaving the box, RetDetailAcc looks up the description for the typed code; code
            ' "0" leaves the description empty.
            JMPUB.Tools.RetDetailAcc(.Text, TxtPersonDesc.Text)
            If .Text = "0" Then TxtPersonDesc.Text = ""
        End With


    End Sub

    Private Sub txtdjrNew_Click(sender As Object, e As EventArgs) Handles txtdjrNew.Click

    End Sub

    ''' <summary>
    ''' Needs write access on right 713. The focused row's document, if it has one, is deleted
    ''' first, then the asset value is reduced and the log row removed, all in one transaction.
    ''' </summary>
    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        Dim Tran As SqlClient.SqlTransaction
        Dim ErrNum As Integer
        Dim iAccess = 0, iDboAccess As Short = 0
        Dim What As String, command As String

        If UserAccess.AccessRight(iAccess, iDboAccess, 713).IsWrite = False And
            Pub1.mvarDeveloperFlag = False Then Exit Sub
        If MsgBox("مطمین هستید؟", vbQuestion Or vbExclamation Or vbYesNo Or vbMsgBoxRight) = vbNo Then Exit Sub
        If EqGrid.RowCount = 0 Then Exit Sub
        On Error GoTo TrapErr
        Me.Cursor = Cursors.WaitCursor
        Tran = Pub1.MyCn.BeginTransaction

        ' An empty IDAutoDoc means the row has no document. Otherwise the document is deleted
        ' first, and a failure there aborts before the asset value is touched.
        If Convert.ToString(EqGrid.GetFocusedRowCellValue("IDAutoDoc")) <> "" Then
            command = " A_spDeleteDoc  NULL,NULL," & EqGrid.GetFocusedRowCellValue("IDAutoDoc")
            ErrNum = JMPUB.SQLLib.ExecuteX(command, False, 200, False, True, 0, Tran)
            If ErrNum < 0 Then
                GoTo TrapErr
            End If
        End If
        ' Placeholders are {0} the log id, {1} the asset code with quotes doubled, and {2} the
        ' row's Price. For id 15, code A1 and price 500 this gives "zcyz = zcyz - 500 ... bh
        ' ='A1'" followed by "DELETE ... WHERE id = 15", both sent as one batch.
        What = String.Format("UPDATE am SET zcyz = zcyz - {2}  FROM As_zcMain am  where bh ='{1}'  DELETE from AS_RepairLog WHERE id = {0} ",
                            EqGrid.GetFocusedRowCellValue("id"), Convert.ToString(EqGrid.GetFocusedRowCellValue("bh")).Replace("'", "''"), EqGrid.GetFocusedRowCellValue("Price"))
        command = String.Format(What, EqGrid.GetFocusedRowCellValue("bh"))
        ErrNum = JMPUB.SQLLib.ExecuteX(command, False, 200, False, True, 0, Tran)
        If ErrNum < 0 Then
            GoTo TrapErr
        End If

        ' The commit comes only after both the document delete and the value update have
        ' succeeded, so a failure in either leaves nothing applied.
        Tran.Commit()

        MsgBox(" ! سند انتقال با موفقیت حذف شد ", MsgBoxStyle.OkOnly, "توجه")
        Me.Cursor = Cursors.Default
        LoadInformation()
        Exit Sub
TrapErr:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNum) Then
                JMPUB.SQLLib.PushErr("CmdReturn: Unknown Error! ", ErrNum)
            End If
        End If
        If Not Tran Is Nothing Then Tran.Rollback()
        Me.Cursor = Cursors.Default
        Call DevTools.QueryErrors(False)
    End Sub

    ''' <summary>
    ''' Reverses the focused log row using its stored Price, Tax and detailcode, dated with
    ''' Pub1.curDateN rather than a user-chosen date.
    ''' </summary>
    Private Sub BtnRet_Click(sender As Object, e As EventArgs) Handles BtnRet.Click
        Dim myTrans As SqlClient.SqlTransaction, ErrNum As Integer, lRec As Long
        Dim dblTax As Integer, strSql As String
        If MsgBox("مطمین هستید؟", vbQuestion Or vbExclamation Or vbYesNo Or vbMsgBoxRight) = vbNo Then Return
        errText.Clear()

        ' The display text is parsed with Val, so an empty grid or a blank price gives 0 and is
        ' rejected here.
        If Val(EqGrid.GetFocusedRowCellDisplayText("Price")) <= 0 Then
            errText.SetError(txtTamir, "مبلغ تعمیر مشخص نیست!")
            txtTamir.Focus()
            Exit Sub
        End If

        On Error GoTo TrapErr
        If Val(EqGrid.GetFocusedRowCellDisplayText("Price")) > 0 Then
            myTrans = Pub1.MyCn.BeginTransaction
            ' The generator gets the row's values as numbers; a False result sends control to the
            ' rollback path.
            If Not oper.AssetDocTamirGenRet(EqGrid.GetFocusedRowCellDisplayText("bh"), EnmAssetDocType.DocTrans, Pub1.curDateN, Val(EqGrid.GetFocusedRowCellDisplayText("Price")), Val(EqGrid.GetFocusedRowCellDisplayText("Tax")), Val(EqGrid.GetFocusedRowCellDisplayText("detailcode")), myTrans) Then GoTo TrapErr
            If ErrNum < 0 Then GoTo TrapErr
            myTrans.Commit()
            myTrans = Nothing
        End If

        MsgBox(" ! سند برگشت انتقال با موفقیت  زده شد ", MsgBoxStyle.OkOnly, "توجه")
        LoadInformation()

        Exit Sub
TrapErr:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNum) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        ' As in posting, a rollback happens only if the transaction was begun and not committed.
        If Not myTrans Is Nothing Then myTrans.Rollback()
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub


End Class
End Namespace
