' Maintains the branch commission margin table in GV and the accounting document that records it.
' GV_CustomRowCellEdit recalculates a fixed row layout each time the grid asks for a cell editor:
' first row 2's margin from its sale prices and the share in TxtSahm, then the subtotals in rows
' 6, 7 and 17 to 20. CmdDocIns_Click creates the document through A_spBranchPoorsant and shows its
' number in TxtDoc. CmdDocDel_Click deletes the document named in TxtDoc and clears its link in
' A_BranchPoorsant, with both statements in one transaction on JMPUB.Pub1.MyCn.
' FMonth_SelectedIndexChanged copies the month's first and last day into every date-range box,
' including those the detail popups query with.
Namespace RP
Partial Friend Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Recomputes totals whenever the grid requests an editor, which happens often. The calculation
    ''' depends on fixed row positions, not on row content.
    ''' </summary>
    Private Sub GV_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GV.CustomRowCellEdit
        Dim MGP, MGv, MGVB, Npm, Nsh, ZGHM, FOSM, NkF, TA, MGPP As Decimal
        If e.RowHandle = 2 AndAlso _
           JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "PriceSale_S"), 0) <> 0 AndAlso _
           JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "PriceSale_B"), 0) <> 0 Then
            ' Row 2 margin is the TxtSahm percentage of the sale-price difference: share 20,
            ' PriceSale_S 1000 and PriceSale_B 600 give 0.2*400 = 80. It runs only when both
            ' prices are nonzero.
            GV.SetRowCellValue(e.RowHandle, "Margin", _
                               Math.Round(Val(TxtSahm.Text) / 100 * (JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "PriceSale_S"), 0) - JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "PriceSale_B"), "")), 0))
            ' MarginPer is margin over PriceSale_S rounded to four places, so 80/1000 gives 0.08.
            ' The nonzero check above keeps the divisor from being zero.
            GV.SetRowCellValue(e.RowHandle, "MarginPer", Math.Round(JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "Margin"), 0) / JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "PriceSale_S"), 0), 4))
            GV.SetRowCellValue(7, "MarginPer", _
                               Math.Round(JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "Margin"), 0) / JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "PriceSale_S"), 0), 4))
        ElseIf e.Column.FieldName <> "Margin" AndAlso _
               Val(JMPUB.Tools.NullCheck(e.CellValue, "0")) <> 0 Then

        End If

        Dim iRow As Integer
        For iRow = 0 To GV.RowCount - 1
            If iRow > 2 And iRow < 6 Then
                MGv += JMPUB.Tools.NullCheck(GV.GetRowCellValue(iRow, "Margin"), 0)
            ElseIf iRow < 7 Then
                MGVB += JMPUB.Tools.NullCheck(GV.GetRowCellValue(iRow, "Margin"), 0)
            ElseIf iRow > 7 And iRow < 17 Then
                MGP += JMPUB.Tools.NullCheck(GV.GetRowCellValue(iRow, "Margin"), 0)
            ElseIf iRow = 17 Then
                MGPP += JMPUB.Tools.NullCheck(GV.GetRowCellValue(iRow, "Margin"), 0)
            End If
        Next
        GV.SetRowCellValue(6, "Margin", MGv)
        GV.SetRowCellValue(7, "MarginPer", MGVB)
        GV.SetRowCellValue(17, "MarginPer", MGP)
        ' Derived rows: with MGVB 500, MGP 200 and MGPP 50, row 18 gets 300 and row 20 gets 350.
        GV.SetRowCellValue(18, "MarginPer", MGVB - MGP)
        GV.SetRowCellValue(19, "MarginPer", MGPP)
        GV.SetRowCellValue(20, "MarginPer", MGVB - MGP + MGPP)

    End Sub

    ''' <summary>
    ''' Deletes the document named in TxtDoc and unlinks it from the branch's monthly record.
    ''' </summary>
    Private Sub CmdDocDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDocDel.Click
        Dim CSql, Msg As String
        Dim IsOK, IK As Integer
        Dim AutoFDocCode As String = ""
        Dim InvCode As Long
        Dim Int64 As Integer = 0
        Dim IsGoOn As Boolean
        Dim MTrans As SqlClient.SqlTransaction
        If TxtDoc.Text.Trim = "" Then
            MsgBox("سند حسابداری موجود نیست", MsgBoxStyle.Information)
            Exit Sub
        End If

        If txtFinancYear.Text = "" Then
            Msg = ".سال را وارد كنيد"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            txtFinancYear.Focus()
            Exit Sub
        ElseIf FMonth.Text = "" Then
            Msg = ".ماه را وارد كنيد"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            FMonth.Focus()
            Exit Sub
        ElseIf ChkComboInv.EditValue.ToString = "" Then
            Msg = "شعبه مشخص نشده است"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            ChkComboInv.Focus()
            Exit Sub
        ElseIf Not Long.TryParse(ChkComboInv.EditValue.ToString, InvCode) Then
            Msg = "شعبه مشخص نشده است"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            ChkComboInv.Focus()
            Exit Sub
        ElseIf GV.RowCount < 1 Then
            MsgBox("اقلام خالی است", MsgBoxStyle.Information)
            Exit Sub
        End If
        If (MsgBox("ایا حذف سند انجام شود ؟", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        MGrid.Enabled = False
        GroupBox1.Enabled = False

        ' Both statements below run in this transaction, so a failing step leaves the document and
        ' the link row unchanged.
        MTrans = JMPUB.Pub1.MyCn.BeginTransaction


        CSql = String.Format("dbo.A_spDeleteDoc @FinancYear = '{0}'  , @TempDocNo = {1}" _
            , txtFinancYear.Text.Replace("'", "''"), Val(TxtDoc.Text))
        IsOK = JMPUB.SQLLib.ExecuteX(CSql, False, 200, False, True, 0, MTrans)
        ' A negative result from ExecuteX is treated as failure and jumps to the rollback.
        If IsOK < 0 Then
            GoTo Jump1
        End If

        ' Clearing TempDocNo and idAutoDoc allows a new document to be created later for the same
        ' year, month and branch.
        CSql = "UPDATE dbo.A_BranchPoorsant SET TempDocNo = NULL,idAutoDoc=NULL WHERE FinancYear='{0}' and Month = {1} AND InvCode ={2}"
        CSql = String.Format(CSql, txtFinancYear.Text.Replace("'", "''"), FMonth.SelectedIndex + 1.ToString, InvCode)
        IsOK = JMPUB.SQLLib.ExecuteX(CSql, False, 200, False, True, 0, MTrans)
        If IsOK < 0 Then
            GoTo Jump1
        End If

        MTrans.Commit()

        Me.Cursor = Cursors.Default
        MGrid.Enabled = True
        GroupBox1.Enabled = True
        MsgBox(".حذف سند انجام شد", MsgBoxStyle.MsgBoxRight)
        Exit Sub
' Shared failure path: it rolls back, reports the query errors and re-enables the controls
' disabled above.
Jump1:
        If Not (MTrans Is Nothing) Then
            MTrans.Rollback()
        End If
        Me.Cursor = Cursors.Default
        DevTools.QueryErrors(False)

        Me.Cursor = Cursors.Default
        MGrid.Enabled = True
        GroupBox1.Enabled = True

    End Sub

    ''' <summary>
    ''' Creates the document for the chosen year, month and branch. It refuses when TxtDoc already
    ''' holds a number or the user lacks write access.
    ''' </summary>
    Private Sub CmdDocIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDocIns.Click

        Dim CSql, Msg As String
        Dim IsOK, IK As Integer
        Dim AutoFDocCode As Integer = 1
        Dim InvCode As Long
        Dim IsGoOn As Boolean
        Dim MTrans As SqlClient.SqlTransaction

        If UserAcR.IsWrite = False Then
            Msg = "اجازه ثبت نداريد."
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If TxtDoc.Text.Trim <> "" Then
            MsgBox("سند حسابداری موجود است", MsgBoxStyle.Information)
            Exit Sub
        End If
        If GV.RowCount < 1 Then
            MsgBox("اقلام خالی است", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtFinancYear.Text = "" Then
            Msg = ".سال را وارد كنيد"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            txtFinancYear.Focus()
            Exit Sub
        ElseIf FMonth.Text = "" Then
            Msg = ".ماه را وارد كنيد"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            FMonth.Focus()
            Exit Sub
        ElseIf ChkComboInv.EditValue.ToString = "" Then
            Msg = "شعبه مشخص نشده است"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            ChkComboInv.Focus()
            Exit Sub
        ElseIf Not Long.TryParse(ChkComboInv.EditValue.ToString, InvCode) Then
            Msg = "شعبه مشخص نشده است"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            ChkComboInv.Focus()
            Exit Sub
        ElseIf CmbDetailCode.Text.Trim = "" Then
            Msg = "طرف حساب یا مدیر شعبه مشخص نشده  است"
            JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            CmbDetailCode.Focus()
            Exit Sub

        End If
        CSql = "SELECT * FROM dbo.A_BranchPoorsant WHERE FinancYear='{0}' and Month = {1} AND InvCode ={2}"
        CSql = String.Format(CSql, txtFinancYear.Text.Replace("'", "''"), FMonth.SelectedIndex + 1.ToString, InvCode)

        ' The branch's monthly commission record must already be saved, or no document is created.
        TblPSante = JMPUB.SQLLib.SelectX(CSql, Nothing, "", True, 0, 200, False, False, 3600)
        If TblPSante.Rows.Count = 0 Then
            MsgBox("اطلاعات فوق هنوز ثبت  نشده ", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        MGrid.Enabled = False
        GroupBox1.Enabled = False

        CSql = _
            "A_spBranchPoorsant @FinancYear='{0}' , @Month = {1} , @InvCode ={2}, @SysCode ={3}, @UserCode ={4},@AutoFlag={5}"
        ' AutoFlag is sent as 0 when chkAutoDoc is ticked and as 1 otherwise.
        CSql = String.Format(CSql, txtFinancYear.Text.Replace("'", "''"), _
                             FMonth.SelectedIndex + 1.ToString, _
                             InvCode, _
                             JMPUB.Pub1.objConnect.SystemCode.ToString, _
                             JMPUB.Pub1.MyUserCode.ToString, _
                             IIf(chkAutoDoc.Checked, 0, 1).ToString)

        MTrans = JMPUB.Pub1.MyCn.BeginTransaction

        IsOK = JMPUB.SQLLib.ExecuteX(CSql, False, 0, False, True, AutoFDocCode, MTrans)

        ' A non-negative return value from the procedure is taken as the new document number and
        ' shown in TxtDoc.
        If IsOK < 0 Then GoTo Jump1

        TxtDoc.Text = IsOK.ToString()
        MTrans.Commit()

        Me.Cursor = Cursors.Default
        MGrid.Enabled = True
        GroupBox1.Enabled = True
        MsgBox(" سند مالی ثبت شد")
        Exit Sub
Jump1:
        If Not (MTrans Is Nothing) Then
            MTrans.Rollback()
        End If
        Me.Cursor = Cursors.Default
        DevTools.QueryErrors(False)

        Me.Cursor = Cursors.Default
        MGrid.Enabled = True
        GroupBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds year/mm/dd bounds for the chosen month. Months 1 to 6 end on 31, 7 to 11 on 30, and
    ''' 12 on 29. Index 7 (month 8) gives Y/08/01 to Y/08/30, and only months below 10 get a leading
    ''' zero.
    ''' </summary>
    Private Sub FMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FMonth.SelectedIndexChanged
        Dim FDateOpenFact, TDateOpenFact As String
        FDateOpenFact = txtFinancYear.Text & "/" & IIf(FMonth.SelectedIndex + 1 < 10, "0", "") & FMonth.SelectedIndex + 1 & _
                        "/01"
        TDateOpenFact = txtFinancYear.Text & "/" & IIf(FMonth.SelectedIndex + 1 < 10, "0", "") & FMonth.SelectedIndex + 1 & _
        "/" & IIf(FMonth.SelectedIndex + 1 < 7, "31", IIf(FMonth.SelectedIndex + 1 < 12, "30", "29"))


        TxtFdate.Text = FDateOpenFact
        TxtTdate.Text = TDateOpenFact

        ' Each report range, including the cheque and document ranges used by the detail popups,
        ' is reset to the same month.
        TxtFDateOpenFact.Text = FDateOpenFact
        TxtTDateOpenFact.Text = TDateOpenFact
        TxtFDateCheq.Text = FDateOpenFact
        TxtTDateCheq.Text = TDateOpenFact
        TxtFDateDocs.Text = FDateOpenFact
        TxtTDateDocs.Text = TDateOpenFact

    End Sub

End Class
End Namespace
