' Handles entry and saving of an accounting document's header and its grid of item rows, and
' prints two reports for the current document. Load sets the grid layout, the filter and the form
' state, and checks read rights; when that check fails it sets ExitForm, and Activated then closes
' the form. cmdSave_Click checks rights, the date, the grid rows and the balance, opens a
' transaction on the shared connection and hands it to save. save writes the header, retrying with
' the next TempDocNo on a duplicate key, records an A_AccAutoDocId row, and rewrites the items
' keyed by FinancYear, TempDocNo and the returned idAutoDoc.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Partial Friend Class frmAccDocuments
	Inherits DevExpress.XtraEditors.XtraForm

	Public WithEvents Report1 As AxCrystal.AxCrystalReport


    Private Sub frmAccDocuments_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Display order for grid columns: the first two positions are swapped (2, 1), and so are
        ' positions 10 and 11 (12, 11); the rest run in sequence.
        colOrder(0) = 2
        colOrder(1) = 1
        colOrder(2) = 3
        colOrder(3) = 4
        colOrder(4) = 5
        colOrder(5) = 6
        colOrder(6) = 7
        colOrder(7) = 8
        colOrder(8) = 9
        colOrder(9) = 10
        colOrder(10) = 12
        colOrder(11) = 11
        colOrder(12) = 13
        colOrder(13) = 14
        colOrder(14) = 15
        ' Resets the lock and flag arrays for indexes 0 through 20, so both must hold at least 21
        ' entries.
        For ii As Short = 0 To 20
            collock(ii) = False 'is not
            ColFlags(ii) = True
        Next

        fgList.set_ColHidden(6, True)
        fgList.set_ColHidden(7, True)
        fgList.set_ColHidden(8, True)
        fgList.set_ColHidden(9, True)
        fgList.set_ColHidden(10, True)
        fgList.set_ColHidden(13, True)
        fgList.set_ColHidden(14, True)
        fgList.set_ColHidden(15, True)

        eventFlag = False
        fgList.ExtendLastCol = True

        strMoveFilter = " select * from A_accDocuments where FinancYear = " & JMPUB.Pub1.objYear.Financyear

        DocStatus = 0

        Call JMPUB.Tools.CFP(Me)

        ExitForm = False
        ' Without read rights, Load stops here and leaves the remaining state unset; the Activated
        ' handler then closes the form.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), 20, 4116)
        If (Not UserAcR.IsRead) Then ExitForm = True : Exit Sub

        ListAfterColEdit = False
        m_AstCode = ""
        m_DetailCode = ""
        WhenExit = False

        Me.Cursor = Cursors.WaitCursor
        FinancYear.Text = JMPUB.Pub1.objYear.Financyear
        Cstate = JMPUB.Pub1.enmFormState.Normal
        TotAccLoad = False


        DocDate = JMPUB.DateConvert.DtoN(JMPUB.Pub1.curDate)
        DocModFlag = True
        A_AstDsc_Open = False
        A_DetailAccIdent_Open = False
        Me.Cursor = Cursors.Default

        Remain.Text = 0
        m_ArticleDesc = ""
        FirstLast = True
        Call SetState(Cstate)


    End Sub

    Private Sub frmAccDocuments_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' ExitForm is set only in Load, when read access is denied.
        If ExitForm Then
            Me.Close()
        End If

        If Not DocModFlag Then
            Exit Sub
        End If

    End Sub

    Private Sub SemiDocDate_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SemiDocDate.Enter
        SemiDocDate.SelectAll()

    End Sub

    Private Sub SemiDocDate_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SemiDocDate.Leave
        ' The date is validated each time focus leaves the field, and again in cmdSave_Click
        ' before saving.
        Call SemiDocDate_Valid()
    End Sub

    Private Sub SemiDocDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles SemiDocDate.KeyDown
        Dim keyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Call JMPUB.Tools.MoveHandle(CShort(keyCode))


    End Sub

    Private Sub DocDesc_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DocDesc.Enter

        DocDesc.SelectAll()
    End Sub

    Private Sub DocDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DocDesc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        ' Enter moves the user from the description straight into the grid at column 2; any other
        ' key goes to the shared navigation handler.
        If KeyCode = 13 Then 'Enter
            fgList.Enabled = True
            fgList.Focus()
            fgList.Col = 2
        Else
            JMPUB.Tools.MoveHandle(CShort(KeyCode))
        End If

    End Sub

    Private Sub TempDocNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TempDocNo.Enter

        TempDocNo.SelectAll()
        ' The status bar hint tells the user that F2 searches by permanent number; the F2 branch
        ' of TempDocNo_KeyDown handles that key.
        DevTools.stbMsg("F2 : جستجوي شماره دائم")

        Exit Sub


    End Sub

    Private Sub TempDocNo_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TempDocNo.DoubleClick

        Me.Cursor = Cursors.WaitCursor
        Call TempDocNo_Valid()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub TempDocNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TempDocNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case 13
                Me.Cursor = Cursors.WaitCursor
                Call TempDocNo_Valid()
                Me.Cursor = Cursors.Default
            Case 113 '113 = F2
                ' The search form opens modeless with only the Al option selected and the Tmp
                ' option disabled.
                Dim fa As New frmsrchTmpAl
                fa.opAl.Checked = True
                fa.opTmp.Checked = False
                fa.opTmp.Enabled = False
                fa.Show()
            Case Else
                DevTools.MoveHandleKey(CShort(KeyCode))
        End Select

    End Sub

    Sub ArticleHelp(ByRef OutDesc As TextBox)
        Dim ArtDt As DataView
        ArtDt = New DataView(JMPUB.SQLLib.UseX("A_ArticleIdent", "", Nothing, "", 0, 200, False, 3600))
        ' The help dialog opens only if the article table has at least one row; otherwise a
        ' message says no fixed article is defined.
        If ArtDt.Count = 0 Then
            Call JMPUB.Message.Msg("آرتيكل ثابتي  معرفي  نشده است", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.SystemModal)
            Exit Sub
        End If

        ' fvpArticleDesc is cleared first so a value from an earlier call is not reused; if it is
        ' still empty after the dialog, OutDesc keeps its text.
        fvpArticleDesc = ""
        Dim fa As New frmArticleHelp
        fa.ShowDialog()
        If Not fvpArticleDesc = "" Then
            OutDesc.Text = fvpArticleDesc
        End If

    End Sub

    ''' <summary>
    ''' Returns True only after the header, the A_AccAutoDocId row and the grid items are all
    ''' written; on any failure it returns False, and the caller rolls back tr.
    ''' </summary>
    Private Function save(ByVal tr As SqlTransaction) As Boolean
        Err.Clear()
        On Error GoTo L1

        save = False

        Dim time As Double
        Dim map As String

        ' Loads the header row that matches the current year and TempDocNo; in Edit mode, row 0 of
        ' this view is the row that is rewritten.
        A_AccDocuments = New DataView(JMPUB.SQLLib.UseX("A_AccDocuments", "FinancYear = " & JMPUB.Pub1.objYear.Financyear & " AND TempDocNo = " & CStr(Val(TempDocNo.Text)), Nothing, "", 0, 200, False, 3600))
        Dim check As Boolean
        check = False
        time = DateAndTime.Timer
        ' Keeps retrying for at most five seconds of Timer time, so a run of duplicate numbers
        ' cannot loop forever.
        Do While check = False And (DateAndTime.Timer - time) < 5
            With A_AccDocuments
                If Cstate = JMPUB.Pub1.enmFormState.Add Then
                    .AddNew()
                End If
                A_AccDocuments(0)("Financyear") = FinancYear.Text
                A_AccDocuments(0)("TempDocNo") = TempDocNo.Text
                A_AccDocuments(0)("DocDesc") = DocDesc.Text
                A_AccDocuments(0)("DocDate") = DocDate
                A_AccDocuments(0)("strDocDate") = JMPUB.DateConvert.NtoD(DocDate)
                A_AccDocuments(0)("AlDocNo") = 0
                A_AccDocuments(0)("TotalDocNo") = 0
                A_AccDocuments(0)("AutoFlag") = AutoFlag
                A_AccDocuments(0)("SystemCode") = JMPUB.Pub1.enmSystemCode.SanadErcal
                A_AccDocuments(0)("UserCode") = JMPUB.Pub1.MyUserCode
                ' The approving user is recorded only when the status combo is at index 2;
                ' otherwise the column is written as NULL.
                A_AccDocuments(0)("OKUserCode") = IIf(cmbDocStatus.SelectedIndex = 2, JMPUB.Pub1.MyUserCode, DBNull.Value)

                ' add data to buffer whit out save dara in sql server

                On Error Resume Next
                ' The header set above is written to the table here: inserted when new, rewritten on edit.
                Dim cmdDoc As New SqlCommand(If(Cstate = JMPUB.Pub1.enmFormState.Add, "Insert Into A_AccDocuments (Financyear, TempDocNo, DocDesc, DocDate, strDocDate, AlDocNo, TotalDocNo, AutoFlag, SystemCode, UserCode, OKUserCode) Values (@Financyear, @TempDocNo, @DocDesc, @DocDate, @strDocDate, @AlDocNo, @TotalDocNo, @AutoFlag, @SystemCode, @UserCode, @OKUserCode)",
                    "Update A_AccDocuments Set DocDesc = @DocDesc, DocDate = @DocDate, strDocDate = @strDocDate, AlDocNo = @AlDocNo, TotalDocNo = @TotalDocNo, AutoFlag = @AutoFlag, SystemCode = @SystemCode, UserCode = @UserCode, OKUserCode = @OKUserCode Where Financyear = @Financyear And TempDocNo = @TempDocNo"), JMPUB.Pub1.MyCn, tr)
                For Each fld As String In {"Financyear", "TempDocNo", "DocDesc", "DocDate", "strDocDate", "AlDocNo", "TotalDocNo", "AutoFlag", "SystemCode", "UserCode", "OKUserCode"}
                    cmdDoc.Parameters.AddWithValue("@" & fld, A_AccDocuments(0)(fld))
                Next
                cmdDoc.ExecuteNonQuery()
                A_AccDocuments(0).EndEdit()
                .Table.AcceptChanges()
            End With
            If Err.Number = 0 Then 'check is save successful 
                check = True
                ' Only after the header write succeeds is the auto-document row inserted; an
                ' ExecuteX result of -1 counts as failure.
                map = "Insert Into A_AccAutoDocId ( DocDate, UserCode, DocOpCode, SysCode, FinancYear, TempDocNo) " & " Values (" & CStr(DocDate) & "," & JMPUB.Pub1.MyUserCode & "," & CStr(1000) & "," & CStr(JMPUB.Pub1.objConnect.SystemCode) & ",'" & Replace(CStr(FinancYear.Text), "'", "''") & "'," & CStr(Val(TempDocNo.Text)) & ")"
                If JMPUB.SQLLib.ExecuteX(map, False, 200, False, True, 1, Nothing) = -1 Then
                    GoTo L1
                End If

                Dim dtAutoDoc As DataView
                ' Reads back the idAutoDoc that belongs to this year and TempDocNo; it becomes
                ' part of each item row's key, and it falls back to 0 when no row is found.
                dtAutoDoc = New DataView(JMPUB.SQLLib.SelectX("SELECT idAutoDoc FROM    A_AccAutoDocId WHERE  FinancYear = '" & Replace(Trim(FinancYear.Text), "'", "''") & "' AND TempDocNo = " & CStr(Val(Trim(TempDocNo.Text))), Nothing, "", True, 0, 200, False, False, 3600))
                If dtAutoDoc.Count > 0 Then
                    IdAutoDoc_ = dtAutoDoc(0)("idAutoDoc")
                Else
                    IdAutoDoc_ = 0
                End If
                dtAutoDoc = Nothing

            ElseIf TypeOf Err.GetException() Is SqlException AndAlso CType(Err.GetException(), SqlException).Number = 2627 Then  'the number is taken: the primary key is violated

                ' Moves to the next number and tries again; for example, if "57" is taken, the
                ' text becomes 58 and the loop repeats.
                TempDocNo.Text = TempDocNo.Text + 1

                'change Text in status bar
                Dim frm = CType(System.Windows.Forms.Application.OpenForms("frmMain"), InvAcc.frmMain)
                frm.SetsbMain("...چند ثانيه صبر كنيد")

                Err.Clear()
            Else
                GoTo L1
            End If
        Loop
        'end of while
        On Error GoTo L1
        'check is save successful (True or False)
        'if save successful do the reset of work
        If Not check Then
            save = False
            Exit Function

        End If
        If Cstate = JMPUB.Pub1.enmFormState.Edit Then
            ' In Edit mode the old item rows are deleted first so that SaveFG can write the full
            ' grid again without duplicating rows.
            cond = " FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & CStr(Val(TempDocNo.Text))

            If JMPUB.SQLLib.ExecuteX(" Delete From A_AccDocItems Where " & cond, False, 200, False, True, 0, Nothing) < 0 Then
                save = False
                Exit Function
            End If

        End If

        Dim flokey As Short
        Dim KeyFields, keyVals As String
        flokey = 0
        KeyFields = "FinancYear,TempDocNo,idAutoDoc"
        ' The key values are joined with " , " in the same order as KeyFields, and SaveFG writes
        ' them with each row.
        keyVals = FinancYear.Text & " , " & TempDocNo.Text & " , " & IdAutoDoc_
        If JMPUB.SQLLib.SaveFG("A_AccDocItems", fgList, KeyFields, keyVals, "AstAccCode", "DetailAccCode", "ArticleDesc", "DebtPrice", "CredPrice", "Amount", "", "", "", "", "", "", "", "", "", 1, "", "", "", True, False, "", "", 0, "", "", "", "", "", "", Nothing) = False Then
            Exit Function
        End If
        ' This catches an error that SaveFG raised but did not report through its return value.
        If Err.Number > 0 Then
            Exit Function
        End If
        save = True
        Exit Function
L1:
        ' Reached by GoTo or by a raised error; save is still False here, so the caller rolls
        ' back.
        MsgBox(Err.Description)

    End Function

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim MyTrans As Boolean
        Dim sv As Boolean
        Dim i As Short
        i = 1
        ' The button is disabled to block a second click while saving, and each early exit below
        ' turns it back on.
        cmdSave.Enabled = False

        If AutoFlag Then
            cmdSave.Enabled = True
            Exit Sub
        End If

        ' Adding requires write rights and editing requires modify rights. Editing a document
        ' owned by another user also requires modify and write-all rights together.
        If (Cstate = JMPUB.Pub1.enmFormState.Add) And Not (UserAcR.IsWrite) Then
            Call JMPUB.Message.Msg(14, MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True

            Exit Sub
        ElseIf (Cstate = JMPUB.Pub1.enmFormState.Edit) And Not (UserAcR.IsMod) Then
            Call JMPUB.Message.Msg(15, MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
            Exit Sub
        ElseIf (Cstate = JMPUB.Pub1.enmFormState.Edit) AndAlso (A_AccDocuments(0)("UserCode") <> JMPUB.Pub1.MyUserCode) AndAlso Not (UserAcR.IsMod And UserAcR.IsWriteAll) Then
            Call JMPUB.Message.Msg(15, MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
            Exit Sub
        End If
        ' A nonzero AlDocNo means the document already has a permanent number, so it is not saved
        ' from here.
        If Val(AlDocNo.Text) Then
            cmdSave.Enabled = True
            Exit Sub
        End If

        'check modify right
        If Not DocModFlag Then
            cmdSave.Enabled = True
            Exit Sub
        End If


        A_AccDocMaxNo = New DataView(JMPUB.SQLLib.UseX("A_AccDocMaxNo", "FinancYear = " & JMPUB.Pub1.objYear.Financyear, Nothing, "", 0, 200, False, 3600))

        ' Keeps TempDocNo within range: with no max row it becomes 1; with MaxTempDocNo 40, a
        ' value of 0 or 45 becomes 41, while 12 is kept.
        If Cstate = JMPUB.Pub1.enmFormState.Add Or Cstate = JMPUB.Pub1.enmFormState.Edit Then
            If A_AccDocMaxNo.Count = 0 Then
                TempDocNo.Text = 1
            Else
                If (Val(TempDocNo.Text) = 0) Or (Val(TempDocNo.Text) > (A_AccDocMaxNo(0)("MaxTempDocNo") + 1)) Then
                    TempDocNo.Text = A_AccDocMaxNo(0)("MaxTempDocNo") + 1
                End If
            End If
        End If

        If JMPUB.Pub1.objYear.DateCorrect(SemiDocDate.Text, True) < 0 Then
            SemiDocDate.Focus()
            cmdSave.Enabled = True
            Exit Sub
        End If

        'check semidocdate must not be null
        If DocDate <= 0 Then
            Call JMPUB.Message.Msg(" تاريخ صحيح سند را وارد كنيد", MsgBoxStyle.OkOnly)
            SemiDocDate.Focus()
            cmdSave.Enabled = True
            Exit Sub
        End If

        If Len(Trim(DocDesc.Text)) = 0 Then
            DocDesc.Text = " "
        End If

        ' Row 0 is the header and the last row is the empty entry row, so at least three rows are
        ' needed for one real item; the loops below check rows 1 to Rows-2.
        If Not fgList.Rows > 2 Then
            Call JMPUB.Message.Msg("سند خالي  است", MsgBoxStyle.OkOnly)
            fgList.Focus()
            cmdSave.Enabled = True
            Exit Sub
        End If

        For i = 1 To fgList.Rows - 2
            ' A row is rejected when both amount columns (4 and 5) are zero.
            If Val(fgList.get_TextMatrix(i, 4)) = 0 And Val(fgList.get_TextMatrix(i, 5)) = 0 Then
                Call JMPUB.Message.Msg("مبلغ را وارد كنيد ", MsgBoxStyle.OkOnly)
                fgList.Focus()
                fgList.Col = 4
                fgList.Row = i
                fgList.ShowCell(i, 3)
                cmdSave.Enabled = True
                Exit Sub
            End If
        Next

        For i = 1 To fgList.Rows - 2
            If Trim(fgList.get_TextMatrix(i, 3)) = "" Then
                Call JMPUB.Message.Msg("شرح آرتيكل را وارد كنيد ", MsgBoxStyle.OkOnly)
                fgList.Focus()
                fgList.Col = 3
                fgList.Row = i
                fgList.ShowCell(i, 3)
                cmdSave.Enabled = True
                Exit Sub
            End If
        Next

        For i = 1 To fgList.Rows - 2
            ' A row is rejected when columns 6 and 1 are both zero; the message says the detail
            ' account has not been entered.
            If Val(fgList.get_TextMatrix(i, 6)) = 0 And Val(fgList.get_TextMatrix(i, 1)) = 0 Then
                Call JMPUB.Message.Msg("  تفصيل حساب معين تفصيل دار وارد نشده است ", MsgBoxStyle.OkOnly)
                fgList.Focus()
                fgList.Row = i
                fgList.Col = 1
                fgList.ShowCell(i, 1)
                cmdSave.Enabled = True
                Exit Sub
            End If
        Next

        Call calcSum()

        ' The document is saved only when Remain, after calcSum runs, unformats to zero; otherwise
        ' the not-balanced message is shown.
        If (JMPUB.Tools.PriceUnFormat(Remain.Text) = 0) Then

            Me.Cursor = Cursors.WaitCursor
            Dim tr As SqlTransaction
            ' Drops the trailing entry row so that SaveFG does not write it as an item.
            fgList.Rows = fgList.Rows - 1
            ' The transaction is opened on the shared connection and passed to save; it is
            ' committed only if save returns True and rolled back at L0 otherwise.
            tr = JMPUB.Pub1.MyCn.BeginTransaction()
            MyTrans = True
            If save(tr) Then
                tr.Commit()
                Call JMPUB.Message.Msg(1, MsgBoxStyle.Information + MsgBoxStyle.SystemModal)
                If Not FirstLast Then adcdoc.ResetCurrentItem()
                ' After a successful save the form switches to Edit, so the next save updates this
                ' document instead of inserting a new one.
                Call SetState(JMPUB.Pub1.enmFormState.Edit)
                WhenExit = False
                cmdNew.Focus()
            Else
                GoTo L0
            End If
            Me.Cursor = Cursors.Default
            Exit Sub
L0:
            If MyTrans Then
                tr.Rollback()
                MyTrans = False
            End If
            Call DevTools.QueryErrors(False)
            Me.Cursor = Cursors.Default
            cmdSave.Enabled = True
        Else
            Call JMPUB.Message.Msg(" سند بالانس نيست", MsgBoxStyle.Information + MsgBoxStyle.SystemModal)
            cmdSave.Enabled = True
        End If
    End Sub

    Private Sub cmdDetailExp_Click()

        On Error GoTo L0
        Dim dtViewName As DataView
        Dim Reppth As String
        ' The report file, its folder and the source view name come from the baseDocPatternV row
        ' for the current DocOpCode; with no row, a message is shown and no report runs.
        dtViewName = New DataView(JMPUB.SQLLib.UseX("baseDocPatternV", "opCode = " & CStr(JMPUB.Pub1.DocOpCode), Nothing, "", 0, 200, False, 3600))
        If dtViewName.Count = 0 Then
            dtViewName.Dispose()
            MsgBox("به درستي انجام نگرفته است.BaseDocPatternتنظيمات مربوط به جدول")
            Exit Sub
        End If


        crsDocAnalyz.ReportFileName = JMPUB.Pub1.objConnect.RepPath & dtViewName(0)("reportPath") & dtViewName(0)("ReportFileName")
        crsDocAnalyz.Connect = JMPUB.Pub1.objConnect.RepCon

        crsDocAnalyz.SQLQuery = "select * FROM " & dtViewName(0)("viewName") & " where FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & CStr(Val(TempDocNo.Text))


        crsDocAnalyz.RetrieveDataFiles()

        Reppth = crsDocAnalyz.get_DataFiles(0)
        ' Repoints the first data file to the current database and keeps everything from the first
        ' dot onward; for example, "OldDb.dbo.V" becomes DatabaseName & ".dbo.V".
        If InStr(1, Reppth, ".") <> 0 Then
            crsDocAnalyz.set_DataFiles(0, Trim(JMPUB.Pub1.objConnect.DatabaseName) & Mid(Reppth, InStr(1, Reppth, ".")))
        End If

        crsDocAnalyz.set_Formulas(10, "UserName ='" & JMPUB.Pub1.MyUserName & "'")
        ' Setting Action to 1 runs the report with the query and formulas set above.
        crsDocAnalyz.Action = 1
        Exit Sub
L0:
        MsgBox(Err.Description)

    End Sub

    Private Sub cmdDetailMyExp_Click()

        On Error GoTo L0

        Dim Repdt As DataView


        Repdt = New DataView(JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600))
        ' If Z_Config has no rows, Repdt(0) raises and L0 shows the error; a NULL MyDocChap gets
        ' its own message instead.
        If IsDBNull(Repdt(0)("MyDocChap")) Then
            Repdt.Dispose()
            Call JMPUB.Message.Msg("نام فايل در جدول Z_Config" & " مشخص نشده است.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim strSqlQuery As String
        ' The report file is located in Indiv\Pub, one level above RepPath.
        Report1.ReportFileName = JMPUB.Pub1.objConnect.RepPath & "\..\Indiv\Pub\" & Repdt(0)("MyDocChap")
        Report1.Connect = JMPUB.Pub1.objConnect.RepCon

        strSqlQuery = " SELECT * FROM A_AccDocChap WHERE  FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & CStr(Val(TempDocNo.Text))

        Report1.SQLQuery = strSqlQuery
        Report1.set_Formulas(0, "totalpage=" & Str(Report1.ReportLatestPage))
        ' The SumStr formula receives NtoS.NTOA of the debit total, followed by the rial suffix.
        Report1.set_Formulas(1, "SumStr = '" & NtoS.NTOA(CDbl(SumDebtPrice.Text)) & " ريال '")
        Report1.set_Formulas(10, "UserName ='" & JMPUB.Pub1.MyUserName & "'")
        Report1.Action = 1
        Repdt.Dispose()
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        Call JMPUB.Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
        Me.Cursor = Cursors.Default
    End Sub

End Class
