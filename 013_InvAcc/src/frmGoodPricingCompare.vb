' Lists receipt and delivery lines for the chosen inventories and receipt/delivery types, keeps a
' running quantity and value per good, and compares those lines with amounts, fees and prices read
' back from an Excel sheet. Loading the form fills the two checked filter lists. CmdRet_Click runs
' LoadData, which builds the SQL filter from those lists and the date or document range, binds the
' result and writes running totals into the bound rows. CmdImport_Click reloads through LoadData,
' then fills NewAmount, NewFee and NewPrice by matching RD_UID against the file. The row-style and
' filter handlers read those columns, and ChkSelDiff and the grid's non-column filter keep each
' other in step.
Imports System.Data.OleDb

Friend Class frmGoodPricingCompare
    Private PointOptions1 As New DevExpress.XtraCharts.PointOptions()
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim NewAmountChange As Boolean
    Dim NewFeeChange As Boolean
    Dim NewPriceChange As Boolean
    Private WithEvents pageBreakLink As New DevExpress.XtraPrinting.Link()

    Public Sub New()
        InitializeComponent()
        AddHandler CmdExport.Click, AddressOf CmdExport_Click
    End Sub

    ''' <summary>
    ''' Fills both checked lists with every row of their tables, and every item starts checked
    ''' whatever its InvClass, so a first retrieval covers all inventories and all types. Each
    ''' item's value is the numeric code that CheckedValueList later joins into LoadData's SQL IN
    ''' lists.
    ''' </summary>
    Private Sub frmGoodPricingCompare_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 11)

        ' Default filters are document numbers 1 through 9999999, and dates from the fiscal year
        ' start (turned from its numeric form by NtoD) up to the current date.
        txtDocF.Text = "1"
        txtDocTo.Text = "9999999"
        TxtFdate.Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
        TxtTdate.Text = JMPUB.Pub1.curDate
        Dim DTB1 As DataTable
        Dim CMD As String
        CMD = "Select (cast(InvCode as Varchar(30)) + ' - ' + Invname) As Invname," &
              "InvCode,InvClass  From Inventory "
        DTB1 = JMPUB.SQLLib.SelectX(CMD, Nothing, "", True, 0, 200, False, False, 3600)
        If DTB1.Rows.Count > 0 Then
            For Each Dr As DataRow In DTB1.Rows
                Dim Item As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Dr("InvCode"), CStr(Dr("InvName")), IIf(Dr("InvClass") = 100, CheckState.Checked, CheckState.Checked))
                Dim n As Integer = ChkComboInv.Properties.Items.Add(Item)
            Next
        End If

        ' Types are listed in RDClassCode order and keyed by RecDlvType, which is the value
        ' LoadData matches against GV.TypeNo.
        CMD = "Select (cast(RecDlvType as Varchar(30)) + ' - ' + RecDlvTypeDsc) As RecDlvTypeDsc," & _
              "RecDlvType,RDClassCode  From GoodRDType ORDER BY RDClassCode"
        DTB1 = JMPUB.SQLLib.SelectX(CMD, Nothing, "", True, 0, 200, False, False, 3600)
        If DTB1.Rows.Count > 0 Then
            For Each Dr As DataRow In DTB1.Rows
                Dim Item As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Dr("RecDlvType"), CStr(Dr("RecDlvTypeDsc")), CheckState.Checked)
                Dim n As Integer = ChkComboRDType.Properties.Items.Add(Item)
            Next
        End If
        txtMessageShow.Visible = False
        ' Columns are hidden by field name before any data is bound, so each of these names must
        ' already exist as a column of the view when the form loads; a missing name makes
        ' Columns(...) return Nothing and the assignment throw.
        Gridrdview.Columns("RD_UID").Visible = False
        Gridrdview.Columns("idRD").Visible = False
        Gridrdview.Columns("FinancYear").Visible = False
        Gridrdview.Columns("InvCode").Visible = False
        Gridrdview.Columns("TypeNo").Visible = False
        Gridrdview.Columns("TempDocNo").Visible = False
        Gridrdview.Columns("RDType").Visible = False
        ' Keeps the find panel shown, so loaded lines can be searched without opening it first.
        Gridrdview.OptionsFind.AlwaysVisible = True

        Size = DevTools.GetMdiClientWindowSize(Me)
        JMPUB.Tools.CFP(Me)

    End Sub
    ''' <summary>
    ''' Disables the filter group and shows the wait message while LoadData runs; the normal path
    ''' and the L0 path both restore them. LoadData reports its own SQL failure through PushErr and
    ''' returns normally, so the SqlError test after it is what sends that case to QueryErrors,
    ''' while exceptions raised inside LoadData reach L0 through On Error.
    ''' </summary>
    Private Sub CmdRet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdRet.Click

        txtMessageShow.Visible = True
        GroupBox1.Enabled = False
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        On Error GoTo L0
        LoadData()
        If JMPUB.SQLLib.SqlError <> 0 Then GoTo L0
        CmdRet.Enabled = True
        GridRDView.BestFitColumns()


        txtMessageShow.Visible = False
        GroupBox1.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
L0:
        DevTools.QueryErrors(False)
        txtMessageShow.Visible = False
        GroupBox1.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds and runs the selection query, binds the result to RDGrid, then walks the view rows
    ''' once to fill RowId, Stock and StockPrice. RowId, Sel, Stock, StockPrice and the three New
    ''' columns come back as placeholders (0, false or Null), so the grid has cells for values
    ''' computed here or imported later.
    ''' </summary>
    Public Sub LoadData()
        ' Points XPO's default connection string at the application's connection, so XPO sessions
        ' created with default settings reach the same database.
        DevExpress.Xpo.XpoDefault.ConnectionString = JMPUB.Pub1.MyCn.ConnectionString
        Dim CMD As String
        Dim CMD1 As String
        CMD = "SELECT  0 as RowId,GV.RD_UID,idRD,cast(0 as Bit ) As Sel,GV.FinancYear,ltrim(rtrim(GV.GoodCode)) as GoodCode," &
              "GV.GoodName,G.CountUnit,GV.InvCode,InvName,GV.StrDate,RDType,CASE WHEN RDType = 1 THEN 'رسید'" &
              " ELSE 'تحویل' END  AS RDTypeDesc,RDNo,TypeNo,RecDlvTypeDsc,TempDocNo, " &
              "CAST(0 AS BIGINT) AS Stock,CAST(0 AS BIGINT) as StockPrice,GV.Amount,GV.Fee,GV.Price,Null as NewAmount,Null as NewFee,Null as NewPrice " &
              "FROM dbo.GoodRecDlvV GV LEFT OUTER JOIN dbo.A_AccAutoDocId AUD ON GV.idEstDoc = AUD.idAutoDoc " & _
              " INNER JOIN dbo.Inventory I ON GV.InvCode = I.InvCode " & _
              " INNER JOIN dbo.Good G ON G.GoodCode = GV.GoodCode "

        ' Codes come back as comma-separated integers, for example checked items 3 and 12 give
        ' "3,12", and are pasted straight into both IN clauses.
        Dim InvCodes As String = CheckedValueList(ChkComboInv)
        Dim RDTypes As String = CheckedValueList(ChkComboRDType)
        ' Index 0 filters on the RDDate range, with both dates turned into numbers by DtoN. Any
        ' other index filters on the RDNo range within the current fiscal year, and Val turns
        ' non-numeric text into 0.
        If RadSelDocType.SelectedIndex = 0 Then
            CMD1 = " WHERE   GV.RDDate  BETWEEN " & JMPUB.DateConvert.DtoN(TxtFdate.Text) & _
                   " And " & JMPUB.DateConvert.DtoN(TxtTdate.Text) & _
                   " And GV.InvCode In (" & InvCodes & ")" & _
                   " AND GV.TypeNo IN (" & RDTypes & ")"
        Else
            ' FinancYear is compared as quoted text, while the RDNo bounds are bare numbers; with
            ' the defaults this selects documents 1 to 9999999 of the current year.
            CMD1 = " WHERE  GV.FinancYear='" & JMPUB.Pub1.objYear.Financyear & _
                   "' And  GV.RDNo  BETWEEN " & Val(txtDocF.Text) & _
                   " And " & Val(txtDocTo.Text) & _
                   " And GV.InvCode In (" & InvCodes & ")" & _
                   " AND GV.TypeNo IN (" & RDTypes & ")"
        End If
        CMD = CMD + CMD1

        Dim RecNo As Integer = 1
        Dim Dtb As DataTable
        Dim RowQty As Integer
        Dim val2 As String
        Dim Price As Long = 0
        Dim StockPrice As Long = 0
        Dim X As Integer
        Try
            ' Exceptions are not caught in this method, because the Try has only an empty Finally,
            ' so they reach the caller. CmdRet_Click receives them through On Error;
            ' CmdImport_Click has no handler around its call.
            Dtb = JMPUB.SQLLib.SelectX(CMD, Nothing, "InvCode,GoodCode,RDDate,idRD", True, RecNo, 0, False, False, 3600)

            If JMPUB.SQLLib.SqlError <> 0 Then
                JMPUB.SQLLib.PushErr("خطا در بازیابی اطلاعات", RecNo)
                Exit Sub
            End If
            ' The grid is bound directly to this DataTable, so SetRowCellValue calls here and in
            ' the other handlers write into its rows.
            RDGrid.DataSource = Dtb

            ' The Begin/EndDataUpdate pair makes the view refresh from the newly bound table
            ' before RowCount and row handles are read below.
            GridRDView.BeginDataUpdate()
            GridRDView.EndDataUpdate()
            Application.DoEvents()
            X = 1
            val2 = "0"
            ' Walks rows in the view's current order. val2 holds the previous row's GoodCode text,
            ' and both totals restart at 0 whenever it changes, so a good's totals are right only
            ' when all its rows are adjacent in that order.
            For RowQty = 0 To ((Gridrdview.RowCount - 1))
                If GridRDView.IsValidRowHandle(RowQty) Then
                    ' GoodCode is trimmed in the query, so codes that differ only by surrounding
                    ' spaces count as the same good here.
                    If Not (val2 = GridRDView.GetRowCellDisplayText(RowQty, "GoodCode").ToString) Then
                        val2 = GridRDView.GetRowCellDisplayText(RowQty, "GoodCode").ToString
                        Price = 0
                        StockPrice = 0
                    End If
                    ' The factor 3 - 2*RDType is +1 for RDType 1 and -1 for RDType 2. For one
                    ' good, a receipt of 10 followed by a delivery of 4 gives Stock 10 on the
                    ' first row and 10 - 4 = 6 on the second; StockPrice accumulates Price the
                    ' same way.
                    Price = Price + (3 - (2 * GridRDView.GetRowCellValue(RowQty, "RDType"))) * GridRDView.GetRowCellValue(RowQty, "Amount")
                    GridRDView.SetRowCellValue(RowQty, "Stock", Price)

                    StockPrice = StockPrice + (3 - (2 * GridRDView.GetRowCellValue(RowQty, "RDType"))) * GridRDView.GetRowCellValue(RowQty, "Price")
                    GridRDView.SetRowCellValue(RowQty, "StockPrice", StockPrice)

                    ' RowId numbers the valid rows 1, 2, 3 and so on in view order;
                    ' ChkSelDiff_CheckedChanged renumbers them after filtering.
                    GridRDView.SetRowCellValue(RowQty, "RowId", X)
                    X = X + 1

                End If

            Next

        Finally

        End Try

        Exit Sub

    End Sub
    Private Sub SetHeadersAndStyle(ByVal Tbl As DataTable)
        Dim I As Integer
        Dim V As Object
        For I = 0 To Tbl.Columns.Count - 1
            V = Tbl.Rows(0).Item(I)
            If V = "سال" Then
                Tbl.Columns(I).ColumnName = "FinancYear"
                Tbl.Columns(I).DataType = Type.GetType("String")
            ElseIf V = "انتخاب" Then
                Tbl.Columns(I).ColumnName = "Sel"
                Tbl.Columns(I).DataType = Type.GetType("Boolean")
            ElseIf V = "InvCode" Then
                GridRDView.Columns(I).Caption = "کدانبار"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "RDTypeDesc" Then
                GridRDView.Columns(I).Caption = "ر / ت"
            ElseIf V = "TypeNo" Then
                GridRDView.Columns(I).Caption = "کد"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "RecDlvTypeDsc" Then
                GridRDView.Columns(I).Caption = "شرح نوع"
            ElseIf V = "RDNo" Then
                GridRDView.Columns(I).Caption = "شماره"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "InvName" Then
                GridRDView.Columns(I).Caption = "انبار"
            ElseIf V = "TempDocNo" Then
                GridRDView.Columns(I).Caption = "سند"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "GoodCode" Then
                GridRDView.Columns(I).Caption = "کدکالا"
            ElseIf V = "GoodName" Then
                GridRDView.Columns(I).Caption = "کالا"
            ElseIf V = "StrDate" Then
                GridRDView.Columns(I).Caption = "تاریخ"
            ElseIf V = "CountUnit" Then
                GridRDView.Columns(I).Caption = "واحد"
            ElseIf V = "Amount" Then
                GridRDView.Columns(I).Caption = "مقدار"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "Fee" Then
                GridRDView.Columns(I).Caption = "فی"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n3"
            ElseIf V = "Price" Then
                GridRDView.Columns(I).Caption = "مبلغ"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"

            ElseIf V = "NewPrice" Then
                ' The three New columns are also tinted MintCream so the imported values stand
                ' apart from the originals.
                GridRDView.Columns(I).Caption = "مبلغ2"
                GridRDView.Columns(I).AppearanceCell.BackColor = Color.MintCream
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "NewAmount" Then
                GridRDView.Columns(I).Caption = "مقدار2"
                GridRDView.Columns(I).AppearanceCell.BackColor = Color.MintCream
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "NewFee" Then
                GridRDView.Columns(I).Caption = "2فی"
                GridRDView.Columns(I).AppearanceCell.BackColor = Color.MintCream
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n3"
            ElseIf V = "RD_UID" Then
                GridRDView.Columns(I).Visible = False
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "idRD" Then
                GridRDView.Columns(I).Visible = False
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            End If
        Next
        GridRDView.BestFitColumns()

    End Sub
    ''' <summary>
    ''' Does the same mapping as SetHeadersAndStyle, but matches most columns by their displayed
    ''' caption text instead of field names, and handles one extra caption with an n0 format. The
    ''' New, RD_UID and idRD columns are still matched by field name.
    ''' </summary>
    Private Sub SetDa(ByVal Tbl As DataTable)
        Dim I As Integer
        Dim V As Object
        For I = 0 To Tbl.Columns.Count - 1
            V = Tbl.Rows(0).Item(I)
            If V = "سال" Then
                Tbl.Columns(I).ColumnName = "FinancYear"
                Tbl.Columns(I).DataType = Type.GetType("String")
            ElseIf V = "انتخاب" Then
                Tbl.Columns(I).ColumnName = "Sel"
                Tbl.Columns(I).DataType = Type.GetType("Boolean")
            ElseIf V = "کدانبار" Then
                GridRDView.Columns(I).Caption = "کدانبار"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "ر / ت" Then
                GridRDView.Columns(I).Caption = "ر / ت"
            ElseIf V = "کد" Then
                GridRDView.Columns(I).Caption = "کد"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "نوع" Then
                GridRDView.Columns(I).Caption = "نوع"
            ElseIf V = "شماره" Then
                GridRDView.Columns(I).Caption = "شماره"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "انبار" Then
                GridRDView.Columns(I).Caption = "انبار"
            ElseIf V = "سند" Then
                GridRDView.Columns(I).Caption = "سند"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "کدکالا" Then
                GridRDView.Columns(I).Caption = "کدکالا"
            ElseIf V = "کالا" Then
                GridRDView.Columns(I).Caption = "کالا"
            ElseIf V = "تاریخ" Then
                GridRDView.Columns(I).Caption = "تاریخ"
            ElseIf V = "واحد" Then
                GridRDView.Columns(I).Caption = "واحد"
            ElseIf V = "موجودی" Then
                GridRDView.Columns(I).Caption = "موجودی"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "مقدار" Then
                GridRDView.Columns(I).Caption = "مقدار"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "فی" Then
                GridRDView.Columns(I).Caption = "فی"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n3"
            ElseIf V = "مبلغ" Then
                GridRDView.Columns(I).Caption = "مبلغ"
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "NewPrice" Then
                GridRDView.Columns(I).Caption = "مبلغ2"
                GridRDView.Columns(I).AppearanceCell.BackColor = Color.MintCream
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "NewAmount" Then
                GridRDView.Columns(I).Caption = "مقدار2"
                GridRDView.Columns(I).AppearanceCell.BackColor = Color.MintCream
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "NewFee" Then
                GridRDView.Columns(I).Caption = "2فی"
                GridRDView.Columns(I).AppearanceCell.BackColor = Color.MintCream
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n3"
            ElseIf V = "RD_UID" Then
                GridRDView.Columns(I).Visible = False
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            ElseIf V = "idRD" Then
                GridRDView.Columns(I).Visible = False
                GridRDView.Columns(I).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridRDView.Columns(I).DisplayFormat.FormatString = "n0"
            End If
        Next
        GridRDView.BestFitColumns()
    End Sub
    ''' <summary>
    ''' Only fully checked items count. Each value passes through Int64 and invariant-culture
    ''' formatting, so the result is base-10 integers joined by commas, and a non-numeric value
    ''' throws. With nothing checked it returns an empty string, which leaves LoadData's IN list
    ''' empty.
    ''' </summary>
    Private Shared Function CheckedValueList(ByVal combo As DevExpress.XtraEditors.CheckedComboBoxEdit) As String
        Dim codes As New System.Collections.Generic.List(Of String)
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In combo.Properties.Items
            If item.CheckState = CheckState.Checked Then
                codes.Add(Convert.ToInt64(item.Value).ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return String.Join(",", codes)
    End Function
    ''' <summary>
    ''' Runs the query through RDUnitOfWork's ExecuteQuery and returns the XPO SelectedData
    ''' unchanged.
    ''' </summary>
    Private Function GetResultData(ByVal queryString As String) As DevExpress.Xpo.DB.SelectedData
        Return RDUnitOfWork.ExecuteQuery(queryString)
    End Function

    ''' <summary>
    ''' Asks for confirmation and then a file. It then reloads the grid with LoadData, so New values
    ''' from any earlier import go back to Null before this file is applied.
    ''' </summary>
    Private Sub CmdImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdImport.Click
        Dim File1, FileName As String
        Dim row As Integer
        File1 = ""
        FileName = ""

        Err.Clear()
        If MsgBox("قبل از انتقال اطلاعات می بایست فقط 3 ستون آخر شامل مقدارجدید-فی جدید-مبلغ جدید تغییر یابد آیا مطمئن هستید ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        If OpenFileDialogExcel.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        File1 = OpenFileDialogExcel.FileName

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        GroupBox1.Enabled = False
        LoadData()

        Dim sheetnames As String()
        Try
            ' Only the first sheet of the workbook is loaded into fglist. Any failure reading the
            ' file shows the mismatch message and restores the form.
            sheetnames = fglist.LoadExcelSheetNames(File1)
            fglist.LoadExcel(File1, sheetnames(0), 128)
        Catch ex As Exception
            MsgBox("داده ها با یکدیگر همخوانی ندارند لطفا فایل صحیح فراخوانی شود")
            GroupBox1.Enabled = True
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        ' Finds which file column holds RD_UID by searching every column for the first grid row's
        ' RD_UID. If several columns match, the last one wins, and a match in row 0 is not
        ' counted.
        Dim ColIndex As Integer = -1
        Dim X As Integer
        For X = 0 To fglist.ColumnCollection.Count - 1
            ' The id is formatted with PriceFormat, regex-escaped and anchored with ^ and $, so a
            ' cell must equal that whole text; a cell with the same text followed by more
            ' characters does not match.
            row = fglist.FindRowRegex("^" & System.Text.RegularExpressions.Regex.Escape(JMPUB.Tools.PriceFormat(CStr(GridRDView.GetRowCellValue(0, "RD_UID")))) & "$", 0, X, False)
            If row > 0 Then ColIndex = X
        Next
        If ColIndex = -1 Then
            MsgBox("داده ها با یکدیگر همخوانی ندارند لطفا فایل صحیح فراخوانی شود")
            GroupBox1.Enabled = True
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' DoEvents lets the form repaint after the file load, before the row matching starts.
        Application.DoEvents()
        ' Wrapping the loop in Begin/EndDataUpdate batches the many SetRowCellValue calls, so the
        ' view refreshes once at the end.
        GridRDView.BeginDataUpdate()
        row = -1
        For X = 0 To ((GridRDView.RowCount - 1))
            ' Grid rows with no matching file row keep Null in their New columns.
            row = fglist.FindRowRegex("^" & System.Text.RegularExpressions.Regex.Escape(JMPUB.Tools.PriceFormat(CStr(GridRDView.GetRowCellValue(X, "RD_UID")))) & "$", 0, ColIndex, False)
            If row > 0 Then
                NewAmountChange = IIf(GridRDView.GetRowCellValue(X, "Amount") <> Val(fglist(row, fglist.ColumnCollection.Count - 3)), True, False)
                NewFeeChange = IIf(GridRDView.GetRowCellValue(X, "Fee") <> Val(fglist(row, fglist.ColumnCollection.Count - 2)), True, False)
                NewPriceChange = IIf(GridRDView.GetRowCellValue(X, "Price") <> Val(fglist(row, fglist.ColumnCollection.Count - 1)), True, False)
                ' The last three file columns, in order, supply the new amount, fee and price,
                ' which is the layout the confirmation prompt asks the user to keep. Their raw
                ' cell values are copied into the New columns.
                GridRDView.SetRowCellValue(X, "NewAmount", fglist(row, fglist.ColumnCollection.Count - 3))
                GridRDView.SetRowCellValue(X, "NewFee", fglist(row, fglist.ColumnCollection.Count - 2))
                GridRDView.SetRowCellValue(X, "NewPrice", fglist(row, fglist.ColumnCollection.Count - 1))
            End If
        Next

        GridRDView.EndDataUpdate()
        GroupBox1.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("بارگذاری انجام شد")
    End Sub
    ''' <summary>
    ''' Reads every sheet of an Excel 8.0 (.xls) workbook through the Jet 4.0 OLE DB provider into
    ''' one DataTable per sheet, in the order GetExcelSheetNames returns them.
    ''' </summary>
    Private Shared Function ParseExcel(ByVal fileName As String) As DataSet
        Dim connectionString As String = String.Format("provider=Microsoft.Jet.OLEDB.4.0; data source={0};Extended Properties=Excel 8.0;", fileName)
        Dim result As DataSet = New DataSet()
        Dim sheetNames() As String = GetExcelSheetNames(connectionString)
        For Each sheetName As String In sheetNames
            Using conn As New OleDbConnection(connectionString)
                Dim ds As Object = New DataTable()
                Dim query As String = String.Format("SELECT * FROM [{0}]", sheetName)
                conn.Open()
                Dim adapter As New OleDbDataAdapter(query, conn)
                adapter.Fill(ds)
                result.Tables.Add(ds)
            End Using
        Next
        Return result
    End Function
    ''' <summary>
    ''' Lists the TABLE_NAME of each table in the provider's schema, which for an Excel source are
    ''' its sheet and named-range names. Returns Nothing if no schema table comes back.
    ''' </summary>
    Private Shared Function GetExcelSheetNames(ByVal connectionString As String) As String()
        Dim con As OleDbConnection = Nothing
        Dim dt As DataTable = Nothing
        con = New OleDbConnection(connectionString)
        con.Open()
        dt = con.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
        If dt Is Nothing Then
            Return Nothing
        End If
        Dim excelSheetNames() As String = New String(dt.Rows.Count - 1) {}
        Dim i As Integer = 0
        For Each row As DataRow In dt.Rows
            excelSheetNames(i) = row("TABLE_NAME").ToString()
            ' Only the Increment has an effect here, advancing i to the next slot; the Math.Max
            ' result is discarded.
            Math.Max(System.Threading.Interlocked.Increment(i), i - 1)
        Next
        Return excelSheetNames
    End Function

    ''' <summary>
    ''' Colours each New cell against its original value, with NullCheck given 0 as the fallback for
    ''' the New side: a difference paints it pink and equality paints it green. For example, Amount
    ''' 10 with NewAmount 12 is pink, and 10 with 10 is green. Negative row handles, such as group
    ''' rows, are skipped.
    ''' </summary>
    Private Sub GridRDView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridRDView.RowCellStyle
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView
        view = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle < 0 Then Return
        If e.Column.FieldName = "NewAmount" Then

            If GridRDView.GetRowCellValue(e.RowHandle, "Amount") <> JMPUB.Tools.NullCheck(CObj(GridRDView.GetRowCellValue(e.RowHandle, "NewAmount")), CObj(0)) Then
                e.Appearance.BackColor = System.Drawing.Color.Pink
                e.Appearance.BackColor2 = System.Drawing.Color.LavenderBlush
            Else
                e.Appearance.BackColor = System.Drawing.Color.LightGreen
                e.Appearance.BackColor2 = System.Drawing.Color.Honeydew
            End If
        End If
        If e.Column.FieldName = "NewFee" Then
            If GridRDView.GetRowCellValue(e.RowHandle, "Fee") <> JMPUB.Tools.NullCheck(CObj(GridRDView.GetRowCellValue(e.RowHandle, "NewFee")), CObj(0)) Then
                e.Appearance.BackColor = System.Drawing.Color.Pink
                e.Appearance.BackColor2 = System.Drawing.Color.LavenderBlush
            Else
                e.Appearance.BackColor = System.Drawing.Color.LightGreen
                e.Appearance.BackColor2 = System.Drawing.Color.Honeydew
            End If
        End If
        If e.Column.FieldName = "NewPrice" Then
            If GridRDView.GetRowCellValue(e.RowHandle, "Price") <> JMPUB.Tools.NullCheck(CObj(GridRDView.GetRowCellValue(e.RowHandle, "NewPrice")), CObj(0)) Then
                e.Appearance.BackColor = System.Drawing.Color.Pink
                e.Appearance.BackColor2 = System.Drawing.Color.LavenderBlush
            Else
                e.Appearance.BackColor = System.Drawing.Color.LightGreen
                e.Appearance.BackColor2 = System.Drawing.Color.Honeydew
            End If
        End If

        ' On the last row of a good, this row holds the good's final StockPrice.
        ' A residue outside -10..10 paints this row red on every column, overriding the pink and
        ' green above. For example, 25 turns it red, while 8 or -10 leaves it unchanged.
        If Not GridRDView.IsValidRowHandle(e.RowHandle + 1) OrElse GridRDView.GetRowCellValue(e.RowHandle, "GoodCode") <> GridRDView.GetRowCellValue(e.RowHandle + 1, "GoodCode") Then
            If GridRDView.GetRowCellValue(e.RowHandle, "StockPrice") > 10 Or GridRDView.GetRowCellValue(e.RowHandle, "StockPrice") < -10 Then
                e.Appearance.BackColor = System.Drawing.Color.Red
                e.Appearance.BackColor2 = System.Drawing.Color.LavenderBlush
            End If
        End If

    End Sub
    ''' <summary>
    ''' Acts only while ChkSelDiff is checked. When e.Handled arrives True, a row whose amount, fee
    ''' and price all equal their New values (each through NullCheck with fallback 0) is hidden.
    ''' When it arrives False, the row is set visible and Handled stays False, leaving the decision
    ''' to the view's own filter.
    ''' </summary>
    Private Sub GridRDView_CustomRowFilter(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowFilterEventArgs) Handles GridRDView.CustomRowFilter
        Dim V1, V2 As Object
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView
        Dim dataView As DataView
        view = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        dataView = TryCast(view.DataSource, DataView)
        If ChkSelDiff.Checked Then
            If e.Handled = True Then
                V1 = JMPUB.Tools.NullCheck(dataView(e.ListSourceRow)("NewAmount"), CObj(0))
                V2 = JMPUB.Tools.NullCheck(dataView(e.ListSourceRow)("Amount"), CObj(0))
                If (V1 = V2) Then
                    V1 = JMPUB.Tools.NullCheck(dataView(e.ListSourceRow)("NewFee"), CObj(0))
                    V2 = JMPUB.Tools.NullCheck(dataView(e.ListSourceRow)("Fee"), CObj(0))
                    If (V1 = V2) Then
                        V1 = JMPUB.Tools.NullCheck(dataView(e.ListSourceRow)("NewPrice"), CObj(0))
                        V2 = JMPUB.Tools.NullCheck(dataView(e.ListSourceRow)("Price"), CObj(0))
                        If (V1 = V2) Then
                            e.Visible = False
                            e.Handled = True
                        End If
                    End If
                End If
            Else
                e.Visible = True
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both branches first clear the whole active filter, column filters included. Checking then
    ''' adds a non-column filter that keeps rows where any of the three values differs from its New
    ''' value. RowId is renumbered over the rows left: if only the 2nd and 4th of five rows remain,
    ''' they become 1 and 2, and hidden rows keep their old numbers.
    ''' </summary>
    Private Sub ChkSelDiff_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkSelDiff.CheckedChanged
        Dim X As Integer
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        RDGrid.Enabled = False
        GroupBox1.Enabled = False
        If ChkSelDiff.Checked Then
            GridRDView.ActiveFilter.Clear()
            GridRDView.ActiveFilter.NonColumnFilter = "[Amount] <> [NewAmount] Or [Fee] <> [NewFee] Or [Price] <> [NewPrice]"
        Else
            GridRDView.ActiveFilter.Clear()
        End If

        X = 1
        ' With a filter applied, row handles 0 to RowCount - 1 cover only the rows that pass it.
        For RowQty As Integer = 0 To ((GridRDView.RowCount - 1))
            If GridRDView.IsValidRowHandle(RowQty) Then
                GridRDView.SetRowCellValue(RowQty, "RowId", X)
                X = X + 1
            End If
        Next
        RDGrid.Enabled = True
        GroupBox1.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps ChkSelDiff in step with the view: a filter change that leaves a non-column filter
    ''' checks it, and one that removes it unchecks it. When this changes the value,
    ''' ChkSelDiff_CheckedChanged runs and rebuilds or clears the filter.
    ''' </summary>
    Private Sub GridRDView_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRDView.ColumnFilterChanged
        If GridRDView.ActiveFilter.NonColumnFilter = "" Then ChkSelDiff.Checked = False Else ChkSelDiff.Checked = True

    End Sub
    ''' <summary>
    ''' RD_UID and idRD stay hidden in both states; the other listed columns are toggled with the
    ''' check box.
    ''' </summary>
    Private Sub chkSelExtra_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelExtra.CheckedChanged
        If chkSelExtra.Checked Then
            Gridrdview.Columns("RD_UID").Visible = False
            Gridrdview.Columns("idRD").Visible = False
            Gridrdview.Columns("FinancYear").Visible = True
            Gridrdview.Columns("InvCode").Visible = True
            Gridrdview.Columns("TypeNo").Visible = True
            Gridrdview.Columns("RecDlvTypeDsc").Visible = True
            Gridrdview.Columns("TempDocNo").Visible = True
            Gridrdview.Columns("RDType").Visible = True
            Gridrdview.Columns("RDTypeDesc").Visible = True
        Else
            Gridrdview.Columns("RD_UID").Visible = False
            Gridrdview.Columns("idRD").Visible = False
            Gridrdview.Columns("FinancYear").Visible = False
            Gridrdview.Columns("InvCode").Visible = False
            Gridrdview.Columns("TypeNo").Visible = False
            Gridrdview.Columns("TempDocNo").Visible = False
            Gridrdview.Columns("RDType").Visible = False
            Gridrdview.Columns("RDTypeDesc").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' With AllowCellMerge on, adjacent cells in a column that hold equal values are drawn as one
    ''' merged cell.
    ''' </summary>
    Private Sub chkMerge_CheckedChanged(sender As Object, e As EventArgs) Handles chkMerge.CheckedChanged
        If chkMerge.Checked Then
            GridrdView.OptionsView.AllowCellMerge = True
        Else
            GridrdView.OptionsView.AllowCellMerge = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid view's contents to an .xlsx file chosen by the user; cancelling the dialog
    ''' writes nothing, and the dialog is disposed either way.
    ''' </summary>
    Private Sub CmdExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExport.Click
        Dim SaveFFD As New SaveFileDialog
        SaveFFD.Filter = "Excel files (*.xlsx)|*.xlsx"
        SaveFFD.Title = "ذخیره فایل اکسل"
        SaveFFD.OverwritePrompt = True
        If SaveFFD.ShowDialog() = DialogResult.OK Then GridRDView.ExportToXlsx(SaveFFD.FileName)
        SaveFFD.Dispose()
    End Sub
End Class
