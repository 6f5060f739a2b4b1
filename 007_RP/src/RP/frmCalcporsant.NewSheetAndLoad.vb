' Builds the grid data for the form's statement sheet and prepares the form when it loads. NewData
' either creates a fresh 21-row statement with a fixed eleven-column schema, or copies an existing
' table row by row into that same schema. Both branches define the same columns separately, so a
' change to the column definitions must be made in both places. The Load handler fills the
' inventory checked-combo from the database and shows the financial year. It then seeds the main
' date range and three other date ranges with the first and last day of the month taken from the
' shared current-date string.
Namespace RP
Partial Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns a statement table: with PTable Nothing it builds the blank template, otherwise a
    ''' copy of PTable's rows in the standard column order and types. Both branches return a table
    ''' created here, and cells are copied into new DataRows, so later edits to the result do not
    ''' change PTable's rows.
    ''' </summary>
    Private Function NewData(PTable As DataTable) As DataTable

        ' Starts with zero columns; the copy branch relies on that zero count to know it still has
        ' to build the schema.
        Dim TableNewRow As New DataTable
        Dim c_Row As DataColumn
        Dim c_Desc As DataColumn
        Dim c_PriceSale_S As DataColumn
        Dim c_PriceSale_B As DataColumn
        Dim c_Margin As DataColumn
        Dim c_MarginPer As DataColumn
        Dim c_Cheq As DataColumn
        Dim c_PCodes As DataColumn
        Dim c_Costs As DataColumn
        Dim c_Facts As DataColumn
        Dim c_Docs As DataColumn

        Dim newRow As DataRow
        ' Nothing selects the fixed 21-row template; any table, even one with no rows, goes
        ' through the copy branch instead.
        If PTable Is Nothing Then

            TableNewRow = New DataTable

            ' Row, Desc, Cheqs, PCodes, Costs, Facts and Docs are given no type and so hold
            ' strings; the Row numbers set below are stored as text, e.g. 1 becomes "1".
            c_Row = New DataColumn("Row")
            c_Row.Caption = "ردیف"
            TableNewRow.Columns.Add(c_Row)
            c_Desc = New DataColumn("Desc")
            c_Desc.Caption = "شرح"
            TableNewRow.Columns.Add(c_Desc)
            ' The four numeric columns are Double, so their cells take DBNull or a value
            ' convertible to Double, and anything else raises an error when assigned.
            c_PriceSale_S = New DataColumn("PriceSale_S", GetType(Double))
            TableNewRow.Columns.Add(c_PriceSale_S)
            c_PriceSale_B = New DataColumn("PriceSale_B", GetType(Double))
            TableNewRow.Columns.Add(c_PriceSale_B)


            c_Margin = New DataColumn("Margin", GetType(Double))
            TableNewRow.Columns.Add(c_Margin)
            c_MarginPer = New DataColumn("MarginPer", GetType(Double))
            TableNewRow.Columns.Add(c_MarginPer)
            c_Cheq = New DataColumn("Cheqs")
            TableNewRow.Columns.Add(c_Cheq)
            c_PCodes = New DataColumn("PCodes")
            TableNewRow.Columns.Add(c_PCodes)

            c_Costs = New DataColumn("Costs")
            TableNewRow.Columns.Add(c_Costs)

            c_Facts = New DataColumn("Facts")
            TableNewRow.Columns.Add(c_Facts)

            c_Docs = New DataColumn("Docs")
            TableNewRow.Columns.Add(c_Docs)


            ' Each template row starts with both sale prices and MarginPer as DBNull but Margin as
            ' 0, and the five text columns as empty strings, so Margin is the only cell holding a
            ' number before the sheet is filled in.
            newRow = TableNewRow.NewRow()
            newRow("Row") = 1
            newRow("Desc") = "رند ماه قبل"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Facts") = ""
            newRow("Cheqs") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 2
            newRow("Desc") = "مانده از قبل (فاکتور باز ماه قبل - فرجه چک برگشتی ماه قبل - مانده منفی)"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 3
            newRow("Desc") = "فروش در ماه  "
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 4
            newRow("Desc") = "اضافه می گردد"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 5
            newRow("Desc") = "فرجه چک های برگشتی"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            ' Rows 6, 15, 16, 17 and 19 get an empty Desc while still taking their place in the 1
            ' to 21 numbering.
            newRow = TableNewRow.NewRow()
            newRow("Row") = 6
            newRow("Desc") = ""
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 7
            newRow("Desc") = "جمع اضافات"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 8
            newRow("Desc") = "جمع کل مطالبات شعبه"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 9
            newRow("Desc") = "کسر می شود"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 10
            newRow("Desc") = "حقوق و دستمرد پرسنل "
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 11
            newRow("Desc") = "جمع فاکتورهای باز سررسید شده "
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 12
            newRow("Desc") = "عیدی و مالیات تا ماه "
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 13
            newRow("Desc") = "هزینه ها"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)


            newRow = TableNewRow.NewRow()
            newRow("Row") = 14
            newRow("Desc") = "کسورات انبارگردانی نیم سال "
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 15
            newRow("Desc") = ""
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 16
            newRow("Desc") = ""
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 17
            newRow("Desc") = ""
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)


            newRow = TableNewRow.NewRow()
            newRow("Row") = 18
            newRow("Desc") = "جمع کسور"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 19
            newRow("Desc") = ""
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 20
            newRow("Desc") = "رند حسابهای فی مابین"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            newRow = TableNewRow.NewRow()
            newRow("Row") = 21
            newRow("Desc") = "مبلغ قابل پرداخت"
            newRow("PriceSale_S") = DBNull.Value
            newRow("PriceSale_B") = DBNull.Value
            newRow("Margin") = 0
            newRow("MarginPer") = DBNull.Value
            newRow("Cheqs") = ""
            newRow("Facts") = ""
            newRow("PCodes") = ""
            newRow("Costs") = ""
            newRow("Docs") = ""
            TableNewRow.Rows.Add(newRow)

            ' Marks every template row Unchanged, so the caller receives a table with no pending
            ' additions and any later change tracking only sees edits made after this point.
            TableNewRow.AcceptChanges()
        Else

            ' When PTable has no rows the loop never runs, and the returned table takes the blank
            ' statement's columns with no rows.
            For Each newRowProfit As DataRow In PTable.Rows
                ' True only on the first pass, because that pass adds the columns; every later row
                ' reuses the schema already built.
                If TableNewRow.Columns.Count = 0 Then
                    ' Replaces the empty table from the declaration; this column block must stay
                    ' identical to the one in the blank-template branch so both paths return the
                    ' same schema.
                    TableNewRow = New DataTable

                    c_Row = New DataColumn("Row")
                    c_Row.Caption = "ردیف"
                    TableNewRow.Columns.Add(c_Row)
                    c_Desc = New DataColumn("Desc")
                    c_Desc.Caption = "شرح"
                    TableNewRow.Columns.Add(c_Desc)
                    c_PriceSale_S = New DataColumn("PriceSale_S", GetType(Double))
                    TableNewRow.Columns.Add(c_PriceSale_S)
                    c_PriceSale_B = New DataColumn("PriceSale_B", GetType(Double))
                    TableNewRow.Columns.Add(c_PriceSale_B)

                    c_Margin = New DataColumn("Margin", GetType(Double))
                    TableNewRow.Columns.Add(c_Margin)
                    c_MarginPer = New DataColumn("MarginPer", GetType(Double))
                    TableNewRow.Columns.Add(c_MarginPer)
                    c_Cheq = New DataColumn("Cheqs")
                    TableNewRow.Columns.Add(c_Cheq)
                    c_PCodes = New DataColumn("PCodes")
                    TableNewRow.Columns.Add(c_PCodes)


                    c_Costs = New DataColumn("Costs")
                    TableNewRow.Columns.Add(c_Costs)

                    c_Facts = New DataColumn("Facts")
                    TableNewRow.Columns.Add(c_Facts)

                    c_Docs = New DataColumn("Docs")
                    TableNewRow.Columns.Add(c_Docs)
                End If

                ' Copies cell by cell by column name, so PTable must carry all eleven names or the
                ' lookup throws; the column order in PTable does not matter, but its numeric cells
                ' must be DBNull or convertible to Double.
                newRow = TableNewRow.NewRow()
                newRow("Row") = newRowProfit("Row")
                newRow("Desc") = newRowProfit("Desc")
                newRow("PriceSale_S") = newRowProfit("PriceSale_S")
                newRow("PriceSale_B") = newRowProfit("PriceSale_B")
                newRow("Margin") = newRowProfit("Margin")
                newRow("MarginPer") = newRowProfit("MarginPer")
                newRow("Cheqs") = newRowProfit("Cheqs")
                newRow("Facts") = newRowProfit("Facts")
                newRow("PCodes") = newRowProfit("PCodes")
                newRow("Costs") = newRowProfit("Costs")
                newRow("Docs") = newRowProfit("Docs")
                TableNewRow.Rows.Add(newRow)

                ' Accepting after each added row leaves every copied row Unchanged, matching the
                ' template branch, so the copy starts with no pending changes.
                TableNewRow.AcceptChanges()
            Next
            If TableNewRow.Columns.Count = 0 Then
                TableNewRow = NewData(Nothing).Clone()
            End If
        End If
        Return TableNewRow
    End Function
    ''' <summary>
    ''' Resets Finit and sets UserAcR from the current user's access right. It then places the grid
    ''' in its container, fills the inventory selector and sets every date range to the current
    ''' month.
    ''' </summary>
    Private Sub frmCalcporsant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Finit = False
        UserAcR = JMPUB.UserAccess.AccessRight(CType(JMPUB.Pub1.MyUserCode, Short), JMPUB.Pub1.objConnect.SystemCode, 1)
        ' Reparents GridContains into ContainerControl; a WinForms control has a single parent, so
        ' adding it here takes it out of any container it was in before.
        ContainerControl.Controls.Add(GridContains)
        Dim Str As String
        ' Each item's text is the code and name joined with " - ", e.g. code 15 and name X give
        ' "15 - X"; only rows with InvClass 2 are listed.
        Str = "Select (cast(InvCode as Varchar(30)) + ' - ' + Invname) As Invname,InvCode,InvClass " & _
            " From Inventory Where InvClass =2 "

        Dim dt As DataTable
        dt = JMPUB.SQLLib.SelectX(Str, Nothing, String.Empty, True, 0, 200, False)
        ' When no inventory matches, the selector is left with no items.
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' The item's value is InvCode and its shown text is the combined string; every
                ' item starts unchecked and enabled.
                Dim ChkItem As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(dr("InvCode"), CType(dr("InvName"), String), CheckState.Unchecked, True, Nothing)
                ChkComboInv.Properties.Items.Add(ChkItem)
            Next
        End If
        ' Limits the combo to one selected item at a time.
        ChkComboInv.Properties.AllowMultiSelect = False
        txtFinancYear.Text = JMPUB.Pub1.objYear.Financyear
        Dim FTdate As String
        Dim TTdate As String
        ' Keeps the year/month prefix of curDate, so a value shaped YYYY/05/17 gives YYYY/05/01;
        ' curDate must be at least seven characters in that form, or Substring throws.
        FTdate = JMPUB.Pub1.curDate.Substring(0, 7) & "/01"
        ' The month digits at positions 5 and 6 choose the last day: months 1 to 6 give 31, 7 to
        ' 11 give 30 and 12 gives 29, so month 05 ends on /31 and month 09 on /30. IIf evaluates
        ' every branch, so CInt always runs on the month text, and non-digit text throws.
        TTdate = JMPUB.Pub1.curDate.Substring(0, 7) & "/" _
                 & IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 1 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 7, 31, IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 7 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 12, 30, 29))
        TxtFdate.Text = FTdate
        TxtTdate.Text = TTdate


        ' The open-invoice, cheque and document ranges start out equal to the main range; each
        ' pair is a separate pair of text boxes, so a later edit to one range leaves the others
        ' unchanged.
        TxtFDateOpenFact.Text = FTdate
        TxtTDateOpenFact.Text = TTdate
        TxtFDateCheq.Text = FTdate
        TxtTDateCheq.Text = TTdate
        TxtFDateDocs.Text = FTdate
        TxtTDateDocs.Text = TTdate
    End Sub
End Class
End Namespace
