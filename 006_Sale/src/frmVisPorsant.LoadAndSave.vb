' Builds, restores and saves a table of per-item sales and receipt figures, held in
' B_BuzPardakhteVis and keyed by financial year and base number. Load reads the user's two access
' rights, fills every date range with the current month and loads the rule table from
' B_BuzPardakhteVisSop, which loadGrid needs to have rows. loadGrid checks the inputs and then
' either shows rows already stored for the year and base number or gets fresh rows from the table
' function sanfn102318 into MGrid. cmdSave replaces the stored rows with the rows in the grid
' inside one transaction, and first deletes a financial document linked to the old rows if the
' user agrees. SqlText, SqlNumber and SqlValue turn each value into literal text for the SQL these
' methods build.
Imports JMPUB
Imports System.Data.SqlClient

Partial Public Class frmVisPorsant
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Runs once when the form loads. The access rights, TblAein and the default dates that
    ''' loadGrid and cmdSave use are all set here.
    ''' </summary>
    Private Sub frmTamin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' cmdSave checks UserAcR, fetched with code 123, for write permission. UserDocAcR, fetched
        ' with code 124, only decides below whether GrpDoc is enabled.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 123)
        UserDocAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 124)

        ' ParentForm is read directly, so the form must be hosted in another form when it loads.
        ' It is sized 20 pixels narrower and 200 pixels shorter than that form's client area.
        Me.Width = ParentForm.ClientSize.Width - 20
        Me.Height = ParentForm.ClientSize.Height - 200

        Tools.CFP(Me)

        txtFinancyear.Text = JMPUB.Pub1.objYear.Financyear

        ' curDate is read as yyyy/mm/dd. The month length is 31 for months 1 to 6, 30 for months 7
        ' to 11 and 29 for month 12. For example, "1402/05/14" gives "1402/05/01" and
        ' "1402/05/31", and "1402/12/03" gives "1402/12/29".
        Dim Fdate As String = JMPUB.Pub1.curDate.Substring(0, 7) & "/01"
        Dim Tdate As String = JMPUB.Pub1.curDate.Substring(0, 7) & "/" & IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 1 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 7, 31, IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 7 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 12, 30, 29))


        ' All three ranges start on the same month. The third pair (TxtSaleBFdate/TxtSaleBTdate)
        ' is not checked in loadGrid, but it is still passed to sanfn102318.
        TxtSaleFdate.Text = Fdate
        TxtSaleTdate.Text = Tdate
        TxtRecFdate.Text = Fdate
        TxtRecTdate.Text = Tdate
        TxtSaleBFdate.Text = Fdate
        TxtSaleBTdate.Text = Tdate


        ' With Append paste mode, rows pasted from the clipboard are added as new grid rows.
        ' MultiSelect allows more than one row to be selected at once.
        GV.OptionsSelection.MultiSelect = True
        GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Append

        If UserDocAcR.IsRead = True Then GrpDoc.Enabled = True Else GrpDoc.Enabled = False
        Dim strSQL As String
        strSQL = String.Format("SELECT P.* FROM dbo.B_BuzPardakhteVisSop P   order by P.SopType")


        ' TblAein stays in a field. loadGrid stops while the table has no rows, and loadGridSop
        ' binds it again.
        TblAein = SQLLib.SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)

        Dim Msg1 As String
        ' The grid is bound only when rules exist. If the table is empty, a warning is shown and
        ' TblAein keeps the empty table.
        If TblAein.Rows.Count > 0 Then
            GridAein.DataSource = TblAein
        Else

            Msg1 = "آیین نامه خالی است"

            Message.Msg(Msg1, MsgBoxStyle.OkOnly)

        End If

        DefaultToolTipController1.SetToolTip(WindowsUIButtonPanel1, "برای Paste شدن روی ستون وضعیت ابتدا کلیک کنید")

        ' Stores the full width and a narrower width that keeps only 10 pixels of the first split
        ' panel.
        originalFormwidth = Me.Width
        originalFormCollapsed = Me.Width - SplitMainer.Panel1.Width + 10
        ChkBarcode.Checked = False
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil. The caller adds the surrounding quotes.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Val reads only the leading numeric part of the text, so "12abc" gives 12 and "" or "abc"
    ''' gives 0. Invariant formatting always writes "." as the decimal point, so the result is
    ''' always a bare number in the SQL.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Return Val(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Nothing and DBNull become the unquoted word NULL. Strings are quoted and escaped. Other
    ''' values, such as decimals, are written unquoted in invariant format, e.g. 1234.5 becomes
    ''' "1234.5".
    ''' </summary>
    Private Function SqlValue(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return "NULL"
        If TypeOf value Is String Then Return "'" & SqlText(value) & "'"
        Return Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Checks the inputs, then fills MGrid either with stored rows or with rows computed by
    ''' sanfn102318. Each failed check shows a message, moves focus to the field at fault and exits
    ''' before any query runs.
    ''' </summary>
    Sub loadGrid()
        Dim Strsql As String
        Dim tbl As DataTable
        Dim Msg As String
        Dim msgRes As MsgBoxResult
        Dim Index As Integer


        If TblAein.Rows.Count = 0 Then
            Msg = ".آیین نامه ها خالی است"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            txtFinancyear.Focus()
            Exit Sub
        End If

        If txtFinancyear.Text = "" Then
            Msg = ".سال را وارد كنيد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            txtFinancyear.Focus()
            Exit Sub
        End If

        If Val(txtRDBaseNo.Text) = 0 Then
            Msg = "شماره مبنا مشخص نشده است"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            txtRDBaseNo.Focus()
            Exit Sub
        End If

        ' A DtoN result below zero means the date could not be read. Only the sale and receipt
        ' ranges are checked here.
        If DateConvert.DtoN(TxtSaleFdate.Text) < 0 Then
            Msg = "تاریخ شروع فروش  مشخص گردد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            TxtSaleFdate.Focus()
            Exit Sub
        End If

        If DateConvert.DtoN(TxtSaleTdate.Text) < 0 Then
            Msg = "تاریخ پایان فروش  مشخص گردد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            TxtSaleTdate.Focus()
            Exit Sub
        End If

        If DateConvert.DtoN(TxtRecFdate.Text) < 0 Then
            Msg = "تاریخ شروع وصول  مشخص گردد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            TxtRecFdate.Focus()
            Exit Sub
        End If

        If DateConvert.DtoN(TxtRecTdate.Text) < 0 Then
            Msg = "تاریخ پایان وصول  مشخص گردد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            TxtRecTdate.Focus()
            Exit Sub
        End If

        ' A holiday count of 0 is rejected. Text that Val cannot read also gives 0.
        If Val(txtholidays.Text) = 0 Then
            Msg = "تعداد روز تعطیل مشخص گردد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            txtholidays.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The grid is disabled and unbound until the query finishes, so the old rows are not shown
        ' during the wait.
        MGrid.Enabled = False
        MGrid.DataSource = Nothing

        ' Stored rows are matched on FinancYear and RDBaseNo only. Restoring them ignores the
        ' dates and other inputs now on screen.
        Strsql = String.Format("SELECT V.* FROM dbo.B_BuzPardakhteVis V WHERE FinancYear='{0}'  And RDBaseNo ={1}  order by  V.InvCode,V.PCode", SqlText(txtFinancyear.Text), SqlNumber(txtRDBaseNo.Text))
        tbl = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then

            Msg = "برای ماه فوق اطلاعات پور سانت  موجود است آیا اطلاعات  بازیابی شود؟ "
            msgRes = Message.Msg(Msg, MsgBoxStyle.YesNo)

            ' The Yes path binds the stored rows as they are. It does not update TxtInvName or fit
            ' the columns.
            If msgRes = MsgBoxResult.Yes Then

                MGrid.DataSource = tbl

            Else
                ' Arguments in order: the quoted year, then type number, base number, Takid type
                ' number and Takid base number. Next come six DtoN dates: sale from/to, receipt
                ' from/to and the third range from/to. Last are holidays, TxtIncCust and
                ' txtIncGood. Every argument after the year is an unquoted number, so an empty
                ' text box passes 0.
                Strsql = String.Format("SELECT P.* FROM dbo.sanfn102318('{0}', {1}, {2} , {3}, {4},{5},{6},{7},{8},{9},{10},{11},{12},{13} ) P order by P.InvCode,P.PCode", SqlText(txtFinancyear.Text), SqlNumber(txtTypeNo.Text), SqlNumber(txtRDBaseNo.Text), SqlNumber(txtTakidTypeNo.Text), SqlNumber(txtTakidRDBaseNo.Text), DateConvert.DtoN(TxtSaleFdate.Text), DateConvert.DtoN(TxtSaleTdate.Text), DateConvert.DtoN(TxtRecFdate.Text), DateConvert.DtoN(TxtRecTdate.Text), DateConvert.DtoN(TxtSaleBFdate.Text), DateConvert.DtoN(TxtSaleBTdate.Text), SqlNumber(txtholidays.Text), SqlNumber(TxtIncCust.Text), SqlNumber(txtIncGood.Text))
                tbl = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)

                If tbl.Rows.Count > 0 Then
                    ' The first row's InvName fills TxtInvName, with "" given to Tools.NullCheck
                    ' as the fallback.
                    TxtInvName.Text = Tools.NullCheck(tbl.Rows(0).Item("InvName"), "")
                    MGrid.DataSource = tbl
                    GV.BestFitColumns()

                Else
                    ' An empty result is only logged through SQLLib.PushErr. No message box
                    ' appears and the grid is left unbound.
                    Msg = "CmdLoad:  Error Load sanfn102317! "
                    SQLLib.PushErr(Msg, Index)
                End If
            End If
        Else

            ' Same computation as the No branch above, used when nothing is stored yet for this
            ' year and base number.
            Strsql = String.Format("SELECT P.* FROM dbo.sanfn102318('{0}', {1}, {2} , {3}, {4},{5},{6},{7},{8},{9},{10},{11},{12},{13} ) P order by P.InvCode,P.PCode", SqlText(txtFinancyear.Text), SqlNumber(txtTypeNo.Text), SqlNumber(txtRDBaseNo.Text), SqlNumber(txtTakidTypeNo.Text), SqlNumber(txtTakidRDBaseNo.Text), DateConvert.DtoN(TxtSaleFdate.Text), DateConvert.DtoN(TxtSaleTdate.Text), DateConvert.DtoN(TxtRecFdate.Text), DateConvert.DtoN(TxtRecTdate.Text), DateConvert.DtoN(TxtSaleBFdate.Text), DateConvert.DtoN(TxtSaleBTdate.Text), SqlNumber(txtholidays.Text), SqlNumber(TxtIncCust.Text), SqlNumber(txtIncGood.Text))
            tbl = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 0, False, False, 3600)

            If tbl.Rows.Count > 0 Then
                TxtInvName.Text = Tools.NullCheck(tbl.Rows(0).Item("InvName"), "")
                MGrid.DataSource = tbl
                GV.BestFitColumns()

            Else
                Msg = "CmdLoad:  Error Load sanfn102317! "
                SQLLib.PushErr(Msg, Index)
            End If
        End If

        ' After each load the display sort is reset to PCode ascending. This replaces the InvCode,
        ' PCode order the SQL returned.
        GV.ClearSorting()
        CType(GV.Columns("PCode"), DevExpress.XtraGrid.Columns.GridColumn).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Cursor = Cursors.Default
        MGrid.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears MGrid and binds the rule table held in TblAein to GridAein again, without re-querying
    ''' it.
    ''' </summary>
    Sub loadGridSop()

        Cursor = Cursors.WaitCursor

        MGrid.Enabled = False
        MGrid.DataSource = Nothing
        GridAein.DataSource = TblAein

        Cursor = Cursors.Default
        MGrid.Enabled = True
    End Sub

    ''' <summary>
    ''' The load button only calls loadGrid, which does all the checks itself.
    ''' </summary>
    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        loadGrid()


    End Sub
    ''' <summary>
    ''' Replaces the stored rows for the year and base number with the grid's rows. Each delete,
    ''' document delete and insert goes through one transaction. Any ExecuteX failure jumps to
    ''' Err_Save, which rolls everything back.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Rstr As Integer
        Dim MyError As Integer
        Dim TTrans As SqlTransaction
        Dim Strsql As String
        Dim tbl As DataTable
        Dim Msg As String
        Dim MsgRes As MsgBoxResult

        ' Write permission comes from UserAcR, which Load set.
        If Not UserAcR.IsWrite Then
            Msg = "اجازه ثبت نداريد."
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' An empty grid stops the save before anything is read or deleted.
        If GV.RowCount <= 0 Then
            Msg = ".لیست خالی است ابتدا بازیابی کنید سپس پس از انتخاب سطرهای موردنظر ثبت موقت فرماییددر انتها سند مالی ثبت گردد "
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
            CmdRet.Focus()
            Exit Sub
        End If

        ' This check uses the same key as the delete below, so confirming here means every stored
        ' row for the year and base number will be replaced.
        Strsql = String.Format("SELECT * FROM dbo.B_BuzPardakhteVis WHERE FinancYear='{0}' And RDBaseNo = {1}", SqlText(txtFinancyear.Text), SqlNumber(txtRDBaseNo.Text))
        tbl = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then


            Msg = "برای ماه فوق اطلاعات بازپرداخت موجود است برای جایگزین شدن مطمئن هستید؟ "
            MsgRes = Message.Msg(Msg, MsgBoxStyle.YesNo)

            If MsgRes = MsgBoxResult.No Then
                Exit Sub
            Else
                ' Only the first stored row's TempDocNo is examined. When it is set, the document
                ' delete starts the transaction, and the rows' delete and inserts later join it.
                If Not IsDBNull(tbl.Rows(0).Item("TempDocNo")) Then


                    Msg = "برای ماه فوق اطلاعات بازپرداخت موجود است وسند مالی بر اساس آن موجود است برای جایگزین شدن مطمئن هستید؟ "
                    MsgRes = Message.Msg(Msg, MsgBoxStyle.YesNo)
                    If MsgRes = MsgBoxResult.Yes Then
                        TTrans = Pub1.MyCn.BeginTransaction
                        Strsql = String.Format("dbo.A_spDeleteDoc @FinancYear = '{0}'  , @TempDocNo = {1}", SqlText(txtFinancyear.Text), SqlValue(tbl.Rows(0).Item("TempDocNo")))
                        Rstr = SQLLib.ExecuteX(Strsql, False, 200, False, False, MyError + 1, TTrans)
                        ' ExecuteX results of -1 or more count as success. Only values below -1
                        ' jump to Err_Save.
                        If Rstr < -1 Then
                            GoTo Err_Save
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            End If
        End If
        Cursor = Cursors.WaitCursor

        MGrid.Enabled = False
        SplitMain.Enabled = False

        ' A document deletion above is already in this transaction and is rolled back with the rows.
        If TTrans Is Nothing Then TTrans = Pub1.MyCn.BeginTransaction

        ' This delete and every row below share one transaction that commits after the last row,
        ' so a failure at any point rolls back the delete and all inserted rows.
        Strsql = String.Format("DeLete FROM dbo.B_BuzPardakhteVis WHERE FinancYear='{0}' and RDBaseNo ={1} ", SqlText(txtFinancyear.Text), SqlNumber(txtRDBaseNo.Text))
        Rstr = SQLLib.ExecuteX(Strsql, False, 200, False, False, MyError + 1, TTrans)
        If Rstr < -1 Then
            GoTo Err_Save
        End If

        ' Inserts one row per row handle from 0 to GV.RowCount - 1, which are the rows the view
        ' shows. Selected rows get no special handling.
        For Ic As Integer = 0 To GV.RowCount - 1

            ' GType uses the cell's display text, quoted. TkAAmount's display text goes through
            ' SqlValue, so it is also quoted. Description always goes inside quotes, so an empty
            ' cell is saved as an empty string, not NULL. Every other empty cell becomes NULL.
            Strsql = String.Format("INSERT INTO dbo.B_BuzPardakhteVis (FinancYear, RDBaseNo, GType, PCode,
                                                                       InvCode, DepId, AVPrice, GoalSalePrice,
                                                                       SaleAAmount, SalePrice,GoalSaleCare, PSalePrice, 
                                                                       GoalRecPrice, RecAAmount, RPrice, PRecPrice,PaPrice,
                                                                       CustNumer, CustCareNumber, CustAAmount, PCustCarePrice,CustIncCount,CustIncPrice,
                                                                       GoodNumer, GoodCareNumber, GoodAAmount, PGoodCarePrice,GoodIncCount,GoodIncPrice,
                                                                       NimAAmount, NimPrice,PNimPrice, TkAAmount, TkPrice, PTkPrice,
                                                                       TJAAmount, TJPrice,PTJPrice, WAAmount, WSPrice, PWSPrice,
                                                                       RetSaleAAmount, RetSalePrice,PRetSalePrice, TakidPrice,TakidAAmount,PTakidPrice, VjPrice, 
                                                                       AlPrice, PSumPrice, PTotalPrice,Description) 
                                                           VALUES ('{0}',{1}, '{2}',{3} ,
                                                                   {4},{5},{6}, {7},
                                                                    {8}, {9},{10}, {11},
                                                                    {12}, {13}, {14}, {15},{16},{17},
                                                                    {18},{19},{20},{21},{22},{23},
                                                                   {24},{25},{26},{27},{28},{29},
                                                                   {30},{31},{32},{33},{34},{35},
                                                                   {36},{37},{38},{39},{40},{41},
                                                                   {42},{43},{44},{45},{46},{47},{48},
                                                                    {49},{50},'{51}'    ) ", SqlText(txtFinancyear.Text), SqlNumber(txtRDBaseNo.Text), SqlText(GV.GetRowCellDisplayText(Ic, "GType")), SqlValue(GV.GetRowCellValue(Ic, "PCode")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "InvCode")), SqlValue(GV.GetRowCellValue(Ic, "DepId")), SqlValue(GV.GetRowCellValue(Ic, "AVPrice")), SqlValue(GV.GetRowCellValue(Ic, "GoalSalePrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "SaleAAmount")), SqlValue(GV.GetRowCellValue(Ic, "SalePrice")), SqlValue(GV.GetRowCellValue(Ic, "GoalSaleCare")), SqlValue(GV.GetRowCellValue(Ic, "PSalePrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "GoalRecPrice")), SqlValue(GV.GetRowCellValue(Ic, "RecAAmount")), SqlValue(GV.GetRowCellValue(Ic, "RPrice")), SqlValue(GV.GetRowCellValue(Ic, "PRecPrice")), SqlValue(GV.GetRowCellValue(Ic, "PaPrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "CustNumer")), SqlValue(GV.GetRowCellValue(Ic, "CustCareNumber")), SqlValue(GV.GetRowCellValue(Ic, "CustAAmount")), SqlValue(GV.GetRowCellValue(Ic, "PCustCarePrice")), SqlValue(GV.GetRowCellValue(Ic, "CustIncCount")), SqlValue(GV.GetRowCellValue(Ic, "CustIncPrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "GoodNumer")), SqlValue(GV.GetRowCellValue(Ic, "GoodCareNumber")), SqlValue(GV.GetRowCellValue(Ic, "GoodAAmount")), SqlValue(GV.GetRowCellValue(Ic, "PGoodCarePrice")), SqlValue(GV.GetRowCellValue(Ic, "GoodIncCount")), SqlValue(GV.GetRowCellValue(Ic, "GoodIncPrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "NimAAmount")), SqlValue(GV.GetRowCellValue(Ic, "NimPrice")), SqlValue(GV.GetRowCellValue(Ic, "PNimPrice")), SqlValue(GV.GetRowCellDisplayText(Ic, "TkAAmount")), SqlValue(GV.GetRowCellValue(Ic, "TkPrice")), SqlValue(GV.GetRowCellValue(Ic, "PTkPrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "TJAAmount")), SqlValue(GV.GetRowCellValue(Ic, "TJPrice")), SqlValue(GV.GetRowCellValue(Ic, "PTJPrice")), SqlValue(GV.GetRowCellValue(Ic, "WAAmount")), SqlValue(GV.GetRowCellValue(Ic, "WSPrice")), SqlValue(GV.GetRowCellValue(Ic, "PWSPrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "RetSaleAAmount")), SqlValue(GV.GetRowCellValue(Ic, "RetSalePrice")), SqlValue(GV.GetRowCellValue(Ic, "PRetSalePrice")), SqlValue(GV.GetRowCellValue(Ic, "TakidPrice")), SqlValue(GV.GetRowCellValue(Ic, "TakidAAmount")), SqlValue(GV.GetRowCellValue(Ic, "PTakidPrice")), SqlValue(GV.GetRowCellValue(Ic, "VjPrice")), _
                                        SqlValue(GV.GetRowCellValue(Ic, "AlPrice")), SqlValue(GV.GetRowCellValue(Ic, "PSumPrice")), SqlValue(GV.GetRowCellValue(Ic, "PTotalPrice")), SqlText(GV.GetRowCellValue(Ic, "Description")))

            Rstr = SQLLib.ExecuteX(Strsql, False, 200, False, False, MyError + 1, TTrans)
            If Rstr < -1 Then
                GoTo Err_Save
            End If
        Next
        ' The commit happens only after every row is inserted. The success message and UI reset
        ' follow it.
        TTrans.Commit()


        Msg = ".ثبت انجام شد"
        Message.Msg(Msg, MsgBoxStyle.OkOnly)
        Cursor = Cursors.Default
        MGrid.Enabled = True
        SplitMain.Enabled = True
        Exit Sub

' Re-enables the UI, rolls back whatever the transaction holds, including the deleted document and
' rows, then logs the failure and shows the query errors.
Err_Save:
        Cursor = Cursors.Default
        MGrid.Enabled = True
        SplitMain.Enabled = True
        If Not TTrans Is Nothing Then
            TTrans.Rollback()
        End If
        Msg = "CmdSAve: Can't Complete The Operations!"
        SQLLib.PushErr(Msg, MyError)
        DevTools.QueryErrors(False)
        cmdSave.Focus()

    End Sub

End Class
