' Loads a month's branch commission worksheet and the source figures behind it for a fiscal year,
' a month and a set of branches chosen on the form. CmdRet_Click validates the inputs, turns the
' checked branches into an integer list through InvCodeList, and splices that list into the IN
' clause of every query. It then fills the main grid either from rows already saved in
' A_BranchPoorsant or from a fresh layout. It binds the sale and buy lookups and stores the
' cheque, salary, open-invoice, gift and cost results in form-level tables that other code of the
' form reads. The controls stay disabled while the queries run and are enabled again at the end.
Imports JMPUB
Imports JMPUB.DateConvert
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports JMPUB.Pub1
Imports DevExpress.Utils


Namespace RP
Partial Friend Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents CmdRet As System.Windows.Forms.Button

    Private Sub CmdRet_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles CmdRet.Click
        If txtFinancYear.Text = "" Then
            Msg(".سال را وارد كنيد")
            txtFinancYear.Focus()
            Exit Sub
        End If
        If FMonth.Text = "" Then
            Msg(".ماه را وارد كنيد")
            FMonth.Focus()
            Exit Sub
        End If

        If ChkComboInv.EditValue.ToString = "" Then
            Msg("شعبه مشخص نشده است")
            ChkComboInv.Focus()
            Exit Sub
        End If
        ' Every later query inserts this text straight into an IN (...) clause, so an empty result
        ' stops here before any SQL is built.
        Dim InvCodes As String = InvCodeList(ChkComboInv.EditValue)
        If InvCodes = "" Then
            Msg("شعبه مشخص نشده است")
            ChkComboInv.Focus()
            Exit Sub
        End If
        ' The grid and the input group are disabled and a wait cursor is shown so the user cannot
        ' start a second retrieval while the long queries run.
        Me.Cursor = Cursors.WaitCursor
        MGrid.Enabled = False
        GroupBox1.Enabled = False
        Try
        ' The lookups are cleared first. A lookup whose query returns no rows below is never
        ' rebound, so it stays empty instead of showing the previous selection's figures.
        GridBuy.DataSource = Nothing
        GridSale.DataSource = Nothing
        GridContains.DataSource = Nothing
        GridVerify.DataSource = Nothing

        ' SelectedIndex is zero-based, so the third list entry (index 2) is month 3.
        Dim intMonth As Short = FMonth.SelectedIndex + 1
        ' Doubling single quotes lets the typed year sit inside the quoted '{0}' literal of each
        ' query.
        Dim SafeYear As String = txtFinancYear.Text.Replace("'", "''")

        Dim Strsql As String = "SELECT P.FinancYear, P.Month, P.InvCode, P.Row, P.[Desc], P.PriceSale_S, P.PriceSale_B, P.Margin, P.MarginPer, P.Cheqs, P.PCodes, P.Costs, P.Facts,P.Docs,P.TempDocNo,P.idAutoDoc FROM A_BranchPoorsant P WHERE P.FinancYear='{0}' and P.Month = {1} AND P.InvCode IN ({2})"
        ' The raw SelectedIndex is one less than the chosen month, so this reads the previous
        ' month's saved rows. For example, month 3 queries Month = 2, and month 1 queries Month =
        ' 0.
        Strsql = String.Format(Strsql, SafeYear, FMonth.SelectedIndex.ToString, InvCodes)

        TblPrevMonth = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)

        Strsql = "SELECT P.FinancYear, P.Month, P.InvCode, P.Row, P.[Desc], P.PriceSale_S, P.PriceSale_B, P.Margin, P.MarginPer, P.Cheqs, P.PCodes, P.Costs, P.Facts,P.Docs,P.TempDocNo,P.idAutoDoc FROM A_BranchPoorsant P WHERE P.FinancYear='{0}' and P.Month = {1} AND P.InvCode IN ({2})"
        Strsql = String.Format(Strsql, SafeYear, FMonth.SelectedIndex + CDbl(1.ToString), InvCodes)
        TblPSante = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)
        ' If the month is already saved, Yes shows the saved rows, No discards them and builds a
        ' new layout, and Cancel leaves without loading anything else. The Finally block also runs
        ' on that exit.
        If TblPSante.Rows.Count > 0 Then
            Dim Ans As MsgBoxStyle = Message.Msg("برای ماه فوق اطلاعات پورسانت موجود است اطلاعات بازیابی گردد؟ ", MsgBoxStyle.YesNoCancel)
            If Ans = vbYes Then
                MGrid.DataSource = TblPSante
            ElseIf Ans = vbNo Then
                TblPSante = Nothing
                MGrid.DataSource = NewData(TblPSante)
                ' Rows 2 and 9 of the new layout get the month name and year appended to their
                ' description text.
                GV.SetRowCellValue(2, "Desc", GV.GetRowCellValue(2, "Desc") + ArrayMonth(intMonth) + " سال " + txtFinancYear.Text)
                GV.SetRowCellValue(9, "Desc", GV.GetRowCellValue(9, "Desc") + ArrayMonth(intMonth) + " سال " + txtFinancYear.Text)
            Else
                Me.Cursor = Cursors.Default
                MGrid.Enabled = True
                GroupBox1.Enabled = True
                Exit Sub
            End If
        Else
            TblPSante = Nothing
            MGrid.DataSource = NewData(TblPSante)
            GV.SetRowCellValue(2, "Desc", GV.GetRowCellValue(2, "Desc") + ArrayMonth(intMonth) + " سال " + txtFinancYear.Text)
            GV.SetRowCellValue(9, "Desc", GV.GetRowCellValue(9, "Desc") + ArrayMonth(intMonth) + " سال " + txtFinancYear.Text)
        End If

        Dim SqlStr As String

        ' Sales rows (FactSign = 1) count Price and return rows count TotPrice, each multiplied by
        ' the sign. Price is therefore net sales, for example 500 sold and 80 returned gives 420,
        ' while PriceF and PriceB keep the two parts.
        SqlStr = String.Format("SELECT I.InvName ,sum((CASE WHEN F.FactSign=1 THEN  F.Price ELSE F.TotPrice END   ) * F.FactSign) AS Price,sum(case WHEN F.FactSign=1 THEN  (F.Price )  END ) PriceF,sum(case WHEN F.FactSign=-1 THEN  (F.TotPrice )  END ) PriceB FROM FactV F inner JOIN Inventory I ON F.InvCode = I.InvCode WHERE F.SaleFlag=1 AND  F.FactDate BETWEEN {1} AND {2} and F.FinancYear='{0}'  AND F.InvCode IN ({3}) GROUP BY  I.InvName", SafeYear, DtoN(TxtFdate.Text), DtoN(TxtTdate.Text), InvCodes)
        Dim BS As DataTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
        If BS.Rows.Count > 0 Then
            GridSale.KeyMember = "PriceSale_S"
            GridSale.ValueMember = "Price"
            GridSale.DisplayMember = "Price"
            GridSale.DataSource = BS
            GridSale.PopulateViewColumns()

            ' The column indexes follow the SELECT order: InvName, Price, PriceF, PriceB.
            With GridsaleLookUp.Columns
                .Item(0).Caption = "شعبه"
                .Item(1).Caption = "جمع"
                .Item(1).DisplayFormat.FormatType = FormatType.Numeric
                .Item(1).DisplayFormat.FormatString = "N0"
                .Item(2).Caption = "فروش"
                .Item(2).DisplayFormat.FormatType = FormatType.Numeric
                .Item(2).DisplayFormat.FormatString = "N0"
                .Item(3).Caption = "برگشت"
                .Item(3).DisplayFormat.FormatType = FormatType.Numeric
                .Item(3).DisplayFormat.FormatString = "N0"
            End With

        End If

        ' This is the same net calculation priced at Amount × Bfee. The return part also subtracts
        ' RedPercent and adds AddPercent.
        SqlStr = String.Format("SELECT I.InvName ,sum(((F.Amount * F.Bfee) ) * F.FactSign) AS Price,sum(case WHEN F.FactSign=1 THEN  ((F.Amount * F.Bfee))  END ) PriceF,sum(case WHEN F.FactSign=-1 THEN  ((F.Amount * F.Bfee) - F.RedPercent + F.AddPercent)  END ) PriceB FROM FactV F inner JOIN Inventory I ON F.InvCode = I.InvCode WHERE F.SaleFlag=1 AND  F.FactDate BETWEEN {1} AND {2} and F.FinancYear='{0}'  AND F.InvCode IN ({3}) GROUP BY  I.InvName", SafeYear, DtoN(TxtFdate.Text), DtoN(TxtTdate.Text), InvCodes)
        Dim BBye As DataTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
        If BBye.Rows.Count > 0 Then
            GridBuy.KeyMember = "PriceSale_B"
            GridBuy.ValueMember = "Price"
            GridBuy.DisplayMember = "Price"
            GridBuy.DataSource = BBye
            GridBuy.PopulateViewColumns()
            With GridBuyLookUp.Columns
                .Item(0).Caption = "شعبه"
                .Item(1).Caption = "جمع"
                .Item(1).DisplayFormat.FormatType = FormatType.Numeric
                .Item(1).DisplayFormat.FormatString = "N0"
                .Item(2).Caption = "فروش"
                .Item(2).DisplayFormat.FormatType = FormatType.Numeric
                .Item(2).DisplayFormat.FormatString = "N0"
                .Item(3).Caption = "برگشت"
                .Item(3).DisplayFormat.FormatType = FormatType.Numeric
                .Item(3).DisplayFormat.FormatString = "N0"
            End With

        End If


        ' (-2 × RDType + 3) is +1 for RDType 1 and -1 for RDType 2. Price is therefore receipts
        ' minus deliveries, for example 1000 received and 300 delivered gives 700.
        SqlStr = String.Format("SELECT GV.FinancYear ,sum(CASE WHEN GV.RDType = 1 THEN GV.Price ELSE  0 END  )   AS RPrice,sum(CASE WHEN GV.RDType = 2 THEN GV.Price ELSE  0 END  )   AS DPrice ,SUM((-2 * GV.RDType + 3) * GV.Price) AS price  from GoodRecDlvV GV WHERE GV.TypeNo IN (2001,2002) and GV.FinancYear='{0}' And RDDate Between {1} And {2} AND GV.InvCode IN ({3}) group BY GV.FinancYear", SafeYear, DtoN(TxtFdate.Text), DtoN(TxtTdate.Text), InvCodes)

        Dim Verify As DataTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
        ' Cheque status is evaluated as of the cheque end date. Only RPCode 1 cheques whose
        ' current status code is 3 or 8 and whose branch detail code maps to a selected inventory
        ' are kept. Chk starts unchecked for selection in the grid.
        SqlStr = String.Format("SELECT cast(0  as bit) as Chk,R.FinancYear, R.Price, R.CheqNo AS CheqNo,R.StrCheqDate,R.StatusName,R.StrStatusDate,'' As Facts,R.idRP FROM rcp_grPayCheqItemsLastStatus({0}) R INNER JOIN Inventory I ON R.Branch = I.DetailCode   WHERE I.InvCode in ({1}) AND R.RPCode=1 and R.StatusCode in (3,8)", DtoN(TxtTDateCheq.Text), InvCodes)

        CheqTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)

        ' The union combines two sources in the same four columns. The first is each employee's
        ' summed net pay for the chosen month on the branch cost centre. The second is the
        ' absolute balance per subsidiary account of branch documents on total account 30 with
        ' SystemCode 8, labelled as a branch document.
        SqlStr = "Select cast(0  as bit) as Chk,T.* FROM (SELECT F.Pcode, P.Fname + ' ' + P.Lname AS PName,PJ.JobDesc, sum(F.NetPay) AS NetPay FROM P_Fish F inner JOIN P_Personel P ON F.Pcode = P.Pcode Left outer join  P_vwJobs pj ON F.idJobCode=pj.idJob INNER join Inventory I ON F.CostCode=I.DetailCode  WHERE F.Yeeaar='{0}' and F.Moonth={1} and I.InvCode IN ({2})    GROUP BY F.Pcode, P.Fname,P.Lname,pj.JobDesc UNION ALL SELECT  AI.AstAccCode,AST.AstAccDesc,'سند شعبه',abs(sum(AI.DebtPrice-AI.CredPrice)) AS NetPay FROM A_AccDocuments A INNER join A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo inner join A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode Inner Join InVentory I on I.DetailCode = AI.DetailAccCode WHERE AI.TotalAccCode in (30) AND  I.InvCode In ({2}) AND A.DocDate BETWEEN {3} AND  {4}   and A.FinancYear='{0}' AND A.SystemCode=8 GROUP BY A.FinancYear,AI.AstAccCode,AST.AstAccDesc ) as T "
        SqlStr = String.Format(SqlStr, SafeYear, FMonth.SelectedIndex + CDbl(1.ToString), InvCodes, DtoN(TxtFdate.Text), DtoN(TxtTdate.Text))

        SalaryTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)

        ' LeavedDate is the invoice due date (FactDate + creditDays) minus the end date, so zero
        ' or negative means already due. Only type-12 invoices with a remaining balance that are
        ' due by the end date are returned.
        SqlStr = "SELECT   cast(0  as bit) as Chk,F.FinancYear, F.FactNo,F.MainCredit,F.StrDate,(F.FactDate + F.creditDays - {2}) AS  LeavedDate,F.FactPrice   ,F.DetailCode1,D1.DetailAccDesc,F.RemPrice " _
                & " FROM F_vwFactPriceRem  F LEFT OUTER join A_DetailAccIdent D1 ON D1.DetailAccCode=F.DetailCode1 " _
                & " WHERE F.RemPrice> 0 AND (F.FactDate + F.creditDays - {2}) <= 0 AND F.InvCode IN ({0}) AND F.FactDate <= {2} And F.TypeNo=12   "

        ' When the end date gives -1, 99999 is used as the limit. In that case every invoice dated
        ' up to 99999 is compared against that value.
        SqlStr = String.Format(SqlStr, InvCodes, DtoN(TxtFDateOpenFact.Text), IIf(DtoN(TxtTDateOpenFact.Text) = -1, 99999, DtoN(TxtTDateOpenFact.Text)))


        FactSOpen = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)

        ' Gifts are summed per person and month for every month up to and including the chosen
        ' one, and rows with no positive gift are skipped.
        SqlStr = "SELECT cast(0  as bit) as Chk,F.Moonth,F.Pcode, P.Fname + ' ' + P.Lname AS PName, sum(F.GiftPay) AS NetPay FROM P_PGift  F inner JOIN P_Personel P ON F.Pcode = P.Pcode INNER join Inventory I ON F.CostCode=I.DetailCode  WHERE F.Yeeaar='{0}' and F.Moonth <= {1} and I.InvCode In ({2}) and F.GiftPay > 0   GROUP BY F.Pcode, P.Fname,P.Lname,F.Moonth"

        SqlStr = String.Format(SqlStr, SafeYear, FMonth.SelectedIndex + CDbl(1.ToString), InvCodes)

        GiftTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)

        ' Cost documents on total accounts 30, 31, 35 and 22 within the date range are summed per
        ' subsidiary account, with the branch matched through the second detail code. The sign is
        ' dropped with abs.
        SqlStr = String.Format("SELECT cast(0  as bit) as Chk,A.FinancYear,AI.AstAccCode,AST.AstAccDesc,abs(sum(AI.DebtPrice-AI.CredPrice)) AS Price,'' As Docs FROM A_AccDocuments A INNER join A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo inner join A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode Inner Join InVentory I on I.DetailCode = AI.DetailAccCode2 WHERE AI.TotalAccCode in (30,31,35,22) AND  I.InvCode In ({3}) AND A.DocDate BETWEEN {1} AND  {2}   and A.FinancYear='{0}' GROUP BY A.FinancYear,AI.AstAccCode,AST.AstAccDesc", SafeYear, DtoN(TxtFdate.Text), DtoN(TxtTdate.Text), InvCodes)


        CostsTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)

        ' Only when the previous month was saved is its row-16 margin copied into row 1 of the
        ' current grid.
        If Not TblPrevMonth.Rows.Count = 0 Then
            GV.SetRowCellValue(1, "Margin", TblPrevMonth.Rows(16).Item("Margin"))
        End If


        ' The display and value members are set before the data source, so the combo binds once
        ' with the final fields, job description shown and Pcode as value.
        CmbDetailCode.DisplayMember = "JobDesc"
        CmbDetailCode.ValueMember = "Pcode"
        CmbDetailCode.DataSource = SalaryTable


        Finally
        ' Because this runs in Finally, the controls and cursor are restored even when a query
        ' throws or the user cancels.
        MGrid.Enabled = True
        GroupBox1.Enabled = True
        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Splits the checked-combo value on commas and parses each trimmed part as an
    ''' invariant-culture integer, rejoining them without spaces. For example, "3, 7" becomes "3,7".
    ''' Any part that is not an integer, including the single empty part from an empty or Nothing
    ''' value, makes the whole result "", which the caller treats as no branch selected.
    ''' </summary>
    Private Function InvCodeList(ByVal Value As Object) As String
        Dim Codes As New System.Collections.Generic.List(Of String)
        For Each Part As String In Convert.ToString(Value).Split(","c)
            Dim Code As Long
            If Not Long.TryParse(Part.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Code) Then Return ""
            Codes.Add(Code.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", Codes)
    End Function

End Class
End Namespace
