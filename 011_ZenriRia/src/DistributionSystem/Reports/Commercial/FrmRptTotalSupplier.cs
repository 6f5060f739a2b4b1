/*
 * Builds a per-supplier summary of stock, in-transit quantities, purchases and sales for a date
 * range and shows it in a Janus grid. btnOk_Click turns the two date pickers and the optional
 * supplier selection into one large SQL query, then binds the returned table to gridProd.
 * rdbBuy_CheckedChanged then regroups the grid's columns into captioned column sets, valued either
 * with the Pfprice-based columns or the Psprice-based ones. The two context-menu handlers read
 * DetailAccCode from the current grid row and open a detail form for that supplier, passing the
 * same date range. Excel export and closing the form are single calls.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public partial class FrmRptTotalSupplier : Form
    {
        /// <summary>
        /// Initializes a new instance of the <see cref="FrmRptTotalSupplier" /> class.
        /// </summary>
        public FrmRptTotalSupplier()
        {
            // Besides creating the controls, InitializeComponent wires every handler below: the
            // button clicks, rdbBuy's CheckedChanged, the grid's RowDoubleClick and the two
            // context-menu item clicks.
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a single-quoted SQL literal, e.g.
        /// a'b becomes a''b; null is returned as null rather than throwing.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Only closes this form; the report data lives in the grid and is not kept anywhere else.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Every value spliced into the query passes through SqlText or, for the supplier code,
        /// through long.TryParse, so each query part is built from text the form has already
        /// escaped or parsed.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // The fiscal year is the first four characters of the end date text, e.g. "1394/03/06"
            // gives "1394"; the query compares it as a quoted FinancYear value.
            string year = SqlText(enddate.TextDate.Substring(0, 4));
            // The end date goes through the database function dbo.dton in a separate round trip,
            // and its result is spliced unquoted into the RDDate comparisons and into the
            // dbo.GetLastGPrice argument. The query therefore depends on dton returning text that
            // reads as a SQL value.
            string date = Utility.ReturnStrFromSql("select dbo.dton('" + SqlText(enddate.TextDate) + "')");
            // The raw start and end texts bound the between ranges on f.strdate and G.strdate,
            // which compare the stored date strings as text rather than as converted dates.
            string startText = SqlText(startdate.TextDate);
            string endText = SqlText(enddate.TextDate);

            // An empty filter means every supplier with matching goods appears in the result.
            string strWhere = "";
            long supplierCode;
            // A supplier is applied only when the ID is neither empty nor the "-1" the designer
            // sets as the unselected value, and parses as a long. For example, "-1" or "abc" leave
            // the report unfiltered, while "1205" filters to that supplier.
            if (ucSupplier.ID != "" && ucSupplier.ID != "-1" && long.TryParse(ucSupplier.ID, out supplierCode))
            {
                // This clause lands after the GetLastGPrice join, so it filters the per-good w
                // rows before the final group by supplier.
                strWhere = "  where w.DetailAccCode=" + supplierCode + " ";
            }
            // Shows a wait cursor for the duration of the query and is reset to the default cursor
            // once the grid is bound.
            Cursor.Current = Cursors.WaitCursor;
            // At the innermost level, stock to the end date is summed per inventory, good and
            // batch, with each Amount signed by (-2*RDType+3): RDType 1 gives +1 and RDType 2
            // gives -1. Invoice lines of TypeNo 12 and 13 in the date range supply SalesPrice and
            // BuyPrice, both negated for TypeNo 13. A full outer join keeps batches that appear on
            // either side. Batch sums the distinct RDClassCode values 1 and 2 found on the batch's
            // RDType 1 rows. A sum of 2 routes the batch's figures to the GH columns, 1 or 3
            // routes them to the A columns, and NULL routes them to neither.
            System.Data.DataTable dt = Utility.DataAdapter(@"select w.DetailAccCode,w.DetailAccDesc
  ,sum(w.StockGH)StockGH,sum(w.StockGH*gp.Pfprice) StockGHfPrice,sum(w.StockGH*gp.Psprice) StockGHsPrice
  ,sum(w.StockA)StockA,sum(w.StockA*gp.Pfprice) StockAfPrice,sum(w.StockA*gp.Psprice) StockAsPrice,
  sum(w.StockGH+w.StockA+w.InWayAmount) Stock,sum((w.StockGH+w.StockA+w.InWayAmount)*gp.Pfprice) StockfPrice,sum((w.StockGH+w.StockA+w.InWayAmount)*gp.Psprice) StocksPrice
  ,sum(w.InWayAmount)InWayAmount,sum(w.InWayAmount*gp.Pfprice) InWayAmountfPrice,sum(w.InWayAmount*gp.Psprice) InWayAmountsPrice
  ,sum((w.StockGH+w.StockA+w.InWayAmount)*gp.Pfprice) StockWithInWayfPrice,sum((w.StockGH+w.StockA+w.InWayAmount)*gp.Psprice) StockWithInWaysPrice,
  sum(w.SalesPriceGH)SalesPriceGH,sum(w.SalesPriceA)SalesPriceA,sum(w.SalesPriceGH+w.SalesPriceA) SumSalesPrice
  ,sum(w.BuyPriceGH)BuyPriceGH,sum(w.BuyPriceA)BuyPriceA,sum(w.BuyPriceGH+w.BuyPriceA) SumBuyPrice
  ,sum(w.AmountBuyGH)AmountBuyGH,sum(w.AmountBuyGH*gp.Pfprice) AmountBuyGHfPrice,sum(w.AmountBuyGH*gp.Psprice) AmountBuyGHsPrice
  ,sum(w.AmountBuyA)AmountBuyA,sum(w.AmountBuyA*gp.Pfprice) AmountBuyAfPrice,sum(w.AmountBuyA*gp.Psprice) AmountBuyAsPrice
  ,sum(w.AmountBuyGH+w.AmountBuyA) AmountBuy,sum((w.AmountBuyGH+w.AmountBuyA)*gp.Pfprice) AmountBuyfPrice,sum((w.AmountBuyGH+w.AmountBuyA)*gp.Psprice) AmountBuysPrice
   from (
  select t1.GoodCode,t1.DetailAccCode,t1.DetailAccDesc,t1.GoodName
  ,sum(t1.StockGH)StockGH,sum(t1.StockA)StockA,sum(t1.SalesPriceGH)SalesPriceGH,sum(t1.SalesPriceA)SalesPriceA,
  sum(t1.BuyPriceGH)BuyPriceGH,sum(t1.BuyPriceA)BuyPriceA,sum(t1.AmountBuyGH)AmountBuyGH,sum(t1.AmountBuyA)AmountBuyA
  ,sum(isnull(cast (t2.InWayAmount as bigint),0))InWayAmount from (
  select tot.InvCode,tot.InvName,tot.GoodCode,tot.DetailAccCode,tot.DetailAccDesc,tot.GoodName
  ,sum(tot.StockGH)StockGH,sum(tot.StockA)StockA,isnull(sum(tot.SalesPriceGH),0)SalesPriceGH,isnull(sum(tot.SalesPriceA),0)SalesPriceA,
  isnull(sum(tot.BuyPriceGH),0)BuyPriceGH,isnull(sum(tot.BuyPriceA),0)BuyPriceA,sum(tot.AmountBuyGH)AmountBuyGH,sum(tot.AmountBuyA)AmountBuyA from (
  select r.InvCode,r.InvName,r.GoodCode,r.DetailAccCode,r.DetailAccDesc,r.GoodName,r.BatchNo,r.BatchYear,
  (case when r.Batch= 2  then r.Stock else 0 end) StockGH,
  (case  when r.Batch<>2 then r.Stock else 0 end) StockA,
  (case when r.Batch =2  then r.SalesPrice else 0 end) SalesPriceGH,
  (case  when r.Batch<>2 then r.SalesPrice else 0 end) SalesPriceA,
  (case when r.Batch =2  then r.BuyPrice else 0 end) BuyPriceGH,
  (case  when r.Batch<>2 then r.BuyPrice else 0 end) BuyPriceA,
  (case when r.Batch= 2  then r.AmountBuy else 0 end) AmountBuyGH,
  (case  when r.Batch<>2 then r.AmountBuy else 0 end) AmountBuyA
  from (
  select s.InvCode,i.InvName,s.GoodCode,g.GoodName,d.DetailAccCode,d.DetailAccDesc, 
   s.Stock,s.SalesPrice, s.BuyPrice, s.BatchNo, s.BatchYear,isnull(b.AmountBuy,0)AmountBuy
   ,( SELECT   SUM(RDClassCode)   FROM     ( SELECT DISTINCT    RDClassCode
                                  FROM      dbo.GoodRecDlvV GV
                                  WHERE     GoodCode = s.GoodCode
                                            AND BatchNo = s.BatchNo
                                            AND BatchYear = s.BatchYear
                                            AND RDClassCode IN ( 1, 2 )
                                            AND RDType = 1
                                ) T ) AS Batch from (
   SELECT   isnull(tt.InvCode,ss.InvCode)InvCode,isnull( tt.GoodCode,ss.GoodCode)GoodCode, 
   isnull(cast(tt.Stock as int),0)Stock, ss.SalesPrice, ss.BuyPrice,
    isnull(tt.BatchNo,ss.BatchNo)BatchNo, isnull(tt.BatchYear,ss.BatchYear)BatchYear from 
(SELECT   aa.InvCode, aa.GoodCode, 
    SUM(aa.Stock) Stock,
	aa.BatchNo, aa.BatchYear  from(
SELECT  H.FinancYear, H.InvCode, G.GoodCode, 
	  ( (-2 * H.RDType +3 ) *  G.Amount) AS Stock , g.BatchNo, BatchYear 
FROM dbo.GoodRecDlv G 
	join GoodRecDlvH  H on G.idRd =  H.idRD
	 WHERE H.FinancYear = '" + year + @"' 
      AND H.RDDate <= " + date + @" and h.InvCode<100) aa
GROUP BY  aa.InvCode, aa.GoodCode  ,
	aa.BatchNo ,  aa.BatchYear ) tt full outer join 
	(select tt.InvCode,tt.GoodCode,tt.BatchNo,tt.BatchYear 
	,sum(SalesPrice) SalesPrice,
   sum(round(isnull(tt.Amount,0)*tt.Bfee+((tt.Bfee*isnull(tt.AddPercent,0))/tt.Fee)-((tt.Bfee*isnull(tt.RedPercent,0))/tt.Fee),0))BuyPrice
	from (
	SELECT gv.InvCode,FI.GoodCode,
gv.BatchNo,GV.BatchYear,
(case fi.TypeNo when 13 then -1*(fi.amount) else fi.amount end)Amount,
(case fi.TypeNo when 13 then -1*(fi.amount*fi.fee-RedPercent+AddPercent) else fi.amount*fi.fee-RedPercent+AddPercent end)SalesPrice,
fi.AddPercent,fi.RedPercent,fi.Price,fi.TotPrice ,fi.Fee,fi.Bfee
 FROM dbo.FactItem1 FI INNER JOIN dbo.GoodRecDlv GV ON GV.RD_UID = FI.RD_UID 
 inner join fact f on f.FactNo=fi.FactNo and  f.FinancYear=fi.FinancYear and  f.TypeNo=fi.TypeNo
WHERE FI.TypeNo in (12,13) and (f.strdate between '" + startText + @"' and '" + endText + @"')) tt group by tt.InvCode,tt.GoodCode,tt.BatchNo,tt.BatchYear ) ss on ss.InvCode=tt.InvCode and  ss.GoodCode=tt.GoodCode and  ss.BatchNo=tt.BatchNo and 
 ss.BatchYear=tt.BatchYear )s left outer join 
 (SELECT   G.InvCode, G.GoodCode,batchno,batchyear, 
	  cast (sum( (-2 * G.RDType +3 ) *  G.Amount) as bigint) AS AmountBuy 
FROM GoodRecDlvV G 
      where G.strdate between '" + startText + @"' and '" + endText + @"' and rdclasscode in( 1,2) 
	  group by G.InvCode, G.GoodCode,batchno,batchyear) b on b.BatchNo=s.BatchNo
	  and b.InvCode=s.InvCode and b.BatchYear=s.BatchYear and b.GoodCode=s.GoodCode
	  inner join Inventory i on i.InvCode=s.InvCode
	  inner join Good g on g.GoodCode=s.GoodCode
	  INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId and g.CatCode=11 
 inner join A_DetailAccIdent d on d.DetailAccCode=t2.Capacity) r ) tot
 group by tot.InvCode,tot.InvName,tot.GoodCode,tot.DetailAccCode,tot.DetailAccDesc,tot.GoodName)
 t1 left outer join (
 SELECT    ISNULL(HE.FinancYear,HM.FinancYear) AS FinancYear,
                GI.GoodCode,
                GI.InvCode,
                ((ISNULL(HE.HEamount,0)+ ISNULL(HM.HMamount, 0)) -  (ISNULL(RE.REamount,0)+ ISNULL(RM.RMamount, 0))) AS InWayAmount,
                ((ISNULL(HE.HEPrice,0)  + ISNULL(HM.HMPrice, 0) )- (ISNULL(RE.REPrice,0)  +  ISNULL(RM.RMPrice, 0))) AS InWayPrice 
              
      FROM        (SELECT GoodCode,InvCode,UnitsRatio FROM dbo.Good G WITH (NOLOCK) CROSS JOIN dbo.Inventory I WITH (NOLOCK) WHERE (CatCode =11) AND ( invclass < 100 ) ) GI 
                LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            I.invcode ,
                                            SUM(Amount) AS HEamount,
                                            SUM(Price) AS HEPrice
                                            FROM     GoodRecDlvV GV WITH (NOLOCK) INNER JOIN dbo.Inventory  I WITH (NOLOCK) ON  GV.DetailCode = I.DetailCode
                                   WHERE    (TypeNo = 1703)
                                             AND ( RDDate <= " + date + " ) AND (CatCode=11) AND (FinancYear ='" + year + @"' )
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            I.InvCode
                                            ) AS HE ON  GI.GoodCode = HE.GoodCode
                                             AND GI.InvCode = HE.InvCode
                                           
                LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            GV.InvCode ,
                                            SUM( Amount) AS REamount,
                                            SUM( Price) AS REPrice
                                            FROM     GoodRecDlvV GV  WITH (NOLOCK)
                                   WHERE    (TypeNo = 1704 )
                                             AND ( RDDate <= " + date + " ) AND (CatCode=11) AND (FinancYear ='" + year + @"' )
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            GV.InvCode
                                            ) AS RE ON  GI.GoodCode = RE.GoodCode
                                             AND GI.InvCode = RE.InvCode
       LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            GV.InvCode ,
                                            SUM( Amount) AS HMamount,
                                            SUM( Price) AS HMPrice
                                            FROM     GoodRecDlvV GV  WITH (NOLOCK)
                                   WHERE    (TypeNo = 1906 )
                                             AND ( RDDate <= " + date + " ) AND (CatCode=11) AND (FinancYear ='" + year + @"' )
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            GV.InvCode
                                            ) AS HM ON  GI.GoodCode = HM.GoodCode
                                             AND GI.InvCode = HM.InvCode                                      
      
       LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            GV.BaseInv  AS InvCode,
                                            SUM(Amount) AS RMamount,
                                            SUM(Price) AS RMPrice
                                            FROM     GoodRecDlvV GV  WITH (NOLOCK)
                                   WHERE    (TypeNo = 1907) 
                                             AND ( RDDate <= " + date + " ) AND (CatCode=11) AND (FinancYear ='" + year + @"' )
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            GV.BaseInv
                                            ) AS RM ON  GI.GoodCode = RM.GoodCode
                                             AND GI.InvCode = RM.InvCode)t2 on t1.InvCode=t2.InvCode
							 and  t1.GoodCode=t2.GoodCode 
							 group by t1.GoodCode,t1.DetailAccCode,t1.DetailAccDesc,t1.GoodName
							 ) w
							 inner join dbo.GetLastGPrice(" + date + @") gp on gp.GoodCode=w.GoodCode
							 " + strWhere + @" group by w.DetailAccCode,w.DetailAccDesc ");
            // Each result row is one supplier. Its DetailAccCode comes from A_DetailAccIdent,
            // matched on the good group's Capacity, and only goods of CatCode 11 are counted.
            // In-transit quantity is the 1703 plus 1906 rows minus the 1704 plus 1907 rows, with
            // 1907 keyed by BaseInv. Every quantity is also multiplied by Pfprice and Psprice from
            // dbo.GetLastGPrice(date), so a good missing from that function drops out entirely.
            // Stock is StockGH+StockA+InWayAmount, e.g. 5+3+2=10. rdbBuy_CheckedChanged picks its
            // columns from this table by these exact names.
            gridProd.DataSource = dt;
            Cursor.Current = Cursors.Default;
        }

        private void gridProd_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {
           
        }

        /// <summary>
        /// Opens the per-good breakdown form FrmShowTotallSupplierDetailOverProd for the supplier
        /// in the grid's current row, reusing the date range the user has on screen, not
        /// necessarily the one the grid was last loaded with.
        /// </summary>
        private void تفکیکدرسطحکالاToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // The year is derived exactly as in btnOk_Click, but here it is only handed to the
            // detail form as a property value, not spliced into SQL.
            string year = enddate.TextDate.Substring(0, 4);
            // This repeats the dbo.dton round trip from btnOk_Click, so the detail form receives
            // the same converted end date the main query would use for this end date.
            string date = Utility.ReturnStrFromSql("select dbo.dton('" + SqlText(enddate.TextDate) + "')");
            ZenriRia.DistributionSystem.Reports.Sales.FrmShowTotallSupplierDetailOverProd frs = new ZenriRia.DistributionSystem.Reports.Sales.FrmShowTotallSupplierDetailOverProd();
            // GetValue reads the DetailAccCode cell of whichever row is current in gridProd, which
            // is the supplier key of the aggregated result.
            object supplierValue = gridProd.GetValue("DetailAccCode");
            // When no value comes back, the handler returns and no dialog opens.
            if (supplierValue == null) return;
            // The supplier code, both raw date texts, the four-character year and the dton result
            // are all passed as strings; the detail form works from these alone.
            frs.SupplierID = supplierValue.ToString();
            frs.EndDate = enddate.TextDate;
            frs.StartDate = startdate.TextDate;
            frs.FinanceYear = year;
            frs.Date = date;
            // ShowDialog is modal, so this report stays blocked until the detail form is closed.
            frs.ShowDialog();
        }

        /// <summary>
        /// Same flow as the per-good handler but opens FrmShowTotallSupplierDetailOverInvCode, the
        /// breakdown by inventory for the current row's supplier.
        /// </summary>
        private void تفکیکدرسطحمراکزتوزیعToolStripMenuItem_Click(object sender, EventArgs e)
        {
            string year = enddate.TextDate.Substring(0, 4);
            string date = Utility.ReturnStrFromSql("select dbo.dton('" + SqlText(enddate.TextDate) + "')");
            ZenriRia.DistributionSystem.Reports.Sales.FrmShowTotallSupplierDetailOverInvCode frs = new ZenriRia.DistributionSystem.Reports.Sales.FrmShowTotallSupplierDetailOverInvCode();
            // Same DetailAccCode lookup on the current row as in the per-good handler; a null
            // value means no dialog opens.
            object supplierValue = gridProd.GetValue("DetailAccCode");
            if (supplierValue == null) return;
            frs.SupplierID = supplierValue.ToString();
            frs.EndDate = enddate.TextDate;
            frs.StartDate = startdate.TextDate;
            frs.FinanceYear = year;
            frs.Date = date;
            frs.ShowDialog();
        }

        /// <summary>
        /// Exports the grid as it is currently bound and laid out through the shared Utility
        /// helper.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridProd, false);
        }

        /// <summary>
        /// This handler runs whenever rdbBuy changes, both when it is checked and when it is
        /// unchecked. rdbBuy and rdbSales share radGroupBox1, so checking rdbSales unchecks rdbBuy
        /// and lands in the else branch; that is why rdbSales needs no handler of its own. The
        /// designer checks neither button, so the column sets appear only after the user picks one.
        /// </summary>
        private void rdbBuy_CheckedChanged(object sender, EventArgs e)
        {
            // Any exception raised while building the layout, such as a column key the root table
            // lacks, is caught and ignored, leaving whatever part of the layout had already been
            // built.
            try
            {
                if (rdbBuy.Checked == true)
                {
                    // Clearing first lets the handler be toggled any number of times without
                    // stacking duplicate column sets.
                    gridProd.RootTable.ColumnSets.Clear();
                    GridEXColumn ColumnsGridEx;
                    GridEXColumnSet columnSet1 = new GridEXColumnSet();
                    columnSet1.Caption = "";
                    columnSet1.HeaderAlignment = TextAlignment.Center;
                    // ColumnCount must cover the column positions used below; here the supplier
                    // code and name occupy positions 0 and 1 of row 0.
                    columnSet1.ColumnCount = 2;
                    columnSet1.Width = 200;
                    columnSet1.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet1);
                    // One row per column set keeps every set's columns side by side under a single
                    // caption row.
                    columnSet1.Table.ColumnSetRowCount = 1;
                    // Columns are looked up by the result-set names from btnOk_Click, so this
                    // assumes the root table already holds those columns.
                    ColumnsGridEx = gridProd.RootTable.Columns["DetailAccCode"];
                    ColumnsGridEx.Width = 75;
                    columnSet1.Add(ColumnsGridEx, 0, 0);
                    ColumnsGridEx = gridProd.RootTable.Columns["DetailAccDesc"];
                    ColumnsGridEx.Width = 120;
                    columnSet1.Add(ColumnsGridEx, 0, 1);


                    // The second set holds eight 100-pixel columns, and 8 × 100 = 800 matches its
                    // Width. Each quantity column is followed by its valuation; in this branch the
                    // valuations are the Pfprice-based *fPrice columns.
                    GridEXColumnSet columnSet2 = new GridEXColumnSet();
                    columnSet2.Caption = "موجودی اول دوره";
                    columnSet2.HeaderAlignment = TextAlignment.Center;
                    columnSet2.ColumnCount = 8;
                    columnSet2.Width = 800;
                    columnSet2.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet2);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockGH"];
                    ColumnsGridEx.Caption = "تعداد قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 0);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockGHfPrice"];
                    ColumnsGridEx.Caption = "ریال قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 1);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockA"];
                    ColumnsGridEx.Caption = "تعداد امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 2);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockAfPrice"];
                    ColumnsGridEx.Caption = "ریال امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 3);
                    ColumnsGridEx = gridProd.RootTable.Columns["InWayAmount"];
                    ColumnsGridEx.Caption = "تعداد بین راهی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 4);
                    ColumnsGridEx = gridProd.RootTable.Columns["InWayAmountfPrice"];
                    ColumnsGridEx.Caption = "ریال بین راهی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 5);
                    ColumnsGridEx = gridProd.RootTable.Columns["Stock"];
                    ColumnsGridEx.Caption = "تعداد کل";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 6);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockfPrice"];
                    ColumnsGridEx.Caption = "ریال کل";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 7);


                    // The third set holds the period purchase quantities (AmountBuy*) with their
                    // Pfprice valuations: six columns of 100 pixels, totalling the 600 set as
                    // Width.
                    GridEXColumnSet columnSet3 = new GridEXColumnSet();
                    columnSet3.Caption = "خرید طی دوره";
                    columnSet3.HeaderAlignment = TextAlignment.Center;
                    columnSet3.ColumnCount = 6;
                    columnSet3.Width = 600;
                    columnSet3.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet3);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyGH"];
                    ColumnsGridEx.Caption = "تعداد قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 0);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyGHfPrice"];
                    ColumnsGridEx.Caption = "ریال قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 1);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyA"];
                    ColumnsGridEx.Caption = "تعداد امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 2);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyAfPrice"];
                    ColumnsGridEx.Caption = "ریال امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 3);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuy"];
                    ColumnsGridEx.Caption = "تعداد کل";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 4);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyfPrice"];
                    ColumnsGridEx.Caption = "ریال کل";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 5);



                    // In the buy branch the fourth set is filled with BuyPriceGH, BuyPriceA and
                    // SumBuyPrice, the invoice-line totals computed from Bfee in the query.
                    GridEXColumnSet columnSet4 = new GridEXColumnSet();
                    columnSet4.Caption = "فروش طی دوره";
                    columnSet4.HeaderAlignment = TextAlignment.Center;
                    columnSet4.ColumnCount = 3;
                    columnSet4.Width = 300;
                    columnSet4.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet4);
                    ColumnsGridEx = gridProd.RootTable.Columns["BuyPriceGH"];
                    ColumnsGridEx.Caption = "ریال قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet4.Add(ColumnsGridEx, 0, 0);
                    ColumnsGridEx = gridProd.RootTable.Columns["BuyPriceA"];
                    ColumnsGridEx.Caption = "ریال امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet4.Add(ColumnsGridEx, 0, 1);
                    ColumnsGridEx = gridProd.RootTable.Columns["SumBuyPrice"];
                    ColumnsGridEx.Caption = "ریال کل";
                    ColumnsGridEx.Width = 100;
                    columnSet4.Add(ColumnsGridEx, 0, 2);
                }
                else
                {
                    // The sales layout has the same four sets with the same positions and
                    // captions. It differs only in using the Psprice-based *sPrice valuations, the
                    // SalesPrice columns in the last set, and a 125-pixel supplier-name column.
                    gridProd.RootTable.ColumnSets.Clear();
                    GridEXColumn ColumnsGridEx;

                    GridEXColumnSet columnSet1 = new GridEXColumnSet();
                    columnSet1.Caption = "";
                    columnSet1.HeaderAlignment = TextAlignment.Center;
                    columnSet1.ColumnCount = 2;
                    columnSet1.Width = 200;
                    columnSet1.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet1);
                    columnSet1.Table.ColumnSetRowCount = 1;
                    ColumnsGridEx = gridProd.RootTable.Columns["DetailAccCode"];
                    ColumnsGridEx.Width = 75;
                    columnSet1.Add(ColumnsGridEx, 0, 0);
                    ColumnsGridEx = gridProd.RootTable.Columns["DetailAccDesc"];
                    ColumnsGridEx.Width = 125;
                    columnSet1.Add(ColumnsGridEx, 0, 1);


                    GridEXColumnSet columnSet2 = new GridEXColumnSet();
                    columnSet2.Caption = "موجودی اول دوره";
                    columnSet2.HeaderAlignment = TextAlignment.Center;
                    columnSet2.ColumnCount = 8;
                    columnSet2.Width = 800;
                    columnSet2.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet2);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockGH"];
                    ColumnsGridEx.Caption = "تعداد قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 0);
                    // Valuations in this branch switch to StockGHsPrice and the other *sPrice
                    // columns, i.e. quantities multiplied by GetLastGPrice's Psprice.
                    ColumnsGridEx = gridProd.RootTable.Columns["StockGHsPrice"];
                    ColumnsGridEx.Caption = "ریال قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 1);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockA"];
                    ColumnsGridEx.Caption = "تعداد امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 2);
                    ColumnsGridEx = gridProd.RootTable.Columns["StockAsPrice"];
                    ColumnsGridEx.Caption = "ریال امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 3);
                    ColumnsGridEx = gridProd.RootTable.Columns["InWayAmount"];
                    ColumnsGridEx.Caption = "تعداد بین راهی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 4);
                    ColumnsGridEx = gridProd.RootTable.Columns["InWayAmountsPrice"];
                    ColumnsGridEx.Caption = "ریال بین راهی";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 5);
                    ColumnsGridEx = gridProd.RootTable.Columns["Stock"];
                    ColumnsGridEx.Caption = "تعداد کل";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 6);
                    ColumnsGridEx = gridProd.RootTable.Columns["StocksPrice"];
                    ColumnsGridEx.Caption = "ریال کل";
                    ColumnsGridEx.Width = 100;
                    columnSet2.Add(ColumnsGridEx, 0, 7);


                    GridEXColumnSet columnSet3 = new GridEXColumnSet();
                    columnSet3.Caption = "خرید طی دوره";
                    columnSet3.HeaderAlignment = TextAlignment.Center;
                    columnSet3.ColumnCount = 6;
                    columnSet3.Width = 600;
                    columnSet3.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet3);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyGH"];
                    ColumnsGridEx.Caption = "تعداد قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 0);
                    // Purchase quantities here are likewise valued with Psprice rather than
                    // Pfprice.
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyGHsPrice"];
                    ColumnsGridEx.Caption = "ریال قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 1);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyA"];
                    ColumnsGridEx.Caption = "تعداد امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 2);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuyAsPrice"];
                    ColumnsGridEx.Caption = "ریال امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 3);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuy"];
                    ColumnsGridEx.Caption = "تعداد کل";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 4);
                    ColumnsGridEx = gridProd.RootTable.Columns["AmountBuysPrice"];
                    ColumnsGridEx.Caption = "ریال کل";
                    ColumnsGridEx.Width = 100;
                    columnSet3.Add(ColumnsGridEx, 0, 5);



                    GridEXColumnSet columnSet4 = new GridEXColumnSet();
                    columnSet4.Caption = "فروش طی دوره";
                    columnSet4.HeaderAlignment = TextAlignment.Center;
                    columnSet4.ColumnCount = 3;
                    columnSet4.Width = 300;
                    columnSet4.Key = "";
                    gridProd.RootTable.ColumnSets.Add(columnSet4);
                    // SalesPrice comes from amount × fee minus RedPercent plus AddPercent per
                    // invoice line, negated for TypeNo 13, summed per supplier; SumSalesPrice is
                    // the GH and A parts added together.
                    ColumnsGridEx = gridProd.RootTable.Columns["SalesPriceGH"];
                    ColumnsGridEx.Caption = "ریال قطعی";
                    ColumnsGridEx.Width = 100;
                    columnSet4.Add(ColumnsGridEx, 0, 0);
                    ColumnsGridEx = gridProd.RootTable.Columns["SalesPriceA"];
                    ColumnsGridEx.Caption = "ریال امانی";
                    ColumnsGridEx.Width = 100;
                    columnSet4.Add(ColumnsGridEx, 0, 1);
                    ColumnsGridEx = gridProd.RootTable.Columns["SumSalesPrice"];
                    ColumnsGridEx.Caption = "ریال کل";
                    ColumnsGridEx.Width = 100;
                    columnSet4.Add(ColumnsGridEx, 0, 2);
                }
            }
            catch { }

        }

    }
}
