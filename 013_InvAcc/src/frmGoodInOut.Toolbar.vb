' Runs the toolbar of the goods receipt and delivery form and the checks that guard changing or
' deleting a document. tlbMain_ButtonClick routes each click by item name. Exit, load and modify
' ask before discarding unsaved edits. Modify and delete pass AllowForChange and then
' ModChangeAccess, which refuses when another document or an invoice was recorded from this one.
' Deletion runs DeleteProc inside one transaction on myCn, and batch generation fills columns 7 to
' 9 of vsfGoodList.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports JMPUB.Tools
Imports System.Data.SqlDbType
Imports JMPUB
Imports DevExpress.XtraEditors.CalcEdit
Imports DevExpress.XtraEditors

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub tlbMain_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TlbExit.Click, TlbPrev.Click, Tlbchap.Click, TlbDel.Click, TlbModify.Click, TlbLoad.Click, TlbLoadFrom.Click, TlbTransInfo.Click, TlbSaveAs.Click, TlbBatchGen.Click
        ' Items are matched by their Name string, so a renamed control silently stops responding.
        Select Case CType(eventSender, System.Windows.Forms.ToolStripItem).Name
            Case "TlbExit"
                ' Leaving an added or edited document with unsaved changes (ChangeFlag) needs OK;
                ' Cancel keeps the form open.
                If C_State = enmScreenState.Modify Or C_State = enmScreenState.AddNew Then
                    If ChangeFlag Then
                        If (MsgBox("آيا از تغييرات صرفنظر شود؟", MsgBoxStyle.Question + MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok) Then
                            Exit Sub
                        End If
                    End If
                End If
                Me.Close()
            Case "TlbPrev"
                RDChap(True)
            Case "Tlbchap"
                RDChap(True)
            Case "TlbLoad"
                If C_State = enmScreenState.Modify Or C_State = enmScreenState.AddNew Then
                    If ChangeFlag Then
                        If (MsgBox("آيا از تغييرات صرفنظر شود؟", MsgBoxStyle.Question + MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok) Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Once any discard is confirmed, the form is cleared and set to Load so a document
                ' number can be typed into mseRDNo.
                formClear()
                set_state(enmScreenState.Load)
                mseRDNo.Focus()
            Case "TlbDel"
                ' AllowForChange checks the year, inventory and date here; cmdDelete_Click then
                ' checks rights, confirmation and ModChangeAccess.
                If (AllowForChange(objYear.Financyear, txtInvCode.Text, mseStrDate.Text)) Then
                    cmdDelete_Click()
                End If
            Case "TlbLoadFrom"
            Case "TlbModify"
                If (AllowForChange(objYear.Financyear, txtInvCode.Text, mseStrDate.Text)) Then
                    If C_State = enmScreenState.Modify Or C_State = enmScreenState.AddNew Then
                        If ChangeFlag Then
                            If (MsgBox("آيا از تغييرات صرفنظر شود؟", MsgBoxStyle.Question + MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok) Then
                                Exit Sub
                            End If
                        End If
                    End If
                    ' ModStateChange switches to Modify only if rights and ModChangeAccess pass;
                    ' GoodInOutShow runs afterwards either way.
                    ModStateChange()
                    If Not (GoodInOutShow()) Then
                    End If
                End If
            Case "TlbTransInfo"
                If Not UserAcR.IsWrite Then
                    Msg("اجازه اصلاح نداريد")
                Else
                    Dim objForm As New frmTransInfo
                    objForm.C_State = C_State
                    Dim Str As String
                    ' The header row is found by document number, financial year, inventory code
                    ' and type; apostrophes in the year are doubled to keep the SQL literal
                    ' intact.
                    Str = "SELECT BarNo,Driver,Plak,Machine,Distance,Cost FROM GoodRecDlvH " & _
                            " WHERE RDNo =" & Val(mseRDNo.Text) & " AND FinancYear = '" & mseFinancYear.Text.Replace("'", "''") & _
                            "' AND InvCode =" & Val(txtInvCode.Text) & " AND RDType =" & varRdType.ToString
                    Dim dtb As DataTable = SelectX(Str)
                    ' frmTransInfo is used only when a header exists; NULL columns reach OutCall
                    ' as empty text or zero, and its CTGCode is copied back into cmbTypeGroups.
                    If dtb.Rows.Count > 0 Then
                        With objForm
                            .OutCall(mseRDNo.Text, mseFinancYear.Text, txtInvCode.Text, varRdType.ToString, NullCheck(dtb.Rows(0)("BarNo"), ""), NullCheck(dtb.Rows(0)("Cost"), 0), NullCheck(dtb.Rows(0)("Distance"), 0), NullCheck(dtb.Rows(0)("Machine"), ""), NullCheck(dtb.Rows(0)("Plak"), ""), NullCheck(dtb.Rows(0)("Driver"), ""), cmbTypeGroups.DataSource, cmbTypeGroups.SelectedValue, UserAcR.IsMod)
                        End With
                        cmbTypeGroups.SelectedValue = objForm.CTGCode
                    End If
                    dtb.Dispose()
                End If
            Case "TlbSaveAs"
                cmdSaveAs_Click()
            Case "TlbBatchGen"
                ' Needs at least one data row; redraw is off while rows are filled and restored
                ' afterwards.
                If vsfGoodList.Rows > 1 Then
                    Me.Cursor = Cursors.WaitCursor
                    vsfGoodList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                    Dim Sql As String
                    For i As Integer = 1 To vsfGoodList.Rows - 1
                        ' Rows with no good code in column 5 are skipped; column 7 gets the batch
                        ' number, column 8 the financial year, and column 9 is cleared.
                        If vsfGoodList.TextMatrix(i, 5).Trim <> "" Then
                            ' rr is the nearest earlier row whose good code equals this row's.
                            ' When that row already has a batch number, this row takes that
                            ' number plus one and no query is run. For example, if the first row
                            ' of a good got batch 5, the next rows of the same good get 6, 7, ...
                            Dim rr As Integer = -1
                            For j As Integer = i - 1 To vsfGoodList.FixedRows Step -1
                                ' The comparison ignores case, so codes differing only in case
                                ' share one sequence.
                                If String.Compare(vsfGoodList.TextMatrix(j, 5), vsfGoodList.TextMatrix(i, 5), True) = 0 Then rr = j : Exit For
                            Next
                            If rr > 0 And rr <> i And vsfGoodList.TextMatrix(rr, 7) <> "" Then
                                vsfGoodList.TextMatrix(i, 7) = Val(vsfGoodList.TextMatrix(rr, 7)) + 1
                                vsfGoodList.TextMatrix(i, 8) = objYear.Financyear
                                vsfGoodList.TextMatrix(i, 9) = ""
                            Else
                                ' For a good's first row, the number is one above the highest
                                ' batchNo stored in G_GoodBatch for that good and year, or 1 when
                                ' none exists; stored batches 1 to 4 give 5.
                                Sql = String.Format("SELECT (isnull(max(GB.batchNo),0) +1) As BatchNo " + _
                                                   "FROM G_GoodBatch GB " + _
                                                   "WHERE GB.GoodCode ='{1}' AND GB.FinancYear ='{0}'", objYear.Financyear, vsfGoodList.TextMatrix(i, 5).Replace("'", "''"))
                                Dim dtb As DataTable = SelectX(Sql, , , , , , False)
                                ' A missing table gives batch 1; a table with no rows leaves the
                                ' row unchanged.
                                If Not dtb Is Nothing Then
                                    If dtb.Rows.Count > 0 Then
                                        vsfGoodList.TextMatrix(i, 7) = NullCheck(dtb.Rows(0)("BatchNo"), "1")
                                        vsfGoodList.TextMatrix(i, 8) = objYear.Financyear
                                        vsfGoodList.TextMatrix(i, 9) = ""
                                    End If
                                Else
                                    vsfGoodList.TextMatrix(i, 7) = "1"
                                    vsfGoodList.TextMatrix(i, 8) = objYear.Financyear
                                    vsfGoodList.TextMatrix(i, 9) = ""
                                End If
                            End If
                        End If
                    Next
                    vsfGoodList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                    Me.Cursor = Cursors.Default
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The modify right is checked before the database checks, and the state changes only if both
    ''' pass.
    ''' </summary>
    Private Sub ModStateChange()
        If Not UserAcR.IsMod Then
            Msg("اجازه اصلاح نداريد")
            Exit Sub
        End If
        If Not ModChangeAccess() Then Exit Sub
        set_state(enmScreenState.Modify)
    End Sub

    ''' <summary>
    ''' Returns True only when nothing was recorded from this document and invaccend returns False;
    ''' each refusal is reported through PushErr and QueryErrors.
    ''' </summary>
    Private Function ModChangeAccess() As Boolean
        ModChangeAccess = False
        Dim Sql, WhereStr As String

        ' One filter identifies the document in both the view and the GoodRecDlv query below.
        WhereStr = " RDType = " & Str(varRdType) & _
                " And FinancYear = '" & mseFinancYear.Text.Replace("'", "''") & _
                "' And RDNo = " & Val(mseRDNo.Text) & _
                " AND InvCode = " & dcmInvCode.SelectedValue

        Dim dtb As DataTable = UseX("I_vwDlvRecCheck", WhereStr)

        ' Any row means a receipt or delivery (by DRType) was recorded from this document; the
        ' message names its number and warehouse.
        If dtb.Rows.Count > 0 Then
            Sql = IIf(dtb.Rows(0)("DRType") = 1, "رسيد", "تحويل") & " با شماره " & dtb.Rows(0)("DRNo") & _
                " در انبار: " & dtb.Rows(0)("DRInvName") & " بر اساس اين " & IIf(varRdType = 1, "رسيد", "تحويل") & " ثبت شده است"
            PushErr(Sql, 1)
            QueryErrors(False)
            dtb.Dispose()
            Exit Function
        End If

        ' A factBilled row joined on RD_UID means an invoice was issued from this document, which
        ' blocks the change.
        Dim dtb2 As DataTable = SelectX("select * from GoodRecDlv g inner join factBilled fb on fb.RD_UID = g.RD_UID where " & WhereStr)
        If dtb2.Rows.Count <> 0 Then
            If varRdType = 1 Then
                Sql = "براساس اين رسيد فاكتور به شماره: " & dtb2.Rows(0)("FactNo") & " صادرشده است بنابراين قابل اصلاح نيست"
                PushErr(Sql, 1)
            Else
                Sql = "براساس اين تحويل فاكتور به شماره: " & dtb2.Rows(0)("FactNo") & " صادرشده است بنابراين قابل اصلاح نيست"
                PushErr(Sql, 1)
            End If
            QueryErrors(False)
            dtb2.Dispose()
            Exit Function
        End If
        dtb2.Dispose()

        ' A True result from invaccend for the inventory and numeric date refuses the change
        ' without a message here.
        If invaccend(CShort(dcmInvCode.SelectedValue), DateConvert.DtoN(mseStrDate.Text)) Then
            Exit Function
        End If

        ' On success the date field is overwritten with SSDate(), after invaccend has used the old
        ' date.
        mseStrDate.Text = SSDate()
        Return True
    End Function

    Private Sub cmdDelete_Click()
        Dim Trans As Boolean
        Dim Step_Renamed As Int16 = 1
        On Error GoTo GoodInOutDelErr
        If Not UserAcR.IsDel Then
            Msg("اجازه حذف نداريد")
            Exit Sub
        End If
        If Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not ModChangeAccess() Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' Trans marks tr as open, so the error handler rolls back only a transaction begun and not
        ' yet finished.
        Dim tr As IDbTransaction = myCn.BeginTransaction
        Trans = True
        ' On True the delete is committed and the form moves to AddNew; on False everything is
        ' rolled back.
        If DeleteProc(Step_Renamed + 1, tr) = True Then
            tr.Commit()
            Trans = False
            Msg(4)
            set_state(enmScreenState.AddNew)
            cmdSave.Focus()
        Else
            tr.Rollback()
            Trans = False
            Msg(5)
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

GoodInOutDelErr:
        ' ADO errors are tried first, then VB errors, then a generic message, before any open
        ' transaction is undone.
        If CheckAdoErr(Err, Step_Renamed, False) = False Then
            If CheckVBErr(Step_Renamed) = False Then PushErr("CmdSave: Unknown Error! ", Step_Renamed)
        End If
        If Trans = True Then
            tr.Rollback()
            Trans = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", Step_Renamed)
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums column 13 over rows other than Row whose columns 2, 3 and 4 equal fy, BaseNo and
    ''' ItemRow; if rows 1 and 3 match with 2.5 and 4 and Row is 3, it returns 2.5. Row 0 is never
    ''' scanned.
    ''' </summary>
    Public Function BaseCompAmountInForm(ByVal fy As Int16, ByVal BaseNo As Integer, _
                                   ByVal ItemRow As Int16, ByVal Row As Int16) As Double
        Dim i As Int16
        Dim total As Double = 0
        BaseCompAmountInForm = 0
        For i = 1 To vsfGoodList.Rows - 1
            If i = Row Then Continue For
            If vsfGoodList.ValueMatrix(i, 2) = fy And _
            vsfGoodList.ValueMatrix(i, 3) = BaseNo And vsfGoodList.ValueMatrix(i, 4) = ItemRow Then
                ' The running total keeps its fractions.
                total = total + vsfGoodList.ValueMatrix(i, 13)
            End If
        Next
        BaseCompAmountInForm = total
    End Function

End Class
