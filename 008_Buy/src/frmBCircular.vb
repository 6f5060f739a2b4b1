' Maintains purchase circulars of one of three kinds: a header (dates and a reference) plus one
' row per good, held in FlexDetail. Outcall picks the kind into CallType_, and every later Select
' Case uses it to choose the header and detail tables. Moving through HeaderSource fills the
' header fields, and Recovery_Form loads the detail rows through ReportFG_ThisForm. Grid events
' mark each row ADD, EDIT or DELETE in column ClFlag, and Save_Form writes the header and the
' marked rows in one transaction via ExecuteParams before reloading. The filter text in Dsc_Srch
' is shared with the report generator form that cmdFilter_Click opens.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.DateConvert
Imports JMPUB.Tools
Imports JMPUB.Message
Imports JMPUB.mduRS
Class frmBCircular
    ''' <summary>
    ''' Set only in Outcall, so Outcall must run before any toolbar action, because save, load,
    ''' delete and filter all branch on this value.
    ''' </summary>
    Private CallType_ As enmCircular
    ''' <summary>
    ''' Filled in the Load handler. IsWrite gates New, Similar-New and Save, and IsDel gates Delete.
    ''' </summary>
    Private UserAcR As typAccess
    Public mainFilter As String
    ''' <summary>
    ''' Column indexes in FlexDetail. ClFlag holds the row state read by Save_Form. ClAId holds the
    ''' header id for rows read from the database, and is empty for rows added in this session or
    ''' cleared by Similar-New.
    ''' </summary>
    Const ClRowId As Short = 0, ClGoodCode As Short = 1, Clgcount As Short = 2, Clgaward As Short = 3, ClFlag As Short = 4, ClAId As Short = 5
    ''' <summary>
    ''' Field names of the GoodGroup query bound in fillProviders: GName is shown, and GID becomes
    ''' the checked value that is passed on to getproviderGoodDataTable.
    ''' </summary>
    Private Shared providerCodeFieldName As String = "GID"
    Private Shared providerNameFieldName As String = "GName"
    Private Shared providerGoodCodeFieldName As String = "GoodCode"
    Private Shared providerGoodNameFieldName As String = "GoodName"
    ''' <summary>
    ''' Dsc_Srch is reached without an instance of this form, so its filter is blanked here;
    ''' otherwise a form opened later would start filtered in Recovery_Form.
    ''' </summary>
    Private Sub frmCircularPrice_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""
    End Sub
    ''' <summary>
    ''' Entry point that configures and shows the form. It binds the header list, fills the provider
    ''' checklist, sizes the form, clears the shared filter, and checks every provider before Show,
    ''' which raises Load and so sets UserAcR.
    ''' </summary>
    Public Sub Outcall(ByVal pCallType As enmCircular)
        Select Case pCallType
            Case enmCircular.GoodAward
                CallType_ = enmCircular.GoodAward
                Text = " بخشنامه تعدادی جایزه خرید"
                HeaderSource.DataSource = UseX("BGoodAwardH", "", Nothing, "AId")
            Case enmCircular.GoodAwardR
                CallType_ = enmCircular.GoodAwardR
                Text = " بخشنامه ریالی جایزه خرید"
                HeaderSource.DataSource = UseX("BGoodAwardRH", "", Nothing, "AId")
            Case enmCircular.GoodCredit
                CallType_ = enmCircular.GoodCredit
                Text = "بخشنامه فرجه خرید"
                HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId")
        End Select
        GoodSource.DataSource = SelectX("Select GoodCode,GoodName,CountUnit From Good where catcode =11", Nothing, "GoodCode", True)
        ' Only goods groups with a non-null Capacity appear in the provider checklist.
        providerQuery = SelectX(" SELECT GID,GName FROM dbo.GoodGroup WHERE Capacity IS NOT NULL ")
        fillProviders(providerQuery)

        SetFormToCenter(Application.OpenForms("frmMain"), Me, 0, 0)
        ' Requires MdiParent to be set before Outcall, because the form is stretched to the
        ' parent's client width.
        Me.Width = Me.MdiParent.ClientSize.Width
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        ' Checking all providers changes EditValue, so chkProvider_EditValueChanged fills FlexGood
        ' with the goods of every listed group.
        chkProvider.CheckAll()
        Show()
    End Sub
    Private Sub fillProviders(providerQuery As DataTable)
        chkProvider.Properties.DataSource = providerQuery
        chkProvider.Properties.DisplayMember = providerNameFieldName
        chkProvider.Properties.ValueMember = providerCodeFieldName
    End Sub
    Private providerQuery As DataTable
    Private providerGoodDataTable As DataTable
    ''' <summary>
    ''' Copies the current header into the edit fields. The detail grid is not reloaded here
    ''' directly: setting txtAId.Text raises txtAId_TextChanged, which calls Recovery_Form only
    ''' while txtAId is disabled.
    ''' </summary>
    Private Sub HeaderSource_CurrentChanged(sender As Object, e As EventArgs) Handles HeaderSource.CurrentChanged
        txtAId.Text = HeaderSource.Current("AId")
        mskindate.Text = NtoD(HeaderSource.Current("InDate"))
        mskFromdate.Text = NtoD(HeaderSource.Current("FromDate"))
        mskTodate.Text = NtoD(HeaderSource.Current("ToDate"))

        ' Aref may be DBNull, so it goes through NullCheck, whereas the three dates go through
        ' NtoD.
        txtAref.Text = NullCheck(HeaderSource.Current("Aref"))
    End Sub
    ''' <summary>
    ''' Detail rows are chosen by the AId of HeaderSource.Current, so the header position must
    ''' already be on the wanted circular, and a current row must exist.
    ''' </summary>
    Private Sub Recovery_Form(ByVal AId As Integer)
        Dim sCmd As String, SDt As DataTable, Cln As String, SCln As String
        ' Keeps only the fixed header row, so ReportFG_ThisForm (called without Append) refills
        ' from row 1.
        FlexDetail.Rows = 1

        Select Case CallType_
            Case enmCircular.GoodAward
                ' When fvpCond is empty or Nothing, the header list is unfiltered. Otherwise
                ' fvpDesc is run as a subquery and the distinct PId values restrict HeaderSource
                ' to those AIds. When the subquery returns no rows, the previous filter stays in
                ' place.
                If Dsc_Srch.fvpCond Is Nothing Then
                    ' The constant 'NOEDIT' Flag column fills ClFlag, so Save_Form skips loaded
                    ' rows unless an edit or delete changes their flag.
                    sCmd = "Select *,'NOEDIT' as Flag From BGoodAward GPH"
                    HeaderSource.RemoveFilter()
                Else
                    If Dsc_Srch.fvpCond.Trim = "" Then
                        sCmd = "Select *,'NOEDIT' as Flag From BGoodAward GPH "
                        HeaderSource.RemoveFilter()
                    Else
                        sCmd = "Select *,'NOEDIT' as Flag From BGoodAward GPH "
                        SCln = "Select Distinct PId   From (" & Dsc_Srch.fvpDesc & ") T"
                        SDt = SelectX(SCln)
                        If SDt.Rows.Count > 0 Then
                            Cln = ConvertTblToSTr(SDt)
                            HeaderSource.Filter = "AId In ( " & Cln & " )"
                        End If
                    End If
                End If

                ' The query becomes, for example, "Select *,'NOEDIT' as Flag From BGoodAward GPH
                ' Where GPH.AId = 5 Order By GPH.GoodCode", and grid columns are matched to result
                ' fields by name.
                ReportFG_ThisForm(sCmd, FlexDetail, "GPH.AId = " & HeaderSource.Current("AId").ToString, , False, , , , "GPH.GoodCode")
                ' TextChanged fires only when the text differs, so this does not re-enter
                ' Recovery_Form when the call came from txtAId_TextChanged.
                txtAId.Text = HeaderSource.Current("AId")
            Case enmCircular.GoodAwardR
                If Dsc_Srch.fvpCond Is Nothing Then
                    sCmd = "Select *,'NOEDIT' as Flag From BGoodAwardR GPH"
                    HeaderSource.RemoveFilter()
                Else
                    If Dsc_Srch.fvpCond.Trim = "" Then
                        sCmd = "Select *,'NOEDIT' as Flag From BGoodAwardR GPH "
                        HeaderSource.RemoveFilter()
                    Else
                        sCmd = "Select *,'NOEDIT' as Flag From BGoodAwardR GPH "
                        SCln = "Select Distinct PId   From (" & Dsc_Srch.fvpDesc & ") T"
                        SDt = SelectX(SCln)
                        If SDt.Rows.Count > 0 Then
                            Cln = ConvertTblToSTr(SDt)
                            HeaderSource.Filter = "AId In ( " & Cln & " )"
                        End If
                    End If
                End If
                ReportFG_ThisForm(sCmd, FlexDetail, "GPH.AId = " & HeaderSource.Current("AId").ToString, , False, , , , "GPH.GoodCode")
                txtAId.Text = HeaderSource.Current("AId")
            Case enmCircular.GoodCredit
                If Dsc_Srch.fvpCond Is Nothing Then
                    sCmd = "Select *,'NOEDIT' as Flag From BGoodCredit GPH"
                    HeaderSource.RemoveFilter()
                Else
                    If Dsc_Srch.fvpCond.Trim = "" Then
                        sCmd = "Select *,'NOEDIT' as Flag From BGoodCredit GPH "
                        HeaderSource.RemoveFilter()
                    Else
                        sCmd = "Select *,'NOEDIT' as Flag From BGoodCredit GPH "
                        SCln = "Select Distinct PId   From (" & Dsc_Srch.fvpDesc & ") T"
                        SDt = SelectX(SCln)
                        If SDt.Rows.Count > 0 Then
                            Cln = ConvertTblToSTr(SDt)
                            HeaderSource.Filter = "AId In ( " & Cln & " )"
                        End If
                    End If

                End If
                ReportFG_ThisForm(sCmd, FlexDetail, "GPH.AId = " & HeaderSource.Current("AId").ToString, , False, , , , "GPH.GoodCode")
                txtAId.Text = HeaderSource.Current("AId")
        End Select
    End Sub
    ''' <summary>
    ''' Checks the dates and the row count, then inside one transaction inserts or updates the
    ''' header and applies every flagged row. Any failure rolls the whole save back. On success it
    ''' reloads the header list and positions it on the saved circular.
    ''' </summary>
    Private Sub Save_Form(ByRef fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        Dim Cmd As String, i As Integer, tbl As DataTable, FlagSave As Boolean
        Dim ErrLvl As Short
        On Error GoTo ErrLab
        ' A negative DtoN result rejects the date. The three dates are checked in order, and focus
        ' goes to the first bad one.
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
        If Trim(txtAref.Text) = "" Then
            ' An empty reference is stored as 0.
            txtAref.Text = 0
        End If
        ' Row 0 is the grid's header, so fewer than two rows means no goods. Rows hidden as DELETE
        ' still count toward this total.
        If FlexDetail.Rows < 2 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Sub
        End If

        ' The text "جدید" is the new-circular marker placed by the New and Similar-New buttons.
        ' Any other text is taken as the existing AId to update.
        Dim mAId As String = txtAId.Text
        ' Commits a cell still being edited, so its text, and the EDIT flag set by AfterEdit, are
        ' in the grid before the rows are read.
        FlexDetail.FinishEditing()
        ' FlagSave tells RollBackLabel whether this transaction is still open and must be rolled
        ' back.
        Dim sTrans = MyCn.BeginTransaction
        FlagSave = True
        Select Case CallType_
            Case enmCircular.GoodAward
                If mAId = "جدید" Then
                    ' The new id is Max(AId)+1 read within the transaction: a maximum of 41 gives
                    ' 42, and an empty table returns DBNull, which gives 1.
                    tbl = SelectX("Select Max(AId) As AId From BGoodAwardH ", sTrans)
                    If IsDBNull(tbl.Rows(0)("AId")) Then
                        mAId = "1"
                    Else
                        mAId = (tbl.Rows(0)("AId") + 1).ToString
                    End If
                    Cmd = " INSERT INTO  BGoodAwardH (AID,InDate,FromDate,ToDate,Aref) VALUES (@AId,@InDate,@FromDate,@ToDate,@Aref)"
                Else
                    Cmd = " UPDATE BGoodAwardH SET "
                    Cmd = Cmd & "InDate =@InDate, FromDate =@FromDate, ToDate =@ToDate, Aref =@Aref"
                    Cmd = Cmd & " Where AId =@AId"
                End If
            Case enmCircular.GoodAwardR
                If mAId = "جدید" Then
                    tbl = SelectX("Select Max(AId) As AId From BGoodAwardRH ", sTrans, "", True)
                    If IsDBNull(tbl.Rows(0)("AId")) Then
                        mAId = "1"
                    Else
                        mAId = (tbl.Rows(0)("AId") + 1).ToString
                    End If
                    Cmd = " INSERT INTO  BGoodAwardRH (AID,InDate,FromDate,ToDate,Aref) VALUES (@AId,@InDate,@FromDate,@ToDate,@Aref)"
                Else
                    Cmd = " UPDATE BGoodAwardRH SET "
                    Cmd = Cmd & "InDate =@InDate, FromDate =@FromDate, ToDate =@ToDate, Aref =@Aref"
                    Cmd = Cmd & " Where AId =@AId"
                End If
            Case enmCircular.GoodCredit
                If mAId = "جدید" Then
                    tbl = SelectX("Select Max(AId) As AId From BGoodCreditH ", sTrans)
                    If IsDBNull(tbl.Rows(0)("AId")) Then
                        mAId = "1"
                    Else
                        mAId = (tbl.Rows(0)("AId") + 1).ToString
                    End If
                    Cmd = " INSERT INTO  BGoodCreditH (AID,InDate,FromDate,ToDate,Aref) VALUES (@AId,@InDate,@FromDate,@ToDate,@Aref)"
                Else
                    Cmd = " UPDATE BGoodCreditH SET "
                    Cmd = Cmd & "InDate =@InDate, FromDate =@FromDate, ToDate =@ToDate, Aref =@Aref"
                    Cmd = Cmd & " Where AId =@AId"
                End If
        End Select
        Dim Retcode As Long

        ' Both the INSERT and the UPDATE use the same five parameters. An UPDATE that matches no
        ' row returns 0, not a negative value, so it is not treated as a failure.
        Retcode = ExecuteParams(Cmd, sTrans, "@AId", mAId, "@InDate", DtoN(mskindate.Text), "@FromDate", DtoN(mskFromdate.Text), "@ToDate", DtoN(mskTodate.Text), "@Aref", txtAref.Text)

        If Retcode < 0 Then GoTo RollBackLabel
        ' Row decisions: NOEDIT is skipped; DELETE with no AId was never stored, so it is skipped;
        ' DELETE with an AId deletes by AId and GoodCode; EDIT with an AId updates; EDIT without
        ' an AId, or ADD, inserts.
        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, ClFlag) = "NOEDIT" Then
                GoTo Cont
            End If
            If fgList.TextMatrix(i, ClFlag) = "DELETE" And fgList.TextMatrix(i, ClAId) = "" Then
                GoTo Cont
            End If
            If fgList.TextMatrix(i, ClFlag) = "DELETE" And fgList.TextMatrix(i, ClAId) <> "" Then  'حذف انجام گردد
                Select Case CallType_
                    Case enmCircular.GoodAward
                        Cmd = "DELETE From BGoodAward Where AId=@AId And GoodCode =@GoodCode"
                    Case enmCircular.GoodAwardR
                        Cmd = "DELETE From BGoodAwardR Where AId=@AId And GoodCode =@GoodCode"
                    Case enmCircular.GoodCredit
                        Cmd = "DELETE From BGoodCredit Where AId=@AId And GoodCode =@GoodCode"

                End Select
                ' Deletes and updates use each row's own ClAId. Inserts use mAId, so rows copied
                ' by Similar-New land under the new header.
                If ExecuteParams(Cmd, sTrans, "@AId", fgList.TextMatrix(i, ClAId), "@GoodCode", fgList.TextMatrix(i, ClGoodCode)) < 0 Then GoTo RollBackLabel
            ElseIf fgList.TextMatrix(i, ClFlag) = "EDIT" And fgList.TextMatrix(i, ClAId) <> "" Then  'ويرايش انجام گردد
                Select Case CallType_
                    Case enmCircular.GoodAward
                        Cmd = "UPDATE BGoodAward SET  gcount=@gcount ,gaward=@gaward WHERE AId=@AId And GoodCode =@GoodCode"

                    Case enmCircular.GoodAwardR
                        Cmd = "UPDATE BGoodAwardR SET  gcount=@gcount ,gaward=@gaward WHERE AId=@AId And GoodCode =@GoodCode"

                    Case enmCircular.GoodCredit
                        Cmd = "UPDATE BGoodCredit SET  gcount=@gcount ,gaward=@gaward WHERE AId=@AId And GoodCode =@GoodCode"

                End Select
                If ExecuteParams(Cmd, sTrans, "@gcount", fgList.TextMatrix(i, Clgcount), "@gaward", fgList.TextMatrix(i, Clgaward), "@AId", fgList.TextMatrix(i, ClAId), "@GoodCode", fgList.TextMatrix(i, ClGoodCode)) < 0 Then GoTo RollBackLabel
            ElseIf fgList.TextMatrix(i, ClFlag) = "EDIT" Or fgList.TextMatrix(i, ClFlag) = "ADD" Then  'Insert  انجام گردد
                Select Case CallType_
                    Case enmCircular.GoodAward
                        Cmd = "INSERT BGoodAward( GoodCode,gcount,gaward,AId) Values(@GoodCode, @gcount ,@gaward ,@AId)"
                    Case enmCircular.GoodAwardR
                        Cmd = "INSERT BGoodAwardR( GoodCode,gcount,gaward,AId) Values(@GoodCode, @gcount ,@gaward ,@AId)"
                    Case enmCircular.GoodCredit
                        Cmd = "INSERT BGoodCredit( GoodCode,gcount,gaward,AId) Values(@GoodCode, @gcount ,@gaward ,@AId)"

                End Select
                ' Any negative result jumps to RollBackLabel, which undoes the header write and
                ' every earlier row in this save.
                If ExecuteParams(Cmd, sTrans, "@GoodCode", fgList.TextMatrix(i, ClGoodCode), "@gcount", fgList.TextMatrix(i, Clgcount), "@gaward", fgList.TextMatrix(i, Clgaward), "@AId", mAId) < 0 Then GoTo RollBackLabel
            Else
            End If
Cont:
        Next
        sTrans.Commit()
        ' Cleared right after the commit, so an error in the reload that follows reaches
        ' RollBackLabel without rolling back committed work.
        FlagSave = False
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        ' The list is read again and moved to the circular just saved (mAId) before its rows are loaded.
        Select Case CallType_
            Case enmCircular.GoodAward
                HeaderSource.DataSource = UseX("BGoodAwardH", "", Nothing, "AId")
                ' Find returns -1 when the AId is not in the reloaded list, for example if a
                ' filter hides it. Recovery_Form then works on whatever row is current.
                HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", CInt(mAId))
            Case enmCircular.GoodAwardR
                HeaderSource.DataSource = UseX("BGoodAwardRH", "", Nothing, "AId")
                HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", CInt(mAId))
            Case enmCircular.GoodCredit
                HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId")
                HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", CInt(mAId))
        End Select
        Recovery_Form(Val(mAId))

        Exit Sub
' Falls through into RollBackLabel, so a runtime error also rolls back the open transaction before
' the errors are reported.
ErrLab:
        If Not CheckAdoErr(Err, ErrLvl) Then
            If Not CheckVBErr(ErrLvl) Then
                PushErr("CmdSave: Unknown Error! ", ErrLvl)
            End If
        End If
RollBackLabel:
        If FlagSave = True Then
            sTrans.Rollback()
            FlagSave = False
        End If
        ' Adds a final message after any specific error pushed by ExecuteParams or the checks
        ' above, before QueryErrors is called.
        PushErr("CmdSave: Can't Complete The Operations!", ErrLvl)
        QueryErrors()
        Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Function ExecuteParams(ByVal cmdText As String, ByVal trans As SqlTransaction, ByVal ParamArray nameValues() As Object) As Long
        Using sqlCmd As New SqlCommand(cmdText, trans.Connection, trans)
            For n As Integer = 0 To nameValues.Length - 2 Step 2
                sqlCmd.Parameters.AddWithValue(CStr(nameValues(n)), nameValues(n + 1))
            Next
            Try
                Return sqlCmd.ExecuteNonQuery()
            Catch ex As SqlException
                Dim lvl As Short = 1
                PushErr(ex.Message, lvl)
                Return -1
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Runs "viewName Where Cluase Order By OrderCluase" and writes each result row into VSList,
    ''' matching grid column names to field names. A column named RowId receives the grid row
    ''' number. With Append, filling starts after the existing rows. Returns True on success, and
    ''' stays False after an error.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef OrderCluase As String = "") As Boolean
        Dim JRst As DataTable, i As Integer, Cln As String, ColNo As Integer
        On Error GoTo ErrL

        ReportFG_ThisForm = False
        Dim colIdx As Short
        If Not Append Then
            colIdx = 0
        Else
            colIdx = VSList.Rows - 1
        End If

        If TableNameFlag = True Then
            Cln = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            Cln = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If
        If TableNameFlag = True Then
            Cln = Cln & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        Else
            Cln = Cln & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        End If
        If pTimeOut >= 0 Then
        End If
        If UseSecondCnn Then
            JRst = SelectX(Cln, , , True, , , True)
        Else
            JRst = SelectX(Cln, , , True)
        End If

        ' Pre-sizes the grid. For three result rows without Append, Rows becomes 4 and i runs from
        ' 1 to 3.
        VSList.Rows = JRst.Rows.Count + colIdx + 1
        i = 1 + colIdx
        Dim VsRow As DataRow, vlu As String
        For Each VsRow In JRst.Rows
            For ColNo = 0 To VSList.Cols - 1
                ' Columns with a blank Name are left untouched. A named column missing from the
                ' result raises an error, which ErrL reports together with that column's key.
                If Trim(VSList.ColumnCollection(ColNo).Name) <> "" Then
                    If Trim(VSList.ColumnCollection(ColNo).Name) = "RowId" Then
                        VSList.Item(i, ColNo) = i
                    Else
                        ' DBNull becomes empty text, and other values are trimmed before they are
                        ' stored as cell text.
                        If Not IsDBNull(VsRow(Trim(VSList.ColumnCollection(ColNo).Name))) Then
                            vlu = Trim(VsRow(Trim(VSList.ColumnCollection(ColNo).Name)))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, ColNo, i, ColNo) = vlu
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, ColNo, i, ColNo) = ""
                        End If
                    End If
                End If
            Next
            i = i + 1
        Next
        JRst.Dispose()
        ' Sets the final row count from the write position, which equals the pre-sized count after
        ' a complete pass.
        VSList.Rows = i
        Return True

' With ErrLevel above 0 the errors are pushed for later display; otherwise the description is
' shown at once. The function result stays False.
ErrL:
        If ErrLevel > 0 Then
            If Not CheckAdoErr(Err, ErrLevel) Then
                If Not CheckVBErr(ErrLevel) Then
                    PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            PushErr("Field ( " & Trim(VSList.ColKey(ColNo)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
    End Function
    ''' <summary>
    ''' Starts a blank circular marked "جدید". That text is not numeric, so TextChanged loads
    ''' nothing, and the header list position is left where it was.
    ''' </summary>
    Private Sub ToolStripNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripNew.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه جدید نداريد")
            Exit Sub
        End If
        txtAId.Text = "جدید"
        mskindate.Text = curDate
        mskFromdate.Text = curDate
        FlexDetail.Rows = 1
        txtAref.Text = ""
        mskTodate.Text = ""
    End Sub
    ''' <summary>
    ''' Enter adds the selected good to FlexDetail as an ADD row, unless its code is already in the
    ''' GoodCode column.
    ''' </summary>
    Private Sub FlexGood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlexGood.KeyDown
        If e.KeyCode = Keys.Enter Then
            If FlexDetail.FindRow(FlexGood.Item(FlexGood.Row, 0), 0, 1) <> -1 Then
                MsgBox("کالا  در لیست می باشد و تکراری است")
                Exit Sub
            End If
            FlexDetail.Rows = FlexDetail.Rows + 1
            ' Scrolls to the new last row so that BottomRow, used below, addresses it.
            FlexDetail.TopRow = FlexDetail.Rows - 1
            FlexDetail.Row = FlexDetail.Rows - 1

            FlexDetail.TextMatrix(FlexDetail.BottomRow, ClGoodCode) = FlexGood.Item(FlexGood.Row, 0)
            FlexDetail.TextMatrix(FlexDetail.BottomRow, ClFlag) = "ADD"
            ' Copies gcount from the row above, so consecutive entries repeat the previous count.
            FlexDetail.TextMatrix(FlexDetail.BottomRow, Clgcount) = FlexDetail.TextMatrix(FlexDetail.BottomRow - 1, Clgcount)
        End If
        If e.KeyCode = Keys.Delete Then
        End If
    End Sub
    ''' <summary>
    ''' ADD rows keep their flag so that they are inserted. Any other edited row becomes EDIT, which
    ''' Save_Form updates when it has an AId and inserts otherwise.
    ''' </summary>
    Private Sub FlexDetail_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.AfterEdit
        If FlexDetail.Item(e.Row, ClFlag) <> "ADD" Then
            FlexDetail.TextMatrix(e.Row, ClFlag) = "EDIT"
        End If
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد")
            Exit Sub
        End If
        Save_Form(FlexDetail)
    End Sub
    Private Sub txtAId_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAId.KeyUp
        If e.KeyCode = Keys.Enter Then mskindate.Focus()
    End Sub
    ''' <summary>
    ''' Leaving the id box disables it before the lookup. Moving Position then raises
    ''' CurrentChanged, which sets txtAId.Text, and that text change now reloads the details because
    ''' the box is disabled.
    ''' </summary>
    Private Sub txtAId_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAId.LostFocus
        Dim i As Integer
        txtAId.Enabled = False
        i = HeaderSource.Find("AId", txtAId.Text)
        If i = -1 Then
            MsgBox("بخش نامه فوق موجود نیست")
        Else
            HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", txtAId.Text)
            Recovery_Form(HeaderSource.Current("AId"))
        End If
    End Sub
    ''' <summary>
    ''' Reloads only for an existing numeric id and only while the box is disabled, so typing an id
    ''' does not run a query for each key.
    ''' </summary>
    Private Sub txtAId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAId.TextChanged
        If txtAId.Text <> "جدید" And IsNumeric(txtAId.Text) And txtAId.Enabled = False Then
            Recovery_Form(HeaderSource.Current("AId"))
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current saved circular after confirmation, in its own transaction. Only the
    ''' header table receives a DELETE here.
    ''' </summary>
    Private Sub ToolStripDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDelete.Click
        Dim ErrLvl As Short
        If Not UserAcR.IsDel Then
            Msg("اجازه حذف نداريد")
            Exit Sub
        End If
        ' A circular that is still new or has a non-numeric id has no stored row to delete.
        If txtAId.Text = "جدید" Or Not IsNumeric(txtAId.Text) Then
            MsgBox("بخش نامه فوق هنوز ثبت نشده است")
            Exit Sub
        End If
        Dim sTrans As SqlTransaction
        Dim FlagSave As Boolean
        If MsgBox("آیا میخواهید بخش نامه فوق حذف گردد؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.Yes Then
            sTrans = MyCn.BeginTransaction
            FlagSave = True
            Dim SCmd As String
            Select Case CallType_
                Case enmCircular.GoodAward
                    SCmd = "Delete From BGoodAwardH Where AId =" & txtAId.Text
                Case enmCircular.GoodAwardR
                    SCmd = "Delete From BGoodAwardRH Where AId =" & txtAId.Text
                Case enmCircular.GoodCredit
                    SCmd = "Delete From BGoodCreditH Where AId =" & txtAId.Text

            End Select
            Dim Retcode As Long
            ' ExecuteX runs inside sTrans, and a negative result is sent to the rollback path.
            Retcode = ExecuteX(SCmd, , , , True, , sTrans)
            If Retcode < 0 Then GoTo RollBackLabel
            sTrans.Commit()
            FlagSave = False
            MsgBox("حذف انجام شد")
        End If
        ' The header list is reloaded whether or not the deletion was confirmed.
        Select Case CallType_
            Case enmCircular.GoodAward
                HeaderSource.DataSource = UseX("BGoodAwardH", "", Nothing, "AId")
                HeaderSource.MovePrevious()
            Case enmCircular.GoodAwardR
                HeaderSource.DataSource = UseX("BGoodAwardRH", "", Nothing, "AId")
                HeaderSource.MovePrevious()
            Case enmCircular.GoodCredit
                HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId")
                HeaderSource.MovePrevious()
        End Select
        Exit Sub
RollBackLabel:
        If FlagSave = True Then
            sTrans.Rollback()
            FlagSave = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLvl)
        QueryErrors()
        Cursor = Cursors.Default
    End Sub
    Private Sub frmCircular_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs when Outcall calls Show, so UserAcR is filled before any toolbar button can be
        ' clicked.
        UserAcR = UserAccess.AccessRight(0, 0, 112)
    End Sub
    ''' <summary>
    ''' Turns the rows on screen into a new circular. Clearing ClAId makes Save_Form insert kept
    ''' rows under the new id and skip DELETE rows, which then have no AId.
    ''' </summary>
    Private Sub ToolStripSimNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSimNew.Click
        Dim i As Integer
        If Not UserAcR.IsWrite Then
            Msg("اجازه جدید نداريد")
            Exit Sub
        End If
        txtAId.Text = "جدید"
        mskindate.Text = curDate
        mskFromdate.Text = curDate
        For i = 1 To FlexDetail.Rows - 1
            If FlexDetail.TextMatrix(i, ClFlag) <> "DELETE" Then FlexDetail.TextMatrix(i, ClFlag) = "ADD"
            FlexDetail.TextMatrix(i, ClAId) = ""
        Next
        txtAref.Text = ""
        mskTodate.Text = ""

    End Sub
    ''' <summary>
    ''' Clears the form and enables txtAId for typing an id. txtAId_LostFocus then looks it up and
    ''' loads it.
    ''' </summary>
    Private Sub TlbLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbLoad.Click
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
    ''' Delete or Backspace marks the row and hides it instead of removing it, so Save_Form can
    ''' still delete it by its AId.
    ''' </summary>
    Private Sub FlexDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlexDetail.KeyDown
        If e.KeyCode = Keys.Back Or (e.KeyCode = Keys.Delete) Then
            FlexDetail.TextMatrix(FlexDetail.Row, ClFlag) = "DELETE"
            FlexDetail.RowHidden(FlexDetail.Row) = True
        End If
        If e.KeyCode = Keys.Enter And FlexDetail.TextMatrix(FlexDetail.Row, FlexDetail.Col).Trim <> "" Then
            ' The parentheses pass copies of Row and Col, so nextCol moves the cursor only through
            ' the properties it sets on Vsf.
            nextCol(FlexDetail, (FlexDetail.Row), (FlexDetail.Col))
        End If
    End Sub
    ''' <summary>
    ''' Scans right from tCol+1 for a visible, editable column. Passing the last column wraps to
    ''' column 1 and moves down a row unless tRow is the last row. Example: with Cols = 6, tCol = 3,
    ''' column 4 hidden and column 5 editable, Col becomes 5.
    ''' </summary>
    Private Sub nextCol(ByRef Vsf As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByRef tRow As Integer, ByRef tCol As Integer)
        Dim x As Short
        Dim Cellok As Boolean
        x = tCol + 1
        Cellok = False
        While Cellok = False
            If Vsf.ColHidden(x) = False And CType(Vsf.ColumnCollection(x), C1.Win.C1FlexGrid.RowCol).AllowEditing = True Then
                Vsf.Col = x
                Cellok = True
            Else
                x = x + 1
            End If
            If x = Vsf.Cols Then
                x = 1
                If tRow <> Vsf.Rows - 1 Then Vsf.Row = tRow + 1
            End If
        End While
    End Sub
    ''' <summary>
    ''' The checked value is the comma-joined list of GID values. An empty selection clears the
    ''' goods grid instead of querying.
    ''' </summary>
    Private Sub chkProvider_EditValueChanged(sender As Object, e As EventArgs) Handles chkProvider.EditValueChanged
        If chkProvider.EditValue Is Nothing Then Return
        If Not String.IsNullOrEmpty(chkProvider.EditValue.ToString) Then
            providerGoodDataTable = getproviderGoodDataTable(chkProvider.EditValue.ToString)
            fillProviderGood(providerGoodDataTable)
        Else
            FlexGood.DataSource = Nothing
        End If
    End Sub
    Private OldfvpDesc As String
    ''' <summary>
    ''' The group codes are spliced as text into the quoted fnSplitString argument, with single
    ''' quotes doubled so the literal stays closed. For example, "3,5" gives fnSplitString('3,5',
    ''' ','). SelectedRow starts as a bit set to 0 for every good.
    ''' </summary>
    Private Function getproviderGoodDataTable(providerCode As String) As DataTable
        Dim query As String =
            "SELECT CAST ('0' AS BIT) AS SelectedRow, GoodCode,GoodName,CountUnit FROM dbo.Good WHERE Gid IN ( SELECT * FROM   fnSplitString('@Gid', ',') )"
        query = query.Replace("@Gid", providerCode.Replace("'", "''"))
        Return SelectX(query)
    End Function
    Private Sub fillProviderGood(providerGood As DataTable)
        FlexGood.DataSource = providerGood
        FlexGood.ColumnCollection(0).Caption = "کد کالا"
        FlexGood.ColumnCollection(1).Caption = "نام کالا"
        FlexGood.ColumnCollection(2).Caption = "واحد سنجش"
    End Sub
    Private FilCaption As String
    ''' <summary>
    ''' Restores the previous description into Dsc_Srch, then opens the report generator with this
    ''' form as caller and a kind-specific setting. The filter it leaves in Dsc_Srch is what
    ''' Recovery_Form reads. The title then shows FilCaption.
    ''' </summary>
    Private Sub cmdFilter_Click(eventSender As Object, eventArgs As EventArgs) Handles TlbFilter.Click
        Dsc_Srch.fvpDesc = OldfvpDesc
        Dim Inst As New frmReportGenerator
        Inst.callerForm = Me
        Select Case CallType_
            Case enmCircular.GoodCredit
                Inst.outcall(330, True, "‌تعيين محدوده فرجه خرید ", Nothing, OldfvpDesc, True, FilCaption)
            Case enmCircular.GoodAward

                Inst.outcall(331, True, "‌تعيين محدوده بخشنامه تعدادی جایزه ", Nothing, OldfvpDesc, True, FilCaption)
            Case enmCircular.GoodAwardR

                Inst.outcall(332, True, "‌تعيين محدوده بخشنامه ریالی جایزه ", Nothing, OldfvpDesc, True, FilCaption)
        End Select
        Text = FilCaption
    End Sub
    ''' <summary>
    ''' Clears the shared filter so Recovery_Form shows all headers, and removes the current header
    ''' filter immediately.
    ''' </summary>
    Private Sub TlbRemFilter_Click(sender As Object, e As EventArgs) Handles TlbRemFilter.Click
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        Text = ""
        HeaderSource.RemoveFilter()
    End Sub
    ''' <summary>
    ''' Cancels the real row removal and flags and hides the row instead, the same way the Delete
    ''' key does, so Save_Form can act on it.
    ''' </summary>
    Private Sub FlexDetail_BeforeDeleteRow(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.BeforeDeleteRow
        FlexDetail.TextMatrix(e.Row, ClFlag) = "DELETE"
        FlexDetail.RowHidden(e.Row) = True
        e.Cancel = True
    End Sub
    Private Sub ToolStripcredit_Click(sender As Object, e As EventArgs) Handles ToolStripcredit.Click
        Dim Inst As New frmBCircularWithCredit
        ' Passes the detail grid and the current header field texts to frmBCircularWithCredit.
        Inst.OutcallOnlyCrdit(enmCircular.BGoodCredit, FlexDetail, Me, txtAref.Text, mskFromdate.Text, mskTodate.Text, mskindate.Text)
    End Sub
    Private Sub TlbExcel_Click(sender As Object, e As EventArgs) Handles TlbExcel.Click
        'Save file to excel
        On Error GoTo HErr
        Dim ErrLvl As Integer
        Dim SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
        Dim fileName As String = ""
        ' Errors while the dialog is set up are ignored. Only SaveExcel, after error handling is
        ' switched back to HErr, reaches the error report.
        On Error Resume Next
        SaveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx"
        SaveFileDialog1.Title = "ذخیره فایل اکسل"
        SaveFileDialog1.DefaultExt = "xlsx"
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fileName = SaveFileDialog1.FileName
            On Error GoTo HErr
            FlexDetail.SaveExcel(fileName, 1 + 128)
        End If
        ' Reached only on the normal path; after an error the dialog is left to the garbage
        ' collector.
        SaveFileDialog1.Dispose()
        Exit Sub
HErr:
        If Not CheckAdoErr(Err, ErrLvl) Then
            If Not CheckVBErr(ErrLvl) Then
                PushErr("CmdSave: Unknown Error! ", ErrLvl)
            End If
        End If
        QueryErrors()
        Cursor = Cursors.Default
    End Sub
End Class
