' Maintains price circulars, each made of a header row in GoodPriceTypeH (issue, start and end
' dates plus a reference number) and per-good prices in GoodPriceType, edited in the FlexDetail
' grid. HeaderSource holds the headers, and its current row fills the editors. Through txtPId it
' also drives Recovery_Form, which loads that circular's goods into the grid. Goods are picked
' from FlexGood, which lists the goods of the groups checked in chkProvider. Each grid row carries
' a state in the ClFlag column (NOEDIT, ADD, EDIT, DELETE) that the edit and delete handlers
' update. Save_Form turns those states into inserts, updates and deletes inside one transaction,
' after first inserting or updating the header.
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic

Friend Class frmCircularPrice
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Const Database Defintion"
    ''' <summary>
    ''' Column names of the GoodGroup query run in Load; fillProviders binds them as chkProvider's
    ''' value and display members, so they must match that SELECT.
    ''' </summary>
    Private Shared providerCodeFieldName As String = "GID"

    Private Shared providerNameFieldName As String = "GName"


    Private Shared providerGoodCodeFieldName As String = "GoodCode"

    Private Shared providerGoodNameFieldName As String = "GoodName"
#End Region
    ' -----------------------------
    Private Sub frmCircularPrice_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.Closed
        ' Empties the search condition and description kept in Dsc_Srch, so a later opening of a
        ' search-driven form does not inherit this form's filter.
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""
    End Sub


    ''' <summary>
    ''' Rights for entry 96, read once in Load: IsWrite gates New, Save and copy-as-new, and IsDel
    ''' gates Delete.
    ''' </summary>
    Private UserAcR As Pub1.typAccess

    ''' <summary>
    ''' FlexDetail column indexes. ClFlag holds the row state that Save_Form dispatches on, and
    ''' ClPId holds the circular id a row was loaded with, so an empty ClPId marks a row that has
    ''' not been stored yet.
    ''' </summary>
    Private Const ClRowId As Short = 0
    Private Const ClGoodCode As Short = 1
    Private Const ClGoodName As Short = 2
    Private Const ClPfprice As Short = 3
    Private Const ClPsprice As Short = 4
    Private Const ClPuprice As Short = 5
    Private Const ClFlag As Short = 6
    Private Const ClPId As Short = 7
    '--------------------------------------------------------------
    Private providerQuery As DataTable
    Private providerGoodDataTable As DataTable

    ''' <summary>
    ''' OldfvpDesc is handed back to the report generator so the previous filter can be shown again;
    ''' FilCaption receives the caption that cmdFilter_Click puts in the form title.
    ''' </summary>
    Private OldfvpDesc As String
    Private FilCaption As String

    Private Sub frmCircularPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starting with an empty condition makes the first Recovery_Form call take an unfiltered
        ' branch.
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 96)

        '=============================================================================================================================================================================================================================================
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeH", "", Nothing, "PId", 0, 200, False, 3600)
        GoodSource.DataSource = SQLLib.SelectX("Select GoodCode,GoodName,CountUnit From Good where catcode =11", Nothing, "GoodCode", True, 0, 200, False, False, 3600)
        '=============================================================================================================================================================================================================================================

        providerQuery = SQLLib.SelectX(" SELECT GID,GName FROM dbo.GoodGroup WHERE Capacity IS NOT NULL ", Nothing, "", True, 0, 200, False, False, 3600)
        fillProviders(providerQuery)
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        ' Checking every provider changes chkProvider's edit value, which
        ' chkProvider_EditValueChanged turns into the goods list in FlexGood.
        chkProvider.CheckAll()

        ' ------------------------------------
        Me.Height = Me.ParentForm.ClientSize.Height - 230
        Me.Width = Me.ParentForm.ClientSize.Width - 40
    End Sub

    'Fill all of the providers into the combobox.
    Private Sub fillProviders(ByVal providerQuery As DataTable)
        ' The checked items' ValueMember (GID) values form chkProvider.EditValue, which
        ' getproviderGoodDataTable receives as a comma-separated list.
        chkProvider.Properties.DataSource = providerQuery
        chkProvider.Properties.DisplayMember = providerNameFieldName
        chkProvider.Properties.ValueMember = providerCodeFieldName
    End Sub

    Private Sub HeaderSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeaderSource.CurrentChanged
        txtPId.Text = CStr(HeaderSource.Current("PId"))
        ' Dates are stored as numbers and shown as text through DateConvert.NtoD; Save_Form
        ' converts them back with DtoN.
        mskindate.Text = DateConvert.NtoD(CInt(HeaderSource.Current("InDate")))
        mskFromdate.Text = DateConvert.NtoD(CInt(HeaderSource.Current("FromDate")))
        mskTodate.Text = DateConvert.NtoD(CInt(HeaderSource.Current("ToDate")))
        txtPref.Text = CStr(Tools.NullCheck(HeaderSource.Current("Pref"), ""))

    End Sub

    ''' <summary>
    ''' Reloads FlexDetail for the circular current in HeaderSource, first narrowing HeaderSource to
    ''' the circulars matched by the search filter when one is set.
    ''' </summary>
    Private Sub Recovery_Form(ByVal PId As Integer)


        '************************************************************************************************************************
        FlexDetail.Rows = 1

        Dim SqlOrder As String
        Dim fldMaster As DataTable
        Dim ViewName, PIdInList As String

        ' A Nothing condition and a blank one are handled alike: the header filter is removed and
        ' all circulars stay reachable.
        If Dsc_Srch.fvpCond Is Nothing Then
            ViewName = "Select GP.*,G.GoodName,'NOEDIT' as Flag From GoodPriceType GP Left Outer Join GoodV G on GP.GoodCode = G.GoodCode"
            HeaderSource.RemoveFilter()
        ElseIf Dsc_Srch.fvpCond.Trim = "" Then
            ViewName = "Select GP.*,G.GoodName,'NOEDIT' as Flag From GoodPriceType GP Left Outer Join GoodV G on GP.GoodCode = G.GoodCode "
            HeaderSource.RemoveFilter()
        Else
            ViewName = "Select GP.*,G.GoodName,'NOEDIT' as Flag From GoodPriceType GP Left Outer Join GoodV G on GP.GoodCode = G.GoodCode "

            ' fvpDesc holds a whole query; the distinct PIds it returns become the header filter.
            ' For example, if the query yields PIds 3 and 5 and ConvertTblToSTr joins them as
            ' "3,5", the filter reads "PId In ( 3,5 )". No matching rows leaves the previous
            ' filter in place.
            SqlOrder = "Select Distinct PId   From (" & Dsc_Srch.fvpDesc & ") T"
            fldMaster = SQLLib.SelectX(SqlOrder, Nothing, "", True, 0, 200, False, False, 3600)
            If fldMaster.Rows.Count > 0 Then
                PIdInList = DevTools.ConvertTblToSTr(fldMaster)
                HeaderSource.Filter = "PId In ( " & PIdInList & " )"
            End If
        End If
        ' Rows come back ordered by GoodCode, each tagged NOEDIT by the query, and GP.* supplies
        ' the PId that fills ClPId. Grid columns are matched to these result columns by name in
        ' ReportFG_ThisForm.
        ReportFG_ThisForm(ViewName, FlexDetail, "GP.PId = " & HeaderSource.Current("PId").ToString, False, False, False, -1, 1, "GP.GoodCode")
        txtPId.Text = CStr(HeaderSource.Current("PId"))
        '************************************************************************************************************************

    End Sub


    ''' <summary>
    ''' Validates the header editors, then writes the header and every flagged grid row inside one
    ''' transaction. Any failed statement or unparsable number jumps to mError, which rolls back
    ''' everything written so far.
    ''' </summary>
    Private Sub Save_Form(ByRef fgList As C1FlexGridClassic)
        On Error GoTo errHandler

        ' DtoN returns a negative value for text it cannot read as a date, so each date is checked
        ' before anything is written.
        If DateConvert.DtoN(mskindate.Text) < 0 Then
            MsgBox("تاریخ اشتباه است")
            mskindate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(mskFromdate.Text) < 0 Then
            MsgBox("تاریخ  شروع اشتباه است")
            mskFromdate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(mskTodate.Text) < 0 Then
            MsgBox("تاریخ  پایان اشتباه است")
            mskTodate.Focus()
            Exit Sub
        End If
        ' A blank reference is stored as 0 rather than rejected.
        If Trim(txtPref.Text) = "" Then
            txtPref.Text = "0"
        End If
        If Not IsNumeric(txtPref.Text) Then
            MsgBox("عطف اشتباه است")
            txtPref.Focus()
            Exit Sub
        End If
        ' ------------------------------
        '************************************************************************************************************************

        If FlexDetail.Rows < 2 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Sub
        End If

        Dim Expression As String
        Dim CheckFlag As Boolean
        Dim RowId As Integer
        Dim criteria As String
        Dim CmdSave As System.Data.SqlClient.SqlTransaction
        Dim TmpTbl As DataTable
        Dim NoRecAff As Long
        Dim CatchFlag As Short
        criteria = txtPId.Text
        ' txtPId must hold either the new-record marker set by ToolStripNew or a numeric id;
        ' anything else stops before a transaction is opened.
        If criteria <> "جدید" And Not IsNumeric(criteria) Then
            MsgBox("بخش نامه فوق موجود نیست")
            Exit Sub
        End If
        ' Ends any cell edit still in progress so its value is in the grid and AfterEdit has
        ' flagged the row before the loop reads it.
        FlexDetail.FinishEditing()
        ' -------------------------
        CmdSave = Pub1.MyCn.BeginTransaction
        CheckFlag = True
        '************************************************************************************************************************
        If criteria = "جدید" Then
            ' UPDLOCK with HOLDLOCK keeps the key range locked until commit, so two concurrent new
            ' saves cannot read the same maximum. An empty table gives NULL and the id 1; a
            ' maximum of 41 gives 42.
            TmpTbl = SQLLib.SelectX("Select Max(PId) As PId From GoodPriceTypeH WITH (UPDLOCK, HOLDLOCK) ", CmdSave, "", True, 0, 200, False, False, 3600)
            If IsDBNull(TmpTbl.Rows(0).Item("PId")) Then
                criteria = "1"
            Else
                criteria = (TmpTbl.Rows(0).Item("PId") + 1).ToString
            End If
            Expression = " INSERT INTO  GoodPriceTypeH (PId,InDate,FromDate,ToDate,Pref) VALUES ("
            Expression = Expression & criteria & "," & DateConvert.DtoN(mskindate.Text) & "," & DateConvert.DtoN(mskFromdate.Text) & "," & DateConvert.DtoN(mskTodate.Text) & "," & txtPref.Text & ")"
        Else

            ' A stored circular is locked once any delivery receipt dated on or after its FromDate
            ' carries a Fee equal to one of its Pfprice values. In that case the open transaction
            ' is rolled back without writing.
            TmpTbl = SQLLib.SelectX(" SELECT GV.GoodCode FROM dbo.GoodRecDlvV GV INNER JOIN dbo.GoodPriceType GP ON GV.GoodCode = GP.GoodCode INNER JOIN dbo.GoodPriceTypeH GPH ON GP.PId = GPH.PId WHERE GV.Fee = GP.Pfprice AND GV.RDDate > = GPH.FromDate AND GPH.PId = " & txtPId.Text, Nothing, "", True, 0, 200, False, False, 3600)
            If TmpTbl.Rows.Count > 0 Then
                MsgBox("رسید تحویل هایی در سیستم بر اساس این بخشنامه قیمت گذاری شده است لطفا بخشنامه جدید صادر گردد اصلاح آن امکان پذیر نمی باشد", MsgBoxStyle.YesNo, "توجه")
                CmdSave.Rollback()
                Exit Sub
            End If
            Expression = " UPDATE GoodPriceTypeH SET "
            Expression = Expression & "InDate =" & DateConvert.DtoN(mskindate.Text) & ", FromDate =" & DateConvert.DtoN(mskFromdate.Text) & ", ToDate =" & DateConvert.DtoN(mskTodate.Text) & ", Pref =" & txtPref.Text
            Expression = Expression & " Where PId =" & criteria

        End If

        ' A negative affected-row count from ExecuteX is treated as failure.
        NoRecAff = SQLLib.ExecuteX(Expression, False, 200, False, True, 0, CmdSave)

        If NoRecAff < 0 Then GoTo mError

        Dim numPId, numGoodCode, numPf, numPs, numPu As String
        For RowId = 1 To fgList.Rows - 1
            ' NOEDIT rows are skipped. DELETE rows with no PId were never stored, so there is
            ' nothing to remove for them.
            If fgList.TextMatrix(RowId, ClFlag) = "NOEDIT" Then
            ElseIf fgList.TextMatrix(RowId, ClFlag) = "DELETE" And fgList.TextMatrix(RowId, ClPId) = "" Then

            ElseIf fgList.TextMatrix(RowId, ClFlag) = "DELETE" And fgList.TextMatrix(RowId, ClPId) <> "" Then
                ' Stored rows are keyed by PId and GoodCode, and both are reformatted as invariant
                ' numbers before being placed into the SQL text.
                If TryFormatNumber(fgList.TextMatrix(RowId, ClPId), numPId) And TryFormatNumber(fgList.TextMatrix(RowId, ClGoodCode), numGoodCode) Then
                    Expression = "DELETE From GoodPriceType Where PId=" & numPId & " And GoodCode =" & numGoodCode
                    If SQLLib.ExecuteX(Expression, False, 200, False, True, 0, CmdSave) < 0 Then GoTo mError
                Else
                    GoTo mError
                End If
            ElseIf fgList.TextMatrix(RowId, ClFlag) = "EDIT" And fgList.TextMatrix(RowId, ClPId) <> "" Then
                ' An edited stored row keeps its key and only its three prices are overwritten.
                If TryFormatNumber(fgList.TextMatrix(RowId, ClPfprice), numPf) And TryFormatNumber(fgList.TextMatrix(RowId, ClPsprice), numPs) And TryFormatNumber(fgList.TextMatrix(RowId, ClPuprice), numPu) And TryFormatNumber(fgList.TextMatrix(RowId, ClPId), numPId) And TryFormatNumber(fgList.TextMatrix(RowId, ClGoodCode), numGoodCode) Then
                    Expression = "UPDATE GoodPriceType SET " & " Pfprice=" & numPf & " ,Psprice=" & numPs & " ,Puprice=" & numPu & " WHERE PId=" & numPId & " And GoodCode =" & numGoodCode
                    If SQLLib.ExecuteX(Expression, False, 200, False, True, 0, CmdSave) < 0 Then GoTo mError
                Else
                    GoTo mError
                End If
            ElseIf fgList.TextMatrix(RowId, ClFlag) = "EDIT" Or fgList.TextMatrix(RowId, ClFlag) = "ADD" Then

                ' ADD rows, and EDIT rows without a PId, are inserted under criteria, which for a
                ' new circular is the id computed above. ToolStripSimNew relies on this to copy
                ' every row into a new circular.
                If TryFormatNumber(fgList.TextMatrix(RowId, ClGoodCode), numGoodCode) And TryFormatNumber(fgList.TextMatrix(RowId, ClPfprice), numPf) And TryFormatNumber(fgList.TextMatrix(RowId, ClPsprice), numPs) And TryFormatNumber(fgList.TextMatrix(RowId, ClPuprice), numPu) Then
                    Expression = "INSERT GoodPriceType( GoodCode,Pfprice,Psprice,Puprice,PId) Values(" & numGoodCode & ", " & numPf & " ," & numPs & " ," & numPu & " ," & criteria & ")"
                    If SQLLib.ExecuteX(Expression, False, 200, False, True, 0, CmdSave) < 0 Then GoTo mError
                Else
                    GoTo mError
                End If
            Else

            End If
        Next

        ' After commit the headers are reloaded so a new circular appears, and the position moves
        ' to the saved id.
        CmdSave.Commit()
        CheckFlag = False
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeH", "", Nothing, "PId", 0, 200, False, 3600)
        HeaderSource.CurrencyManager.Position = HeaderSource.Find("PId", criteria)


        '************************************************************************************************************************
        Exit Sub
' Runtime errors are logged here and then fall through into mError, so they get the same rollback
' as explicit failures.
errHandler:
        Dim Errs As ErrObject = Err
        If SQLLib.CheckAdoErr(Errs, CatchFlag, False) = False Then
            If SQLLib.CheckVBErr(CatchFlag) = False Then
                Expression = "CmdSave: Unknown Error! "
                SQLLib.PushErr(Expression, CatchFlag)
            End If
        End If
mError:
        If CheckFlag = True Then
            CmdSave.Rollback()
            CheckFlag = False
        End If
        Expression = "CmdSave: Can't Complete The Operations!"
        SQLLib.PushErr(Expression, CatchFlag)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Parses with invariant culture and Float style, so "1250.5" and "1e3" become "1250.5" and
    ''' "1000". Thousands separators are not allowed, so "1,250" returns False and an empty literal.
    ''' </summary>
    Private Shared Function TryFormatNumber(ByVal text As String, ByRef literal As String) As Boolean
        Dim value As Decimal
        If Decimal.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value) Then
            literal = value.ToString(Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        literal = ""
        Return False
    End Function

    ''' <summary>
    ''' Runs viewName with the optional WHERE and ORDER BY clauses and copies each result row into
    ''' VSList, matching grid columns to result fields by column Name. Returns True when filled;
    ''' errors leave it False and report the column that failed.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef OrderCluase As String = "") As Boolean

        '----------------------------------------------------------------------
        On Error GoTo errHandler
        '----------------------------------------------------------------------
        ReportFG_ThisForm = False
        Dim tblSel As DataTable
        Dim data As String
        Dim RowID As Integer
        Dim ListID As Integer
        Dim Startloading As Short

        ' In append mode new rows start after the existing ones. Otherwise loading overwrites from
        ' row 1, just below the header.
        If Append = False Then
            Startloading = 0
        Else
            Startloading = CShort(VSList.Rows - 1)
        End If

        If TableNameFlag = True Then
            ' A blank clause adds no WHERE, and a blank order adds no ORDER BY.
            data = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            data = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If TableNameFlag = True Then
            data = data & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        Else
            data = data & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        End If

        If pTimeOut >= 0 Then
        End If

        If UseSecondCnn Then
            tblSel = SQLLib.SelectX(data, Nothing, "", True, 0, 200, True, False, 3600)
        Else
            tblSel = SQLLib.SelectX(data, Nothing, "", True, 0, 200, False, False, 3600)
        End If

        If tblSel.Rows.Count = 0 Then
            MsgBox("اطلاعاتی موجود نیست", MsgBoxStyle.Critical, "توجه")
        End If

        ' The grid is sized before filling. For 3 result rows with Append False, Rows becomes 4
        ' and ListID runs from 1 to 3.
        VSList.Rows = tblSel.Rows.Count + Startloading + 1
        ListID = Startloading + 1
        For Each dtRow As DataRow In tblSel.Rows
            For RowID = 0 To VSList.Cols - 1
                ' Columns with no Name are left untouched. A column named RowId gets the running
                ' row number instead of a field value, and any other Name must exist in the result
                ' or the error handler reports it.
                If Not Trim(VSList.ColumnCollection(RowID).Name) = "" Then
                    If Trim(VSList.ColumnCollection(RowID).Name) = "RowId" Then
                        VSList.Item(ListID, RowID) = ListID
                    Else
                        If Not IsDBNull(dtRow(Trim(VSList.ColumnCollection(RowID).Name))) Then
                            data = Trim(CStr(dtRow(Trim(VSList.ColumnCollection(RowID).Name))))
                            VSList.Cell(CellPropertySettings.flexcpText, ListID, RowID, ListID, RowID) = data
                        Else
                            VSList.Cell(CellPropertySettings.flexcpText, ListID, RowID, ListID, RowID) = ""
                        End If
                    End If
                End If
            Next RowID
            ListID = ListID + 1
        Next

        tblSel.Dispose()
        ' Trims the grid to the rows actually written: for 3 rows ListID ends at 4.
        VSList.Rows = ListID

        Return True
errHandler:
        ' A positive ErrLevel routes the error through SQLLib's error stack; zero or less shows it
        ' directly in a message box.
        If ErrLevel > 0 Then
            Dim Errs As ErrObject = Err
            If SQLLib.CheckAdoErr(Errs, ErrLevel, False) = False Then
                If SQLLib.CheckVBErr(ErrLevel) = False Then
                    data = "CmdSave: Unknown Error! "
                    SQLLib.PushErr(data, ErrLevel)
                End If
            End If
            data = "Field ( " & Trim(VSList.ColKey(RowID)) & " ) not Found "
            SQLLib.PushErr(data, ErrLevel)
        Else
            MsgBox(Err.Description)
        End If

    End Function

    ''' <summary>
    ''' Clears the form for a new circular. The marker text in txtPId is what Save_Form checks to
    ''' choose an INSERT and compute a new PId.
    ''' </summary>
    Private Sub ToolStripNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripNew.Click
        If UserAcR.IsWrite = False Then
            Message.Msg("اجازه جدید نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        txtPId.Text = "جدید"
        mskindate.Text = Pub1.curDate
        mskFromdate.Text = Pub1.curDate
        ' The end date defaults to the end of the current fiscal year.
        mskTodate.Text = DateConvert.NtoD(Pub1.objYear.EndDate)
        FlexDetail.Rows = 1
        txtPref.Text = ""

    End Sub

    Private Sub FlexGood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlexGood.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Looks for the selected good's code in FlexDetail column 1, from row 1 on, so a good
            ' is added only once.
            Dim MyRow As Integer = FlexDetail.FindRow(FlexGood.TextMatrix(FlexGood.Row, 0), 1, 1)
            If MyRow = -1 Then
                FlexDetail.Rows = FlexDetail.Rows + 1
                FlexDetail.TopRow = FlexDetail.Rows - 1
                FlexDetail.Row = FlexDetail.Rows - 1
                FlexDetail.TextMatrix(FlexDetail.BottomRow, 1) = FlexGood.Item(FlexGood.Row, 0)
                FlexDetail.TextMatrix(FlexDetail.BottomRow, 2) = FlexGood.Item(FlexGood.Row, 1)
                ' An ADD row has no PId, so Save_Form inserts it under the circular being saved.
                FlexDetail.TextMatrix(FlexDetail.BottomRow, ClFlag) = "ADD"
            Else
                FlexDetail.Row = MyRow
                ' For a good already listed, editing starts on the first price column (ClPfprice).
                FlexDetail.Col = 3
                FlexDetail.StartEditing()
            End If
        End If
        If e.KeyCode = Keys.Delete Then

        End If
    End Sub

    Private Sub FlexDetail_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.AfterEdit
        ' Editing a stored row marks it EDIT so it is updated. An ADD row stays ADD so it is still
        ' inserted.
        If FlexDetail.Item(e.Row, ClFlag) <> "ADD" Then
            FlexDetail.TextMatrix(e.Row, ClFlag) = "EDIT"
        End If
    End Sub

    Private Sub FlexDetail_BeforeDeleteRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.BeforeDeleteRow
        ' Cancelling the removal keeps the row, hidden and marked DELETE, so Save_Form can issue
        ' its DELETE.
        FlexDetail.RowHidden(FlexDetail.Row) = True
        FlexDetail.TextMatrix(FlexDetail.Row, ClFlag) = "DELETE"
        e.Cancel = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        If UserAcR.IsWrite = False Then
            Message.Msg("اجازه ثبت نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Save_Form(FlexDetail)


    End Sub

    Private Sub txtPId_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPId.KeyUp
        If e.KeyCode = Keys.Enter Then
            mskindate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed id among the headers. On success it moves HeaderSource there, refreshes
    ''' the editors and reloads the grid.
    ''' </summary>
    Private Sub txtPId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPId.LostFocus
        ' Disabling txtPId also arms txtPId_TextChanged, which reloads the grid only while the box
        ' is disabled.
        txtPId.Enabled = False
        Dim regno As Integer

        regno = HeaderSource.Find("PId", txtPId.Text)
        If regno = -1 Then
            MsgBox("بخش نامه فوق موجود نیست")
        Else
            HeaderSource.CurrencyManager.Position = HeaderSource.Find("PId", txtPId.Text)
            ' Load emptied the dates; the circular already current raises no CurrentChanged to fill them again.
            HeaderSource_CurrentChanged(HeaderSource, EventArgs.Empty)
            Recovery_Form(CInt(HeaderSource.Current("PId")))
        End If

    End Sub

    Private Sub txtPId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPId.TextChanged
        ' With the box disabled, a numeric id set by code (for example by
        ' HeaderSource_CurrentChanged after navigation) reloads the grid. Typing while the box is
        ' enabled, or the new-record marker, does not.
        If Not txtPId.Text = "جدید" And IsNumeric(txtPId.Text) And Not txtPId.Enabled Then
            Recovery_Form(CInt(HeaderSource.Current("PId")))
        End If
    End Sub

    ''' <summary>
    ''' Deletes the header of the stored circular shown, after the same receipt check Save_Form
    ''' applies and a user confirmation.
    ''' </summary>
    Private Sub ToolStripDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDelete.Click

        Dim ErrLevel As Short
        Dim FlexTmp As DataTable
        Dim CmdSave As System.Data.SqlClient.SqlTransaction
        Dim expression As String
        Dim CheckFlag As Boolean

        If UserAcR.IsDel = False Then
            Message.Msg("اجازه حذف نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If txtPId.Text = "جدید" Then
            MsgBox("بخش نامه فوق هنوز ثبت نشده است")
            Exit Sub
        End If
        If Not IsNumeric(txtPId.Text) Then
            MsgBox("بخش نامه فوق موجود نیست")
            Exit Sub
        End If
        ' ---------برسی امکان تغییر
        expression = " SELECT GV.GoodCode FROM dbo.GoodRecDlvV GV INNER JOIN dbo.GoodPriceType GP ON GV.GoodCode = GP.GoodCode INNER JOIN dbo.GoodPriceTypeH GPH ON GP.PId = GPH.PId WHERE GV.Fee = GP.Pfprice AND GV.RDDate > = GPH.FromDate AND GPH.PId = " & txtPId.Text
        ' Receipts already priced from this circular block the delete; the message box is
        ' informational and its answer is not read.
        FlexTmp = SQLLib.SelectX(expression, Nothing, "", True, 0, 200, False, False, 3600)
        If FlexTmp.Rows.Count > 0 Then
            MsgBox("رسید تحویل هایی در سیستم بر اساس این بخشنامه قیمت گذاری شده است لطفا بخشنامه جدید صادر گردد حذف آن امکان پذیر نمی باشد", MsgBoxStyle.YesNo, "توجه")
            Exit Sub
        End If
        '---------------------------------
        If MsgBox("آیا میخواهید بخش نامه فوق حذف گردد؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.Yes Then
            CmdSave = Pub1.MyCn.BeginTransaction()
            CheckFlag = True

            ' Only the GoodPriceTypeH row is deleted here, by PId.
            expression = "Delete From GoodPriceTypeH Where PId =" & txtPId.Text
            If SQLLib.ExecuteX(expression, False, 200, False, True, 0, CmdSave) < 0 Then GoTo mError

            CmdSave.Commit()
            CheckFlag = False
            MsgBox("حذف انجام شد")
        End If

        ' Headers are reloaded whether or not the user confirmed, and the position steps back one
        ' row.
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeH", "", Nothing, "PId", 0, 200, False, 3600)
        HeaderSource.MovePrevious()
        Exit Sub
mError:
        If CheckFlag = True Then
            CmdSave.Rollback()
            CheckFlag = False
        End If

        expression = "CmdSave: Can't Complete The Operations!"
        SQLLib.PushErr(expression, ErrLevel)

        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Turns the loaded circular into a new one with the same goods: the id becomes the new-record
    ''' marker and the rows are set up to be inserted again on save.
    ''' </summary>
    Private Sub ToolStripSimNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSimNew.Click
        Dim RowId As Integer

        If UserAcR.IsWrite = False Then
            Message.Msg("اجازه جدید نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        txtPId.Text = "جدید"
        mskindate.Text = Pub1.curDate
        mskFromdate.Text = Pub1.curDate
        For RowId = 1 To FlexDetail.Rows - 1
            ' DELETE rows keep their flag but lose their PId, so Save_Form skips them instead of
            ' deleting from the source circular.
            If FlexDetail.TextMatrix(RowId, ClFlag) <> "DELETE" Then FlexDetail.TextMatrix(RowId, ClFlag) = "ADD"
            FlexDetail.TextMatrix(RowId, ClPId) = ""
        Next
        txtPref.Text = ""
        mskTodate.Text = ""


    End Sub
    ''' <summary>
    ''' Clears everything and enables txtPId for typing an id. Enter in txtPId moves focus away, and
    ''' txtPId_LostFocus then loads the circular.
    ''' </summary>
    Private Sub TlbLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbLoad.Click
        '=======================================================
        txtPId.Text = ""
        mskindate.Text = ""
        mskFromdate.Text = ""
        FlexDetail.Rows = 1
        '=======================================================
        txtPref.Text = ""
        mskTodate.Text = ""

        txtPId.Enabled = True
        txtPId.Focus()
    End Sub

    Private Sub FlexDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlexDetail.KeyDown


        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            ' Stored rows are hidden and marked DELETE so the save can remove them. Unsaved or ADD
            ' rows are dropped from the grid outright, since the database has nothing to delete
            ' for them.
            If FlexDetail.TextMatrix(FlexDetail.Row, ClPId) <> "" And FlexDetail.TextMatrix(FlexDetail.Row, ClFlag) <> "ADD" Then
                FlexDetail.RowHidden(FlexDetail.Row) = True
                FlexDetail.TextMatrix(FlexDetail.Row, ClFlag) = "DELETE"
            Else
                FlexDetail.RemoveItem(FlexDetail.Row)
            End If
        End If

        ' Enter moves on only from a non-empty cell.
        If e.KeyCode = Keys.Enter And FlexDetail.TextMatrix(FlexDetail.Row, FlexDetail.Col).Trim <> "" Then
            nextCol(FlexDetail, (FlexDetail.Row), (FlexDetail.Col))
        End If
        ' ---------------------------------------------------
    End Sub

    ''' <summary>
    ''' Moves the grid cursor to the next visible, editable column, wrapping to column 1 of the next
    ''' row. On the last row it wraps to column 1 of the same row.
    ''' </summary>
    Private Sub nextCol(ByRef Vsf As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByRef tRow As Integer, ByRef tCol As Integer)

        Dim MyCol As Short
        Dim ExitFlag As Boolean

        MyCol = tCol + 1
        ' Example: in an 8-column grid, leaving column 7 gives MyCol 8, which wraps to 1 and moves
        ' down a row.
        If MyCol >= Vsf.Cols Then
            MyCol = 1
            If tRow <> Vsf.Rows - 1 Then
                Vsf.Row = tRow + 1
            End If
        End If
        ExitFlag = False
        ' The loop ends only on a column that is visible and allows editing, so the grid must have
        ' one at index 1 or above.
        Do While Not ExitFlag
            If Not Vsf.ColHidden(MyCol) And Vsf.ColumnCollection(MyCol).AllowEditing Then
                Vsf.Col = MyCol
                ExitFlag = True
            Else
                MyCol = MyCol + 1
            End If
            If MyCol = Vsf.Cols Then
                MyCol = 1
                If tRow <> Vsf.Rows - 1 Then
                    Vsf.Row = tRow + 1
                End If
            End If
        Loop
    End Sub

    Private Sub chkProvider_EditValueChanged(sender As Object, e As EventArgs) Handles chkProvider.EditValueChanged

        ' A cleared selection yields an empty string, which empties the goods grid.
        If chkProvider.EditValue Is Nothing = False Then

            If String.IsNullOrEmpty(chkProvider.EditValue.ToString) = False Then

                providerGoodDataTable = getproviderGoodDataTable(chkProvider.EditValue.ToString)

                'Fill the good table.
                fillProviderGood(providerGoodDataTable)

            Else
                FlexGood.DataSource = Nothing
            End If
        End If
    End Sub

    'Get the good of this provider.
    Private Function getproviderGoodDataTable(ByVal providerCode As String) As DataTable
        Dim providerGoodQuery As String
        ' The checked group ids go into the fnSplitString call as one quoted string, which is
        ' split on commas. For example, "3, 7" becomes fnSplitString('3, 7', ','). SelectedRow
        ' starts as an unchecked bit for every good.
        providerGoodQuery = "SELECT CAST ('0' AS BIT) AS SelectedRow, GoodCode,GoodName,CountUnit FROM dbo.Good WHERE Gid IN ( SELECT * FROM   fnSplitString('@Gid', ',') )"
        ' Single quotes are doubled so the list stays inside the SQL string literal.
        providerGoodQuery = providerGoodQuery.Replace("@Gid", providerCode.Replace("'", "''"))

        Return SQLLib.SelectX(providerGoodQuery, Nothing, "", True, 0, 200, False, False, 3600)
    End Function

    'Fill the good tables of this provider.
    Private Sub fillProviderGood(ByVal providerGood As DataTable)
        FlexGood.DataSource = providerGood
        ' Captions are set by position, so they depend on the column order of the bound table.
        FlexGood.ColumnCollection(0).Caption = "کد کالا"
        FlexGood.ColumnCollection(1).Caption = "نام کالا"
        FlexGood.ColumnCollection(2).Caption = "واحد سنجش"

    End Sub
    '------------------------------------------------------------------------------------
    Private Sub cmdFilter_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TlbFilter.Click
        '------------------------------------------------------------------------------------
        Dsc_Srch.fvpDesc = OldfvpDesc
        Dim SearchForm As New frmReportGenerator
        SearchForm.callerForm = Me
        SearchForm.outcall(970038, True, ChrW(&H200C) & "تعيين محدوده ", Nothing, OldfvpDesc, True, FilCaption, False)
        Me.Text = FilCaption
    End Sub

    Private Sub TlbRemFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbRemFilter.Click
        ' Clears the shared search state and the header filter, so Recovery_Form's unfiltered
        ' branches apply again.
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        Me.Text = ""

        HeaderSource.RemoveFilter()
    End Sub

    Private Sub TlbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbExcel.Click
        On Error GoTo errHandler
        Dim ErrLevel As Integer
        Dim saveFileDialog As New SaveFileDialog()
        Dim Filepath As String = ""

        ' Resume Next covers only the dialog setup. The handler is re-armed before SaveExcel, so
        ' export errors are logged through SQLLib.
        On Error Resume Next
        saveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
        saveFileDialog.Title = "ذخیره فایل اکسل"
        saveFileDialog.DefaultExt = "xlsx"
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog.RestoreDirectory = True

        If saveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Filepath = saveFileDialog.FileName
            On Error GoTo errHandler
            ' IncludeFixedCells writes the header row too, and OpenXml produces an .xlsx file.
            FlexDetail.SaveExcel(Filepath, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.OpenXml)
        End If
        saveFileDialog.Dispose()
        Exit Sub
errHandler:
        Dim Errs As ErrObject = Err
        If SQLLib.CheckAdoErr(Errs, ErrLevel, False) = False Then
            If SQLLib.CheckVBErr(ErrLevel) = False Then
                Dim ErrStr As String
                ErrStr = "CmdSave: Unknown Error! "
                SQLLib.PushErr(ErrStr, ErrLevel)
            End If
        End If

        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
