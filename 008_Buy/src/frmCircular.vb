' Maintains one of three kinds of goods circular, chosen by Outcall. Each kind has a header table
' (GoodAwardH, GoodAwardRH or GoodCreditH) and a detail table of goods keyed by AId and GoodCode.
' Outcall binds HeaderSource to the chosen header table, and moving through it copies the header
' into the editors. The resulting change to txtAId reloads the detail grid through Recovery_Form
' when that box is disabled. Each detail row carries a status in its Flag column (NOEDIT on load,
' then ADD, EDIT or DELETE), which the grid events set and Save_Form reads to choose an insert,
' update or delete, all in one transaction with the header write. A search held in the shared
' Dsc_Srch object can narrow HeaderSource to the ids its query returns.
Imports JMPUB
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.Message

Friend Class frmCircular
    ''' <summary>
    ''' Set only in Outcall; each Select Case below keys off it to pick the header table and its
    ''' matching detail table.
    ''' </summary>
    Private CallType_ As JMPUB.Pub1.enmCircular
    ''' <summary>
    ''' Rights for the circular activity, read in frmCircular_Load; IsWrite gates New, copy-as-new
    ''' and Save, and IsDel gates Delete.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Column indexes of FlexDetail. ReportFG_ThisForm fills columns by their Name, while Save_Form
    ''' and the grid events read them by these indexes, so names and positions must stay aligned;
    ''' several handlers use the literals 1 and 4 for ClGoodCode and ClFlag.
    ''' </summary>
    Const ClRowId As Short = 0
    Const ClGoodCode As Short = 1
    Const Clgcount As Short = 2
    Const Clgaward As Short = 3
    Const ClFlag As Short = 4
    Const ClAId As Short = 5
    ''' <summary>
    ''' Last search description, restored into Dsc_Srch before the report generator opens;
    ''' FilCaption becomes the form title after filtering.
    ''' </summary>
    Dim OldfvpDesc As String
    Dim FilCaption As String
    ''' <summary>
    ''' Entry point: records the circular kind, titles the form and binds HeaderSource to that
    ''' kind's header table sorted on AId. It then loads the goods picker and the branch-group list
    ''' and shows the form non-modally.
    ''' </summary>
    Sub Outcall(ByVal pCallType As JMPUB.Pub1.enmCircular)
        Select Case pCallType
            Case JMPUB.Pub1.enmCircular.GoodinAward
                CallType_ = JMPUB.Pub1.enmCircular.GoodinAward
                Me.Text = "بخشنامه تعدادی جایزه"
                HeaderSource.DataSource = UseX("GoodAwardH", , , "AId", , 200)
            Case JMPUB.Pub1.enmCircular.GoodinAwardR
                CallType_ = JMPUB.Pub1.enmCircular.GoodinAwardR
                Me.Text = "بخشنامه ریالی جایزه"
                HeaderSource.DataSource = UseX("GoodAwardRH", , , "AId", , 200)
            Case JMPUB.Pub1.enmCircular.GoodinCredit
                CallType_ = JMPUB.Pub1.enmCircular.GoodinCredit
                Me.Text = "بخشنامه فرجه"
                HeaderSource.DataSource = UseX("GoodCreditH", , , "AId", , 200)
        End Select

        ' Only goods of category 11 are offered for picking, keyed by GoodCode.
        GoodSource.DataSource = SelectX("Select GoodCode,GoodName,CountUnit From Good where catcode =11", , "GoodCode")
        Inv.DataSource = UseX("I_InvClass")
        Me.Show()
    End Sub


    ''' <summary>
    ''' Copies the current header row into the editors, converting stored date numbers with NtoD and
    ''' showing a null Aref as blank. Setting txtAId.Text raises txtAId_TextChanged, which reloads
    ''' the detail grid when the box is disabled, so browsing headers keeps the grid in step.
    ''' </summary>
    Private Sub HeaderSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderSource.CurrentChanged
        txtAId.Text = HeaderSource.Current("AId")
        mskindate.Text = NtoD(HeaderSource.Current("InDate"))
        mskFromdate.Text = NtoD(HeaderSource.Current("FromDate"))
        mskTodate.Text = NtoD(HeaderSource.Current("ToDate"))
        txtAref.Text = NullCheck(HeaderSource.Current("Aref"), "")
        Inv.SelectedValue = HeaderSource.Current("InvClass")
    End Sub

    ''' <summary>
    ''' Refills FlexDetail with the detail rows of header AId, each flagged NOEDIT through the query
    ''' alias so Save_Form skips them until edited. With an active search (fvpCond not blank) it
    ''' instead runs the query held in fvpDesc, collects its distinct ids, filters HeaderSource to
    ''' them and loads the details of whichever header is then current; the AId argument is not used
    ''' in that branch.
    ''' </summary>
    Private Sub Recovery_Form(ByVal AId As Integer)

        ' Rows = 1 keeps only the fixed header row, dropping every detail row together with its
        ' flags.
        FlexDetail.Rows = 1
        FlexDetail.Rows = 1
        ' Turns a Nothing condition into an empty string so the Trim below cannot fail.
        Dsc_Srch.fvpCond = IIf(IsNothing(Dsc_Srch.fvpCond), "", Dsc_Srch.fvpCond)

        If Dsc_Srch.fvpCond Is Nothing Or Dsc_Srch.fvpCond.Trim = "" Then
            Select Case CallType_
                Case JMPUB.Pub1.enmCircular.GoodinAward
                    ' Ordered by GoodCode; the 'NOEDIT' alias reaches the grid only if one of its
                    ' columns is named Flag.
                    ReportFG_ThisForm("Select *,'NOEDIT' as Flag From GoodAward", FlexDetail, "AId = " & AId.ToString(), , , , , , "GoodCode")
                Case JMPUB.Pub1.enmCircular.GoodinAwardR
                    ReportFG_ThisForm("Select *,'NOEDIT' as Flag From GoodAwardR", FlexDetail, "AId = " & AId.ToString(), , , , , , "GoodCode")
                Case JMPUB.Pub1.enmCircular.GoodinCredit
                    ReportFG_ThisForm("Select *,'NOEDIT' as Flag From GoodCredit", FlexDetail, "AId = " & AId.ToString(), , , , , , "GoodCode")
            End Select
        Else
            Dim ds As DataTable
            Dim AIdlist As String


            Select Case CallType_
                Case JMPUB.Pub1.enmCircular.GoodinAward
                    ' The search query is wrapped as a derived table, and the id column read
                    ' differs per kind (Aid, ARid, CAid), so the search must expose that column.
                    ' ConvertTblToSTr's text is placed inside In ( ... ). When no ids match, the
                    ' filter is left unchanged and the grid stays empty.
                    ds = SelectX("Select Distinct Aid " & "   From (" & Dsc_Srch.fvpDesc & ") T", , "", , , 200)
                    If ds.Rows.Count > 0 Then
                        AIdlist = ConvertTblToSTr(ds)
                        HeaderSource.Filter = "Aid In ( " & AIdlist & " )"
                        ' Setting the filter can move the current header, so the AId is read from
                        ' HeaderSource after filtering.
                        ReportFG_ThisForm("Select *,'NOEDIT' as Flag From GoodAward", FlexDetail, "AId = " & HeaderSource.Current("AId").ToString(), , , , , , "GoodCode")
                    End If
                Case JMPUB.Pub1.enmCircular.GoodinAwardR
                    ds = SelectX("Select Distinct ARid " & "   From (" & Dsc_Srch.fvpDesc & ") T", , "", , , 200)
                    If ds.Rows.Count > 0 Then
                        AIdlist = ConvertTblToSTr(ds)
                        HeaderSource.Filter = "Aid In ( " & AIdlist & " )"
                        ReportFG_ThisForm("Select *,'NOEDIT' as Flag From GoodAwardR", FlexDetail, "AId = " & HeaderSource.Current("AId").ToString(), , , , , , "GoodCode")
                    End If
                Case JMPUB.Pub1.enmCircular.GoodinCredit
                    ds = SelectX("Select Distinct CAid " & "   From (" & Dsc_Srch.fvpDesc & ") T", , "", , , 200)
                    If ds.Rows.Count > 0 Then
                        AIdlist = ConvertTblToSTr(ds)
                        HeaderSource.Filter = "Aid In ( " & AIdlist & " )"
                        ReportFG_ThisForm("Select *,'NOEDIT' as Flag From GoodCredit", FlexDetail, "AId = " & HeaderSource.Current("AId").ToString(), , , , , , "GoodCode")
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Validates the header editors and the flagged detail rows, then in one transaction inserts or
    ''' updates the header and applies each row's flag to the detail table. On success it reloads
    ''' the header list and returns to the saved circular. A runtime error, or a negative result
    ''' from the header write, rolls back and reports through PushErr and QueryErrors.
    ''' </summary>
    Private Sub Save_Form(ByRef fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        Dim Query As String
        Dim RowId As Integer
        Dim IsTr As Boolean
        Dim ErrLevel As Short
        On Error GoTo ErrHand
        ' A negative DtoN result counts as an invalid date; the three date editors are checked in
        ' turn and focus goes to the first bad one.
        If DtoN(mskindate.Text) < 0 Then
            MsgBox("تاریخ اشتباه است")
            mskindate.Focus()
            Exit Sub
        End If
        If DtoN(mskFromdate.Text) < 0 Then
            MsgBox("تاریخ  شروع اشتباه است")
            mskFromdate.Focus()
            Exit Sub
        End If
        If DtoN(mskTodate.Text) < 0 Then
            MsgBox("تاریخ  پایان اشتباه است")
            mskTodate.Focus()
            Exit Sub
        End If
        ' A blank reference is saved as 0 rather than rejected.
        If Trim(txtAref.Text) = "" Then
            txtAref.Text = "0"
        End If
        If Not IsNumeric(txtAref.Text) Then
            MsgBox("عطف اشتباه است")
            txtAref.Focus()
            Exit Sub
        End If
        If Inv.SelectedIndex = -1 Then
            MsgBox("گروه شعب مشخص گردد")
            Exit Sub
        End If

        ' Row 0 is the fixed header, so fewer than 2 rows means there are no detail lines.
        If FlexDetail.Rows < 2 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Sub
        End If
        Dim XArefId As String
        ' The id box holds either the new-circular marker set by the New commands or an existing
        ' numeric id; anything else is refused.
        XArefId = txtAId.Text
        If XArefId <> "جدید" And Not IsNumeric(XArefId) Then
            MsgBox("بخش نامه فوق موجود نیست")
            Exit Sub
        End If
        IsTr = True
        ' Commits a cell still being edited, so its AfterEdit flag and value are in place before
        ' the checks and writes.
        FlexDetail.FinishEditing()
        ' Only rows that will be written (EDIT or ADD) need a numeric count and award; NOEDIT and
        ' DELETE rows are not checked.
        For RowId = 1 To fgList.Rows - 1
            If (fgList.TextMatrix(RowId, ClFlag) = "EDIT" Or fgList.TextMatrix(RowId, ClFlag) = "ADD") And Not (IsNumeric(fgList.TextMatrix(RowId, Clgcount)) And IsNumeric(fgList.TextMatrix(RowId, Clgaward))) Then
                MsgBox("مقدار اقلام اشتباه است")
                Exit Sub
            End If
        Next
        Dim MyTrans As SqlClient.SqlTransaction
        ' The transaction runs on the shared connection Pub1.MyCn; IsTr tells the error path that
        ' a rollback is due.
        MyTrans = JMPUB.Pub1.MyCn.BeginTransaction
        Dim Ret As Long
        Dim dtX As DataTable
        Select Case CallType_
            Case JMPUB.Pub1.enmCircular.GoodinAward
                If XArefId = "جدید" Then
                    ' A new id is the header table's current maximum plus one, read inside the
                    ' transaction, and an empty table (Max gives NULL) starts at 1. For example, a
                    ' highest AId of 41 gives 42. The same id is then used for every detail row
                    ' inserted below.
                    dtX = SelectX("Select Max(AId) As AId From GoodAwardH ", MyTrans)
                    If IsDBNull(dtX.Rows(0)("AId")) Then
                        XArefId = "1"
                    Else
                        XArefId = (dtX.Rows(0)("AId") + 1).ToString
                    End If
                    Query = " INSERT INTO  GoodAwardH (AID,InDate,FromDate,ToDate,InvClass,Aref) VALUES ("
                    Query = Query & ToSqlNumber(XArefId) & "," & DtoN(mskindate.Text) & "," & DtoN(mskFromdate.Text) & "," & DtoN(mskTodate.Text) & "," & Inv.SelectedValue & "," & ToSqlNumber(Me.txtAref.Text) & ")"
                Else
                    ' An existing circular keeps its AId; only its dates, branch group and
                    ' reference are rewritten.
                    Query = " UPDATE GoodAwardH SET "
                    Query = Query & "InDate =" & DtoN(mskindate.Text) & ", FromDate =" & DtoN(mskFromdate.Text) & ", ToDate =" & DtoN(mskTodate.Text) & ", InvClass =" & Inv.SelectedValue & ", Aref =" & ToSqlNumber(Me.txtAref.Text)
                    Query = Query & " Where AId =" & ToSqlNumber(XArefId)
                End If
            Case JMPUB.Pub1.enmCircular.GoodinAwardR
                If XArefId = "جدید" Then
                    dtX = SelectX("Select Max(AId) As AId From GoodAwardRH ", MyTrans)
                    If IsDBNull(dtX.Rows(0)("AId")) Then
                        XArefId = "1"
                    Else
                        XArefId = (dtX.Rows(0)("AId") + 1).ToString
                    End If
                    Query = " INSERT INTO  GoodAwardRH (AID,InDate,FromDate,ToDate,InvClass,Aref) VALUES ("
                    Query = Query & ToSqlNumber(XArefId) & "," & DtoN(mskindate.Text) & "," & DtoN(mskFromdate.Text) & "," & DtoN(mskTodate.Text) & "," & Inv.SelectedValue & "," & ToSqlNumber(Me.txtAref.Text) & ")"
                Else
                    Query = " UPDATE GoodAwardRH SET "
                    Query = Query & "InDate =" & DtoN(mskindate.Text) & ", FromDate =" & DtoN(mskFromdate.Text) & ", ToDate =" & DtoN(mskTodate.Text) & ", InvClass =" & Inv.SelectedValue & ", Aref =" & ToSqlNumber(Me.txtAref.Text)
                    Query = Query & " Where AId =" & ToSqlNumber(XArefId)
                End If
            Case JMPUB.Pub1.enmCircular.GoodinCredit
                If XArefId = "جدید" Then
                    dtX = SelectX("Select Max(AId) As AId From GoodCreditH ", MyTrans)
                    If IsDBNull(dtX.Rows(0)("AId")) Then
                        XArefId = "1"
                    Else
                        XArefId = (dtX.Rows(0)("AId") + 1).ToString
                    End If
                    Query = " INSERT INTO  GoodCreditH (AID,InDate,FromDate,ToDate,InvClass,Aref) VALUES ("
                    Query = Query & ToSqlNumber(XArefId) & "," & DtoN(mskindate.Text) & "," & DtoN(mskFromdate.Text) & "," & DtoN(mskTodate.Text) & "," & Inv.SelectedValue & "," & ToSqlNumber(Me.txtAref.Text) & ")"
                Else
                    Query = " UPDATE GoodCreditH SET "
                    Query = Query & "InDate =" & DtoN(mskindate.Text) & ", FromDate =" & DtoN(mskFromdate.Text) & ", ToDate =" & DtoN(mskTodate.Text) & ", InvClass =" & Inv.SelectedValue & ", Aref =" & ToSqlNumber(Me.txtAref.Text)
                    Query = Query & " Where AId =" & ToSqlNumber(XArefId)
                End If
        End Select


        ' Only a negative result from the header write aborts here, jumping straight to
        ' RollbackTrans and skipping the error classification under ErrHand.
        Ret = ExecuteX(Query, , , False, True, , MyTrans)
        If Ret < 0 Then GoTo RollbackTrans

        ' Each detail row is handled by its flag. NOEDIT is skipped, and DELETE without an AId is
        ' a row added and removed before saving, so nothing is sent. DELETE with an AId deletes by
        ' AId and GoodCode, EDIT with an AId updates count and award, and ADD (or EDIT without an
        ' AId) inserts under XArefId.
        For RowId = 1 To fgList.Rows - 1

            If fgList.TextMatrix(RowId, ClFlag) = "NOEDIT" Then
                GoTo Nextrow
            End If
            If fgList.TextMatrix(RowId, ClFlag) = "DELETE" And fgList.TextMatrix(RowId, ClAId) = "" Then
                GoTo Nextrow
            End If
            If fgList.TextMatrix(RowId, ClFlag) = "DELETE" And fgList.TextMatrix(RowId, ClAId) <> "" Then
                Select Case CallType_
                    Case JMPUB.Pub1.enmCircular.GoodinAward
                        Query = "DELETE From GoodAward Where AId=" & ToSqlNumber(fgList.TextMatrix(RowId, ClAId)) & "And GoodCode =" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode))
                    Case JMPUB.Pub1.enmCircular.GoodinAwardR
                        Query = "DELETE From GoodAwardR Where AId=" & ToSqlNumber(fgList.TextMatrix(RowId, ClAId)) & "And GoodCode =" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode))
                    Case JMPUB.Pub1.enmCircular.GoodinCredit
                        Query = "DELETE From GoodCredit Where AId=" & ToSqlNumber(fgList.TextMatrix(RowId, ClAId)) & "And GoodCode =" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode))
                End Select
                Ret = ExecuteX(Query, , , , , , MyTrans)
            ElseIf fgList.TextMatrix(RowId, ClFlag) = "EDIT" And fgList.TextMatrix(RowId, ClAId) <> "" Then
                Select Case CallType_
                    Case JMPUB.Pub1.enmCircular.GoodinAward
                        Query = "UPDATE GoodAward SET  gcount=" & ToSqlNumber(fgList.TextMatrix(RowId, Clgcount)) & " ,gaward=" & ToSqlNumber(fgList.TextMatrix(RowId, Clgaward)) & " WHERE AId=" & ToSqlNumber(fgList.TextMatrix(RowId, ClAId)) & "And GoodCode =" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode))
                    Case JMPUB.Pub1.enmCircular.GoodinAwardR
                        Query = "UPDATE GoodAwardR SET  gcount=" & ToSqlNumber(fgList.TextMatrix(RowId, Clgcount)) & " ,gaward=" & ToSqlNumber(fgList.TextMatrix(RowId, Clgaward)) & " WHERE AId=" & ToSqlNumber(fgList.TextMatrix(RowId, ClAId)) & "And GoodCode =" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode))
                    Case JMPUB.Pub1.enmCircular.GoodinCredit
                        Query = "UPDATE GoodCredit SET  gcount=" & ToSqlNumber(fgList.TextMatrix(RowId, Clgcount)) & " ,gaward=" & ToSqlNumber(fgList.TextMatrix(RowId, Clgaward)) & " WHERE AId=" & ToSqlNumber(fgList.TextMatrix(RowId, ClAId)) & "And GoodCode =" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode))
                End Select
                Ret = ExecuteX(Query, , , , , , MyTrans)
            ElseIf fgList.TextMatrix(RowId, ClFlag) = "EDIT" Or fgList.TextMatrix(RowId, ClFlag) = "ADD" Then
                Select Case CallType_
                    Case JMPUB.Pub1.enmCircular.GoodinAward
                        Query = "INSERT GoodAward( GoodCode,gcount,gaward,AId) Values(" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode)) & ", " & ToSqlNumber(fgList.TextMatrix(RowId, Clgcount)) & " ," & ToSqlNumber(fgList.TextMatrix(RowId, Clgaward)) & " ," & ToSqlNumber(XArefId) & ")"
                    Case JMPUB.Pub1.enmCircular.GoodinAwardR
                        Query = "INSERT GoodAwardR( GoodCode,gcount,gaward,AId) Values(" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode)) & ", " & ToSqlNumber(fgList.TextMatrix(RowId, Clgcount)) & " ," & ToSqlNumber(fgList.TextMatrix(RowId, Clgaward)) & " ," & ToSqlNumber(XArefId) & ")"
                    Case JMPUB.Pub1.enmCircular.GoodinCredit
                        Query = "INSERT GoodCredit( GoodCode,gcount,gaward,AId) Values(" & ToSqlNumber(fgList.TextMatrix(RowId, ClGoodCode)) & ", " & ToSqlNumber(fgList.TextMatrix(RowId, Clgcount)) & " ," & ToSqlNumber(fgList.TextMatrix(RowId, Clgaward)) & " ," & ToSqlNumber(XArefId) & ")"
                End Select
                Ret = ExecuteX(Query, , , , , , MyTrans)
            Else

            End If
Nextrow:
        Next
        ' Commit comes only after the header and every flagged row have been sent.
        MyTrans.Commit()
        IsTr = False
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        ' The header list is reloaded so a new id appears, then positioned on the saved id; the
        ' CurrentChanged this raises refreshes the editors and can refresh the grid through
        ' txtAId_TextChanged.
        Select Case CallType_
            Case JMPUB.Pub1.enmCircular.GoodinAward
                HeaderSource.DataSource = UseX("GoodAwardH", , , "AId", , 200)
                HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", XArefId)
            Case JMPUB.Pub1.enmCircular.GoodinAwardR
                HeaderSource.DataSource = UseX("GoodAwardRH", , , "AId", , 200)
                HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", XArefId)
            Case JMPUB.Pub1.enmCircular.GoodinCredit
                HeaderSource.DataSource = UseX("GoodCreditH", , , "AId", , 200)
                HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", XArefId)
        End Select


        Exit Sub
ErrHand:
        ' Runtime errors are classified first as ADO errors, then as VB errors, with a generic
        ' message when neither applies.
        If Not CheckAdoErr(Err, ErrLevel) Then
            If Not (CheckVBErr(ErrLevel)) Then PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If
' Shared rollback path for runtime errors and a failed header write. It rolls back only while the
' transaction is open, then shows the queued messages.
RollbackTrans:
        If IsTr Then
            MyTrans.Rollback()
            IsTr = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        QueryErrors()
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Normalises number text into invariant form for splicing into SQL, so the decimal separator
    ''' is always a dot. NumberStyles.Float accepts a sign, a point, an exponent and surrounding
    ''' spaces, but not group separators: "1e3" becomes "1000" and " 2.5 " becomes "2.5". "1,000" or
    ''' plain text throws FormatException, which Save_Form's handler turns into a rolled-back save.
    ''' </summary>
    Private Function ToSqlNumber(ByVal value As String) As String
        Return Decimal.Parse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Fills VSList from a query built as viewName, then " Where " with Cluase, then " Order By "
    ''' with OrderCluase, each part added only when non-empty. Grid columns are matched to result
    ''' fields by column Name: blank-named columns are skipped, a column named RowId gets the line
    ''' number, and others get the trimmed field text, or blank for NULL. Returns True on success
    ''' and False after reporting an error.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef OrderCluase As String = "") As Boolean
        ReportFG_ThisForm = False

        Dim LineId As Integer
        Dim mQuery As String
        Dim ds As DataTable
        Dim mStr As String
        Dim ID As Integer
        Dim mrow As Short

        On Error GoTo ErrHand
        If Not (Append) Then
            mrow = 0
        Else
            ' With Append, new lines start after the existing rows instead of replacing them.
            mrow = VSList.Rows - 1
        End If

        If TableNameFlag Then
            mQuery = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            mQuery = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If


        If TableNameFlag Then
            mQuery = mQuery & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        Else
            mQuery = mQuery & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        End If


        If Not (pTimeOut < 0) Then
        End If

        If UseSecondCnn Then
            ds = SelectX(mQuery, , , True, , 200, True)
        Else
            ds = SelectX(mQuery, , , True, , 200, False)
        End If

        VSList.Rows = ds.Rows.Count + mrow + 1
        LineId = 1 + mrow
        For Each Drw As DataRow In ds.Rows
            For ID = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(ID).Name) <> "" Then
                    If Trim(VSList.ColumnCollection(ID).Name) = "RowId" Then
                        VSList(LineId, ID) = LineId
                    Else
                        ' A grid column whose Name has no matching field raises an error here,
                        ' which the handler reports as a missing field using the ColKey of the
                        ' column reached.
                        If Not IsDBNull(Drw(Trim(VSList.ColumnCollection(ID).Name))) Then
                            mStr = Trim(Drw(Trim(VSList.ColumnCollection(ID).Name)))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, LineId, ID, LineId, ID) = mStr
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, LineId, ID, LineId, ID) = ""
                        End If
                    End If
                End If
            Next
            LineId = LineId + 1
        Next
        ds.Dispose()
        VSList.Rows = LineId
        Return (True)
ErrHand:

        If ErrLevel > 0 Then

            If Not CheckAdoErr(Err, ErrLevel) Then
                If Not (CheckVBErr(ErrLevel)) Then PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
            PushErr("Field ( " & Trim(VSList.ColKey(ID)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If


        ' The function value is still False here, because it is set True only on the success path.
        Return (ReportFG_ThisForm)
    End Function
    ''' <summary>
    ''' Prepares a blank circular: the id box gets the marker Save_Form treats as new, the entry and
    ''' start dates take the current date, and the grid is emptied. The branch group keeps its
    ''' previous selection.
    ''' </summary>
    Private Sub ToolStripNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripNew.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه جدید نداريد")
        Else
            txtAId.Text = "جدید"
            mskindate.Text = Pub1.curDate
            mskFromdate.Text = Pub1.curDate
            FlexDetail.Rows = 1
            txtAref.Text = ""
            mskTodate.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Enter in the goods picker appends a detail row holding the picked good's code (FlexGood
    ''' column 0) in the GoodCode column, flagged ADD so Save_Form inserts it. The new row is
    ''' scrolled into view and made current.
    ''' </summary>
    Private Sub FlexGood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlexGood.KeyDown
        If e.KeyCode = Keys.Enter Then
            FlexDetail.Rows = FlexDetail.Rows + 1
            FlexDetail.TopRow = FlexDetail.Rows - 1
            FlexDetail.Row = FlexDetail.Rows - 1
            FlexDetail.TextMatrix(FlexDetail.BottomRow, 1) = FlexGood(FlexGood.Row, 0)
            FlexDetail.TextMatrix(FlexDetail.BottomRow, 4) = "ADD"

        End If
        If e.KeyCode = Keys.Delete Then
        End If
    End Sub

    ''' <summary>
    ''' An edit to a loaded row marks it EDIT, while a row still flagged ADD keeps that flag so it
    ''' is inserted rather than updated.
    ''' </summary>
    Private Sub FlexDetail_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.AfterEdit
        If FlexDetail(e.Row, 4) <> "ADD" Then
            FlexDetail.TextMatrix(e.Row, 4) = "EDIT"
        End If

    End Sub


    ''' <summary>
    ''' The row is not removed: it is hidden, flagged DELETE and the removal cancelled, so Save_Form
    ''' still has its AId and GoodCode to delete it from the table.
    ''' </summary>
    Private Sub FlexDetail_BeforeDeleteRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.BeforeDeleteRow
        FlexDetail.RowHidden(FlexDetail.Row) = True
        FlexDetail.TextMatrix(FlexDetail.Row, 4) = "DELETE"
        e.Cancel = True
    End Sub


    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد")
        Else
            Save_Form(FlexDetail)
        End If

    End Sub

    ''' <summary>
    ''' Reloads the grid only when the box is disabled, meaning its text came from the header
    ''' binding rather than from typing after TlbLoad, and the text is a numeric id. The
    ''' new-circular marker or a partly typed id therefore does not trigger a load.
    ''' </summary>
    Private Sub txtAId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAId.TextChanged
        If txtAId.Text <> "جدید" And IsNumeric(txtAId.Text) And Not txtAId.Enabled Then
            Recovery_Form(HeaderSource.Current("AId"))
        End If
    End Sub

    ''' <summary>
    ''' After permission, id and confirmation checks, deletes the current circular's header row
    ''' inside a transaction, then reloads the header list and moves back one position. The reload
    ''' runs whether or not the user confirmed.
    ''' </summary>
    Private Sub ToolStripDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDelete.Click
        Dim Query As String
        Dim IsTr As Boolean
        Dim ErrLevel As Short
        Dim MyTrans As SqlClient.SqlTransaction
        If Not UserAcR.IsDel Then
            Msg("اجازه حذف نداريد")
            Exit Sub
        End If
        If txtAId.Text = "جدید" Then
            MsgBox("بخش نامه فوق هنوز ثبت نشده است")
            Exit Sub
        End If
        If Not IsNumeric(txtAId.Text) Then
            MsgBox("بخش نامه فوق موجود نیست")
            Exit Sub
        End If
        If MsgBox("آیا میخواهید بخش نامه فوق حذف گردد؟", vbYesNo, "توجه") = vbYes Then
            MyTrans = JMPUB.Pub1.MyCn.BeginTransaction
            IsTr = True
            Select Case CallType_
                Case JMPUB.Pub1.enmCircular.GoodinAward
                    ' The id is taken straight from the box, which was checked to be numeric
                    ' above.
                    Query = "Delete From GoodAwardH Where AId =" & txtAId.Text
                Case JMPUB.Pub1.enmCircular.GoodinAwardR
                    Query = "Delete From GoodAwardRH Where AId =" & txtAId.Text
                Case JMPUB.Pub1.enmCircular.GoodinCredit
                    Query = "Delete From GoodCreditH Where AId =" & txtAId.Text
            End Select

            ' ErrHand is reached only through this negative-result check, since no On Error
            ' statement is active in this handler.
            If ExecuteX(Query, , , , , , MyTrans) < 0 Then GoTo ErrHand
            MyTrans.Commit()
            IsTr = False
            MsgBox("حذف انجام شد")
        End If

        Select Case CallType_
            Case JMPUB.Pub1.enmCircular.GoodinAward
                HeaderSource.DataSource = UseX("GoodAwardH", , , "AId", , 200)
                HeaderSource.MovePrevious()
            Case JMPUB.Pub1.enmCircular.GoodinAwardR
                HeaderSource.DataSource = UseX("GoodAwardRH", , , "AId", , 200)
                HeaderSource.MovePrevious()
            Case JMPUB.Pub1.enmCircular.GoodinCredit
                HeaderSource.DataSource = UseX("GoodCreditH", , , "AId", , 200)
                HeaderSource.MovePrevious()
        End Select

        Exit Sub
ErrHand:
        If IsTr Then
            MyTrans.Rollback()
            IsTr = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Loads the user's rights for the circular activity and clears the shared search state so an
    ''' earlier search does not filter this form. It then centres the form on the main window.
    ''' </summary>
    Private Sub frmCircular_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        UserAcR = UserAccess.AccessRight(0, 0, JMPUB.Pub1.enmAccess.ActCircular)
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""
        JMPUB.mduRS.SetFormToCenter(Application.OpenForms("frmMain"), Me)
    End Sub

    ''' <summary>
    ''' Enter moves focus on, which raises txtAId_LostFocus and the lookup of the typed id.
    ''' </summary>
    Private Sub txtAId_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAId.KeyUp
        If e.KeyCode = Keys.Enter Then
            mskindate.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Looks up the typed id in HeaderSource and makes it current. The box is disabled first so
    ''' that the text set by the resulting CurrentChanged counts as bound text in
    ''' txtAId_TextChanged. An unknown id leaves the box disabled and the previous header current.
    ''' </summary>
    Private Sub txtAId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAId.LostFocus
        Dim RowId As Integer
        txtAId.Enabled = False
        RowId = HeaderSource.Find("AId", txtAId.Text)
        If RowId = -1 Then
            MsgBox("بخش نامه فوق موجود نیست")
            Exit Sub
        Else
            HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", txtAId.Text)
        End If
        Recovery_Form(HeaderSource.Current("AId"))
    End Sub


    ''' <summary>
    ''' Clears the editors and enables the id box for typing an id to open; the lookup runs when the
    ''' box loses focus.
    ''' </summary>
    Private Sub TlbLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbLoad.Click
        txtAId.Text = ""
        mskindate.Text = ""
        mskFromdate.Text = ""
        FlexDetail.Rows = 1
        txtAref.Text = ""
        mskTodate.Text = ""
        txtAId.Enabled = True
        txtAId.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the current detail rows and flags them ADD without their AId, so Save inserts them as
    ''' copies under a new id; a row deleted before the copy stays deleted.
    ''' </summary>
    Private Sub ToolStripSimNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSimNew.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه جدید نداريد")
        Else
            txtAId.Text = "جدید"
            mskindate.Text = Pub1.curDate
            mskFromdate.Text = Pub1.curDate
            For id = 1 To FlexDetail.Rows - 1
                ' Deleted rows keep their DELETE flag, and with their AId cleared Save_Form skips
                ' them, so nothing is removed from the circular being copied.
                If FlexDetail.TextMatrix(id, 4) <> "DELETE" Then FlexDetail.TextMatrix(id, 4) = "ADD"
                FlexDetail.TextMatrix(id, ClAId) = ""
            Next
            txtAref.Text = ""
            mskTodate.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Restores the last search description into the shared search state and opens the report
    ''' generator with this form as caller. It then titles the form with FilCaption. Recovery_Form
    ''' reads the shared search state on its next run.
    ''' </summary>
    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TlbFilter.Click
        Dim frm_RepGen As frmReportGenerator

        Dsc_Srch.fvpDesc = OldfvpDesc

        frm_RepGen = New frmReportGenerator
        frm_RepGen.callerForm = Me

        frm_RepGen.outcall(597001, True, ChrW(&H200C) & "تعيين محدوده ", Nothing, OldfvpDesc, True, FilCaption)
        Me.Text = FilCaption

    End Sub

    ''' <summary>
    ''' Clears the shared search state and the header filter, so Recovery_Form goes back to loading
    ''' details by AId.
    ''' </summary>
    Private Sub TlbRemFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbRemFilter.Click
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        Me.Text = ""
        HeaderSource.RemoveFilter()
    End Sub


    ''' <summary>
    ''' Only the description is cleared on close; frmCircular_Load clears both parts on the next
    ''' open.
    ''' </summary>
    Private Sub frmCircular_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dsc_Srch.fvpDesc = ""
    End Sub

    ''' <summary>
    ''' Exports FlexDetail, including its fixed header row, to an .xlsx file the user picks. Errors
    ''' while the dialog is set up are ignored under On Error Resume Next, and the handler is
    ''' re-armed just before SaveExcel so a failed write is reported.
    ''' </summary>
    Private Sub TlbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbExcel.Click
        On Error GoTo ErrHand
        Dim ErrLevel As Integer
        Dim ob As New SaveFileDialog
        Dim PathStr As String
        PathStr = ""
        On Error Resume Next

        ob.Filter = "Excel files (*.xlsx)|*.xlsx"
        ob.Title = "ذخیره فایل اکسل"
        ob.DefaultExt = "xlsx"
        ob.OverwritePrompt = True
        ob.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ob.RestoreDirectory = True
        If ob.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PathStr = ob.FileName
            On Error GoTo ErrHand
            FlexDetail.SaveExcel(PathStr, C1.Win.C1FlexGrid.FileFlags.OpenXml Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
        End If
        ob.Dispose()
        Exit Sub
ErrHand:

        If Not CheckAdoErr(Err, ErrLevel) Then
            If Not (CheckVBErr(ErrLevel)) Then PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If
        QueryErrors()
        Me.Cursor = Cursors.Default

    End Sub

End Class
