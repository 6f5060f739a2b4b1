' Disposes of one fixed asset by sale or scrapping, and lets the user reverse or delete earlier
' disposals. Load checks write right 710. When the caller has set M_str_BH, LoadIntoDest fills the
' header fields, the disposal-method lookup and a grid filtered to that asset. Disposal builds a
' cZcMain from the form, then records the clearance, posts a sale or scrap document and calls
' DeleteZcMainWithTrans, all inside one transaction on MyCn. The grid, filled by
' LoadInformationForRet, feeds the return and delete buttons; each runs one transaction per ticked
' row and then reloads the form for the last asset handled.
Imports System.Data.SqlClient
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports Asset.Asset.BaseClass
Namespace Asset.Equipment
Public Class frmEquipmentClear
    ''' <summary>
    ''' Helper through which the form makes all its database calls: lookups, document numbers, and
    ''' the transactional clear, return and delete operations.
    ''' </summary>
    Private oper As New BaseClass.Operation
    Public M_frmMain As frmMain = Nothing
    ''' <summary>
    ''' Asset number the caller sets before the form loads. If it is blank after trimming, the
    ''' fields stay empty and the grid is not filled.
    ''' </summary>
    Public M_str_BH As String = ""


    Private Sub frmEquipmentClear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AccessRight fills newRight and oldRight for right 710. Without its write flag the form
        ' closes, unless mvarDeveloperFlag is set.
        Dim newRight As Integer, oldRight As Short
        '-------------------------------------------------------------
        If Not UserAccess.AccessRight(newRight, oldRight, 710).IsWrite And _
           Not mvarDeveloperFlag Then Me.Close()
        ' The trimmed asset number is used both for the header fields and for the grid filter.
        If (M_str_BH.Trim <> "") Then LoadIntoDest(M_str_BH.Trim)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes of the asset shown in the header boxes, using the method chosen in cmbQlfs.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Dim intTempDocNo As Integer
        ' The three checks run in order and stop at the first failure, marking that control
        ' through errText and focusing it. The date fails only when DtoN returns a negative value,
        ' so zero passes here.
        errText.Clear()
        If (Trim(Me.txtSybm.Text) = "") Then
            errText.SetError(txtSybm, "مرکز هزینه قبلی وارد نشده است!")
            Me.txtSybm.Focus()
            Exit Sub
        End If
        If (Trim(Me.txtSccjDesc.Text) = "") Then
            errText.SetError(txtSccjDesc, "لطفا مرکز خریدار اموال وارد گردد!")
            Me.txtSccjDesc.Focus()
            Exit Sub
        End If
        If (DtoN(Me.dtpQlrq.Text) < 0) Then
            errText.SetError(dtpQlrq, "تاریخ حذف صحیح وارد گردد!")
            Me.dtpQlrq.Focus()
            Exit Sub
        End If
        Dim iRet As Integer
        Dim mTrans As SqlClient.SqlTransaction
        Dim zcmain As New cZcMain

        zcmain.BH = Me.txtBH.Text
        zcmain.MC = Me.txtMC.Text
        zcmain.XH = Me.txtXH.Text
        zcmain.Xxpz = Me.txtXxpz.Text
        zcmain.Sybm = Me.txtSybm.Text
        zcmain.Syqk = Me.txtSyqk.Text
        zcmain.Cfdd = Me.txtCfdd.Text
        zcmain.Bgry = Me.txtBgry.Text
        zcmain.Qlfs = Me.cmbQlfs.Text
        ' invname takes the same cost-centre text as Sybm.
        zcmain.invname = Me.txtSybm.Text
        zcmain.Qlrq = DtoN(Me.dtpQlrq.Text)
        zcmain.Memo = Me.TxtMemo.Text
        ' The purchase document id, and the clearance's temporary document number and year, are
        ' read before the transaction opens, so these lookups are not part of it.
        zcmain.idAutoDocBuy = oper.GetAssetidAutoDoc(Me.txtBH.Text, Operation.EnmAssetDocType.DocBuy)
        oper.GetAssetTempDocno(Me.txtBH.Text, Operation.EnmAssetDocType.ClearDoc, zcmain.tempdocno, zcmain.docyear)
        ' Clearing, document posting and DeleteZcMainWithTrans all share mTrans. A failure
        ' reported by any of them jumps to L_ErrorHandler, which rolls back the whole set.
        mTrans = MyCn.BeginTransaction()
        iRet = oper.ClearZcMainWithTrans(zcmain, mTrans)
        If iRet < 0 Then
            GoTo L_ErrorHandler
        End If
        ' Only the exact method texts for sale (فروش) and scrap (اسقاط) post a document. Sale
        ' passes Val of txtSale, so "1500" gives 1500 and "abc" gives 0, while scrap passes 0. Any
        ' other method posts no document but still clears and deletes.
        If (Me.cmbQlfs.Text = "فروش") Then
            If Not oper.AssetDocClearGen(Me.txtBH.Text, Operation.EnmAssetDocType.DocSale, DtoN(Me.dtpQlrq.Text), Me.txtSccj.Text, Val(txtSale.Text), mTrans) Then
                GoTo L_ErrorHandler
            End If
        ElseIf (Me.cmbQlfs.Text = "اسقاط") Then
            If Not oper.AssetDocClearGen(Me.txtBH.Text, Operation.EnmAssetDocType.DocClear, DtoN(Me.dtpQlrq.Text), Me.txtSccj.Text, 0, mTrans) Then
                GoTo L_ErrorHandler
            End If
        End If
        iRet = oper.DeleteZcMainWithTrans(Me.txtBH.Text, mTrans)
        If (iRet < 0) Then GoTo L_ErrorHandler
        mTrans.Commit()

        ' Disabling the button stops this form instance from disposing of the same asset twice.
        Me.BtnClear.Enabled = False
        MessageBox.Show("اسقاط یا فروش دارایی ثابت انجام شد!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub

L_ErrorHandler:
        ' The error goes first to CheckAdoErr, then to CheckVBErr, and a generic message is pushed
        ' only if neither handles it. intTempDocNo is never assigned, so 0 is passed.
        If Not CheckAdoErr(Err, intTempDocNo, False) Then
            If Not CheckVBErr(intTempDocNo) Then
                Call PushErr("CmdSave: Unknown Error! ", intTempDocNo)
            End If
        End If
        ' The transaction is undone after the error is recorded and before QueryErrors is called.
        If mTrans IsNot Nothing Then mTrans.Rollback()
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    Private Sub txtSccj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSccj.KeyDown
        Dim KeyDownCode As Short
        Dim KeyDownShift As Short
        KeyDownCode = e.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so integer division by &H10000
        ' shifts them down: Shift+F2 is &H10071, which gives 1.
        KeyDownShift = e.KeyData \ &H10000
        Select Case KeyDownCode
            Case Keys.F2
                ' F2 opens search code 3, with txtSccj and txtSccjDesc passed as the boxes to
                ' fill. Escape and every other key do nothing.
                Call Dsc_Srch.DscSrch(CType(3, enmSearchCode), txtSccj, txtSccjDesc, CType(1, CallTypeEnum), "", CType(0, enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
            Case Keys.Escape


            Case Else
                'Nothing to do

        End Select
        Exit Sub

    End Sub


    ''' <summary>
    ''' Leaving the code box passes the code and its description through RetDetailAcc and writes
    ''' both back, so any change it makes through its arguments shows in the boxes. btnClear_Click
    ''' requires txtSccjDesc to be non-empty.
    ''' </summary>
    Private Sub txtSccj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSccj.Leave
        Dim strAcc As String
        Dim strDesc As String
        strAcc = Me.txtSccj.Text
        strDesc = Me.txtSccjDesc.Text
        Call RetDetailAcc(strAcc, strDesc)
        Me.txtSccjDesc.Text = strDesc
        Me.txtSccj.Text = strAcc
    End Sub




    ''' <summary>
    ''' Fills the grid from As_zcClear joined to As_AssetSaleLog: every disposal when BH is blank,
    ''' otherwise only that asset's. The constant sel column starts each row unticked and is what
    ''' the return and delete buttons read.
    ''' </summary>
    Private Sub LoadInformationForRet(Optional ByVal BH As String = "")
        Dim strsql As String
        Dim sqlct As SqlTransaction = Nothing
        Dim strorderby As String
        Dim myTable As DataTable
        If (Trim(BH) = "") Then
            strsql = "SELECT cast(0 as bit) as sel,C.qlfs,C.bh,C.mc,C.xh,S.zclb,S.detailcodedesc,C.cfdd,dbo.NtoD(S.rzrq) AS rzrq,S.zcyz,S.ljzj,S.zcjz,S.jczl,S.zjff,S.nx,S.valdispose,C.tempdocnoclear,C.docyearclear,C.idAutoDocclear " & _
                      " FROM dbo.As_zcClear C LEFT OUTER JOIN dbo.As_AssetSaleLog S " & _
                      " ON S.bh = C.bh "
            strorderby = ""
            myTable = SelectX(strSQLstr:=strsql, _
                                sqlCt:=sqlct, _
                                strOrderby:=strorderby, _
                                ReadOnly:=True, _
                                ConnTimeOut:=3600)
        Else
            ' The WHERE is on C.bh, the left side of the LEFT JOIN, so a disposal with no
            ' matching As_AssetSaleLog row stays in the filtered list. Single quotes are
            ' doubled before BH is concatenated.
            strorderby = "SELECT cast(0 as bit) as sel,C.qlfs,C.bh,C.mc,C.xh,S.zclb,S.detailcodedesc,C.cfdd,dbo.NtoD(S.rzrq) AS rzrq,S.zcyz,S.ljzj,S.zcjz,S.jczl,S.zjff,S.nx,S.valdispose,C.tempdocnoclear,C.docyearclear,C.idAutoDocclear " & _
                      " FROM dbo.As_zcClear C LEFT OUTER JOIN dbo.As_AssetSaleLog S " & _
                       " ON S.bh = C.bh Where C.bh='" & BH.Trim.Replace("'", "''") & "'"
            ' In this branch the two variables swap roles: strorderby holds the query and strsql
            ' the empty order string. The named arguments still put each one in its right
            ' parameter.
            sqlct = Nothing
            strsql = ""
            myTable = SelectX(strSQLstr:=strorderby, _
                               sqlCt:=sqlct, _
                               strOrderby:=strsql, _
                               ReadOnly:=True, _
                               ConnTimeOut:=3600)
        End If


        ' Only one grid row can be selected at a time. Rows for return or deletion are chosen by
        ' ticking sel instead.
        EqList.OptionsSelection.MultiSelect = False


        ' BtnDel is enabled only when rows came back. With none, the data source is cleared so no
        ' stale rows stay visible.
        If myTable.Rows.Count <= 0 Then
            Me.BtnDel.Enabled = False
            EqGrid.DataSource = Nothing
        Else
            Me.BtnDel.Enabled = True
            EqGrid.DataSource = myTable
            EqList.BestFitColumns()
        End If
    End Sub

    ''' <summary>
    ''' Rows(0) of the first table is read directly, so GetDataSetZC must return at least one row
    ''' for BH.
    ''' </summary>
    Private Sub LoadIntoDest(ByVal BH As String)
        Dim dst As DataSet
        dst = oper.GetDataSetZC(BH.Trim)
        Me.txtBH.Text = dst.Tables(0).Rows(0)("BH").ToString
        Me.txtMC.Text = dst.Tables(0).Rows(0)("MC").ToString
        Me.txtXH.Text = dst.Tables(0).Rows(0)("XH").ToString
        Me.txtXxpz.Text = dst.Tables(0).Rows(0)("Xxpz").ToString
        Me.txtSybm.Text = dst.Tables(0).Rows(0)("Sybm").ToString
        Me.txtSyqk.Text = dst.Tables(0).Rows(0)("Syqk").ToString
        Me.txtCfdd.Text = dst.Tables(0).Rows(0)("Cfdd").ToString
        Me.txtBgry.Text = dst.Tables(0).Rows(0)("Bgry").ToString
        Me.txtdjr.Text = dst.Tables(0).Rows(0)("djr").ToString

        ' The method lookup is rebound on every load, shows one column with an empty caption, and
        ' ItemIndex 0 preselects the first method returned.
        Me.cmbQlfs.Properties.DataSource = oper.GetDataSetBaseQlfs.Tables(0).DefaultView
        Me.cmbQlfs.Properties.ValueMember = "qlfs"
        Me.cmbQlfs.Properties.DisplayMember = "qlfs"
        Me.cmbQlfs.ItemIndex = 0
        Me.cmbQlfs.Properties.Columns.Clear()
        Me.cmbQlfs.Properties.Columns.Add(New LookUpColumnInfo("qlfs", ""))


        ' The disposal date defaults to curDate and the new recorder defaults to the logged-in
        ' user name.
        Me.dtpQlrq.Text = curDate
        Me.txtdjrNew.Text = Trim(MyUserName)


        ' Finishes by limiting the grid to this asset's disposals.
        Call LoadInformationForRet(BH)



    End Sub
    ''' <summary>
    ''' Fills the same fields as LoadIntoDest for the asset in grid row Row, but leaves the grid as
    ''' it is.
    ''' </summary>
    Private Sub DelClearOrSale(ByVal Row As Integer)
        Dim dst As DataSet
        Dim BH As String
        BH = EqList.GetRowCellValue(Row, "bh").ToString
        dst = oper.GetDataSetZC(BH.Trim)

        Me.txtBH.Text = dst.Tables(0).Rows(0)("BH").ToString
        Me.txtMC.Text = dst.Tables(0).Rows(0)("MC").ToString
        Me.txtXH.Text = dst.Tables(0).Rows(0)("XH").ToString
        Me.txtXxpz.Text = dst.Tables(0).Rows(0)("Xxpz").ToString
        Me.txtSybm.Text = dst.Tables(0).Rows(0)("Sybm").ToString
        Me.txtSyqk.Text = dst.Tables(0).Rows(0)("Syqk").ToString
        Me.txtCfdd.Text = dst.Tables(0).Rows(0)("Cfdd").ToString
        Me.txtBgry.Text = dst.Tables(0).Rows(0)("Bgry").ToString
        Me.txtdjr.Text = dst.Tables(0).Rows(0)("djr").ToString

        Me.cmbQlfs.Properties.DataSource = oper.GetDataSetBaseQlfs.Tables(0).DefaultView
        Me.cmbQlfs.Properties.ValueMember = "qlfs"
        Me.cmbQlfs.Properties.DisplayMember = "qlfs"
        Me.cmbQlfs.ItemIndex = 0
        Me.cmbQlfs.Properties.Columns.Clear()
        Me.cmbQlfs.Properties.Columns.Add(New LookUpColumnInfo("qlfs", ""))


        Me.dtpQlrq.Text = curDate
        Me.txtdjrNew.Text = Trim(MyUserName)


    End Sub
    ''' <summary>
    ''' Shows every recorded disposal, dropping the asset filter.
    ''' </summary>
    Private Sub BtnRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRet.Click
        LoadInformationForRet("")
    End Sub

    Private Sub EqList_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles EqList.CellValueChanging

    End Sub


    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        Dim IdAutoDocClear As Long  ' بعنوان شماره سند 
        Dim mTrans As SqlTransaction = Nothing
        Dim mItemId As Short = -1
        ' The return date must be positive, which is stricter than the disposal-date check that
        ' accepts zero.
        If (DtoN(Me.TxtDateRet.Text) <= 0) Then
            MsgBox("تاریخ برگشت مشخص گردد")
            TxtDateRet.Focus()
            Exit Sub
        End If
        Dim OneSel As Boolean = False
        Dim strLastBH As String = ""
        ' Each ticked row with a nonblank bh gets its own transaction, committed before the next
        ' row. If a later row fails, earlier returns stay committed and the loop ends in
        ' L_ErrorHandler. A ticked row with a blank bh still counts as a selection but is skipped.
        If (Me.EqList.RowCount > 0) Then
            For i As Integer = 0 To Me.EqList.RowCount - 1
                If CBool(Me.EqList.GetRowCellValue(i, "sel")) Then
                    OneSel = True
                    If (Me.EqList.GetRowCellValue(i, "bh").ToString.Trim <> "") Then

                        Dim qlfs As String = Me.EqList.GetRowCellValue(i, "qlfs").ToString.Trim
                        mTrans = MyCn.BeginTransaction()

                        ' Contains matches the method loosely, unlike the exact comparison in
                        ' btnClear_Click. If qlfs holds neither word, the transaction opens and
                        ' commits with no call made.
                        If qlfs.Contains("فروش") Then

                            If Not oper.AssetDocClearGenRet(Me.EqList.GetRowCellValue(i, "bh"), Operation.EnmAssetDocType.ReturnSale, DtoN(Me.TxtDateRet.Text), _
                                                         Me.txtSccj.Text, Val(Me.txtSale.Text), mTrans, IdAutoDocClear) Then
                                GoTo L_ErrorHandler
                            End If
                        ElseIf qlfs.Contains("اسقاط") Then
                            If Not oper.AssetDocClearGenRet(Me.EqList.GetRowCellValue(i, "bh"), Operation.EnmAssetDocType.ReturnClear, DtoN(Me.TxtDateRet.Text), _
                                                         Me.txtSccj.Text, 0, mTrans, IdAutoDocClear) Then
                                GoTo L_ErrorHandler
                            End If
                        End If

                        mTrans.Commit()

                        ' IdAutoDocClear is filled by the return call and shown as the document
                        ' number. When several rows are processed, only the last one's number
                        ' remains.
                        Me.TxtTempDocNo.Text = IdAutoDocClear.ToString
                        strLastBH = Me.EqList.GetRowCellValue(i, "bh").ToString.Trim

                        MsgBox("عملیات برگشت با موفقیت انجام شد")
                    End If
                End If
            Next i
        End If
        ' Reloads the form for the last asset returned, which also limits the grid to that asset.
        If strLastBH <> "" Then Call LoadIntoDest(strLastBH)
        If Not (OneSel) Then
            MsgBox("هیچ ردیقی برای برگشت انتخاب نشده")

        End If
        Exit Sub

L_ErrorHandler:
        ' mItemId is still -1 when it reaches the error routines.
        If Not CheckAdoErr(Err, mItemId, False) Then
            If Not CheckVBErr(mItemId) Then
                Call PushErr("CmdSave: Unknown Error! ", mItemId)
            End If
        End If
        If mTrans IsNot Nothing Then mTrans.Rollback()
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default


    End Sub


    ''' <summary>
    ''' Runs the same per-row loop as BtnDel_Click, with the same transaction rules, but calls
    ''' AssetDocClearGenDel.
    ''' </summary>
    Private Sub BtnDelSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSale.Click



        Dim IdAutoDocClear As Long  ' بعنوان شماره سند 
        Dim mTrans As SqlTransaction = Nothing
        Dim mItemId As Short = -1
        ' There is no date check on this path, so DtoN of TxtDateRet is passed as it stands.
        Dim OneSel As Boolean = False
        Dim strLastBH As String = ""
        If (Me.EqList.RowCount > 0) Then
            For i As Integer = 0 To Me.EqList.RowCount - 1
                If CBool(Me.EqList.GetRowCellValue(i, "sel")) Then
                    OneSel = True
                    If (Me.EqList.GetRowCellValue(i, "bh").ToString.Trim <> "") Then

                        Dim qlfs As String = Me.EqList.GetRowCellValue(i, "qlfs").ToString.Trim
                        mTrans = MyCn.BeginTransaction()

                        If qlfs.Contains("فروش") Then

                            ' The delete path reuses the ReturnSale and ReturnClear document
                            ' types.
                            If Not oper.AssetDocClearGenDel(Me.EqList.GetRowCellValue(i, "bh"), Operation.EnmAssetDocType.ReturnSale, DtoN(Me.TxtDateRet.Text), _
                                                         Me.txtSccj.Text, Val(Me.txtSale.Text), mTrans, IdAutoDocClear) Then
                                GoTo L_ErrorHandler
                            End If
                        ElseIf qlfs.Contains("اسقاط") Then
                            If Not oper.AssetDocClearGenDel(Me.EqList.GetRowCellValue(i, "bh"), Operation.EnmAssetDocType.ReturnClear, DtoN(Me.TxtDateRet.Text), _
                                                         Me.txtSccj.Text, 0, mTrans, IdAutoDocClear) Then
                                GoTo L_ErrorHandler
                            End If
                        End If

                        mTrans.Commit()

                        Me.TxtTempDocNo.Text = IdAutoDocClear.ToString
                        strLastBH = Me.EqList.GetRowCellValue(i, "bh").ToString.Trim

                        MsgBox("عملیات حذف با موفقیت انجام شد")
                    End If
                End If
            Next i
        End If
        ' Reloads the form for the last asset handled, as BtnDel_Click does.
        If strLastBH <> "" Then Call LoadIntoDest(strLastBH)
        If Not (OneSel) Then
            MsgBox("هیچ ردیقی برای حذف انتخاب نشده")

        End If
        Exit Sub

L_ErrorHandler:
        If Not CheckAdoErr(Err, mItemId, False) Then
            If Not CheckVBErr(mItemId) Then
                Call PushErr("CmdSave: Unknown Error! ", mItemId)
            End If
        End If
        ' Only the current row's transaction is rolled back; rows committed earlier in the loop
        ' stay committed.
        If mTrans IsNot Nothing Then mTrans.Rollback()
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default

    End Sub
End Class
End Namespace
