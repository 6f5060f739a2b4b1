/*
 * Builds a per-inventory sales, stock and in-transit summary and shows it in a grid. Clicking the
 * query button reads the two date pickers, turns the end date into a financial year and a numeric
 * date, runs one SQL query and binds the rows sorted by InvCode. The numeric date and financial
 * year are kept in fields, so a later double-click on a record row passes them, with the current
 * picker texts and the row's InvCode, to a modal detail form. A separate button exports the grid
 * to Excel.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public partial class FrmRptSalesAndStockOnInvCode : Form
    {
        public FrmRptSalesAndStockOnInvCode()
        {
            InitializeComponent();
        }
        private void radButton7_Click(object sender, EventArgs e)
        {
            // Closing the form ends the report; the grid's data is not kept anywhere else.
            this.Close();
        }
        /// <summary>
        /// FinanceYear and date are set only by btnOk_Click and then reused by
        /// gridBasket_RowDoubleClick, so the detail form gets the values from the last query even
        /// if the pickers have changed since.
        /// </summary>
        string FinanceYear = "";
        string date = "";
        private void btnOk_Click(object sender, EventArgs e)
        {
            Cursor.Current = Cursors.WaitCursor;
            // The first four characters of the picker text are taken as the year, so text shaped
            // "yyyy/mm/dd" gives "yyyy"; the query compares FinancYear against this as a quoted
            // string.
            FinanceYear = enddate.TextDate.Substring(0, 4);
            // The database function dbo.dton converts the end date text, and the result goes into
            // the query without quotes in every RDDate comparison and in the GetLastGPrice call,
            // so it must come back as numeric text.
            date = Utility.ReturnStrFromSql("select dbo.dton('" + enddate.TextDate + "')");
            // Stock per (InvCode, GoodCode) is the sum of Amount times (3 - 2*RDType), so RDType 1
            // adds and RDType 2 subtracts, and only positive totals are kept. Sales add TypeNo 12
            // rows and subtract TypeNo 13 rows between the two picker texts, compared as strings.
            // In-transit adds types 1703 and 1906, subtracts 1704 and 1907, and keeps positive
            // results. Full outer joins with ISNULL keep a pair found in only one source. The
            // inner joins to Inventory and GetLastGPrice drop pairs that have no match. The outer
            // InWayAmount column sums InWayPrice, not the quantity.
            string Query = @"select InvCode,InvName,sum(StockBuyPrice)StockBuyPrice,sum(SumPrice)SumPrice,sum(InWayAmount)InWayAmount from (
SELECT        ISNULL(t.InvCode, inway.InvCode) AS InvCode,g.InvName, ISNULL(t.GoodCode, inway.GoodCode) AS GoodCode, 
t.Stock,t.Stock*gp.Pfprice StockBuyPrice, t.SumPrice,t.Amount, isnull(inway.InWayAmount,0)InWay, isnull(inway.InWayPrice,0)  InWayAmount
FROM            (SELECT        ISNULL(Stock.InvCode, Sale.InvCode) AS InvCode, ISNULL(Stock.GoodCode, Sale.GoodCode) AS GoodCode, ISNULL(Stock.Stock, 0) AS Stock, 
ISNULL(Sale.SumPrice, 0) AS SumPrice,ISNULL(Sale.Amount, 0) AS Amount
                           FROM       (SELECT    InvCode, GoodCode, CAST(SUM(Stock) AS bigint) AS Stock
            FROM    (SELECT        H.FinancYear, H.InvCode, G.GoodCode, (- (2 * H.RDType) + 3) * G.Amount AS Stock, G.BatchNo, G.BatchYear
        FROM   dbo.GoodRecDlv AS G INNER JOIN
            dbo.GoodRecDlvH AS H ON G.idRD = H.idRD
        WHERE   (H.FinancYear = '" + FinanceYear + @"') AND (H.RDDate <= " + date + @") AND (H.InvCode < 100)) AS aa
            GROUP BY InvCode, GoodCode
            HAVING        (SUM(Stock) > 0)) AS Stock FULL OUTER JOIN
            (SELECT        InvCode, GoodCode, Price  AS SumPrice,Amount
                FROM            (SELECT        InvCode, GoodCode, 
				SUM(CASE TypeNo WHEN 12 THEN f.Amount * f.fee + f.AddPercent - f.RedPercent 
				WHEN 13 THEN (f.Amount * f.fee- f.AddPercent + f.RedPercent) * - 1 ELSE 0 END) AS Price, 
                               SUM(CASE TypeNo WHEN 12 THEN f.Amount 
				WHEN 13 THEN (f.Amount ) * - 1 ELSE 0 END) AS Amount
                                            FROM            dbo.FactV AS f
                                            WHERE        (TypeNo IN (12, 13)) AND (StrDate BETWEEN '" + startdate.TextDate + "' and '" + enddate.TextDate + @"')
                                            GROUP BY InvCode, GoodCode) AS tt
                ) AS Sale ON Stock.InvCode = Sale.InvCode AND Stock.GoodCode = Sale.GoodCode) AS t FULL OUTER JOIN
                             (SELECT        GI.GoodCode, GI.InvCode, CAST((ISNULL(HE.HEamount, 0) + ISNULL(HM.HMamount, 0)) - (ISNULL(RE.REamount, 0) + ISNULL(RM.RMamount, 0)) AS bigint) AS InWayAmount
,  ((ISNULL(HE.HEPrice,0)  + ISNULL(HM.HMPrice, 0) )- (ISNULL(RE.REPrice,0)  +  ISNULL(RM.RMPrice, 0))) AS InWayPrice 
                                FROM            (SELECT        G.GoodCode, I.InvCode, G.UnitsRatio
                        FROM            dbo.Good AS G WITH (NOLOCK) CROSS JOIN
                                                dbo.Inventory AS I WITH (NOLOCK)
                        WHERE        (G.CatCode = 11) AND (I.invClass < 100)) AS GI LEFT OUTER JOIN
                            (SELECT        GV.FinancYear, GV.GoodCode, I.InvCode, SUM(GV.Amount) AS HEamount, SUM(GV.Price) AS HEPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK) INNER JOIN
                                                        dbo.Inventory AS I WITH (NOLOCK) ON GV.DetailCode = I.DetailCode
                            WHERE        (GV.TypeNo = 1703) AND (GV.RDDate <= " + date + @") AND (GV.CatCode = 11) AND (GV.FinancYear = '" + FinanceYear + @"' )
                            GROUP BY GV.FinancYear, GV.GoodCode, I.InvCode) AS HE ON GI.GoodCode = HE.GoodCode AND GI.InvCode = HE.InvCode LEFT OUTER JOIN
                            (SELECT        FinancYear, GoodCode, InvCode, SUM(Amount) AS REamount, SUM(Price) AS REPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK)
                            WHERE        (TypeNo = 1704) AND (RDDate <= " + date + @") AND (CatCode = 11) AND (FinancYear = '" + FinanceYear + @"' )
                            GROUP BY FinancYear, GoodCode, InvCode) AS RE ON GI.GoodCode = RE.GoodCode AND GI.InvCode = RE.InvCode LEFT OUTER JOIN
                            (SELECT        FinancYear, GoodCode, InvCode, SUM(Amount) AS HMamount, SUM(Price) AS HMPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK)
                            WHERE        (TypeNo = 1906) AND (RDDate <= " + date + @") AND (CatCode = 11) AND (FinancYear = '" + FinanceYear + @"' )
                            GROUP BY FinancYear, GoodCode, InvCode) AS HM ON GI.GoodCode = HM.GoodCode AND GI.InvCode = HM.InvCode LEFT OUTER JOIN
                            (SELECT        FinancYear, GoodCode, BaseInv AS InvCode, SUM(Amount) AS RMamount, SUM(Price) AS RMPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK)
                            WHERE        (TypeNo = 1907) AND (RDDate <= " + date + @") AND (CatCode = 11) AND (FinancYear = '" + FinanceYear + @"' )
                            GROUP BY FinancYear, GoodCode, BaseInv) AS RM ON GI.GoodCode = RM.GoodCode AND GI.InvCode = RM.InvCode
    WHERE        ((ISNULL(HE.HEamount, 0) + ISNULL(HM.HMamount, 0)) - (ISNULL(RE.REamount, 0) + ISNULL(RM.RMamount, 0)) > 0)) AS inway
		ON t.InvCode = inway.InvCode AND t.GoodCode = inway.GoodCode
		inner join Inventory g on g.InvCode= ISNULL(t.InvCode, inway.InvCode)
		inner join dbo.GetLastGPrice(" + date + @") gp on gp.GoodCode=ISNULL(t.GoodCode, inway.GoodCode)) aa group by InvCode,InvName";
            DataTable dt = Utility.DataAdapter(Query);
            DataView dv=new DataView(dt);
            // Sorting the view rather than the table keeps the grid in InvCode order without
            // changing the row order of the DataTable.
            dv.Sort="InvCode";
            gridBasket.DataSource = dv;
            Cursor.Current= Cursors.Default;
        }

        private void gridBasket_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {

            // Each check must pass before a value is read. The RowType test skips the total row
            // that the grid shows below the records.
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        DistributionSystem.Reports.Sales.FrmRptSalesAndStockDetails FrmRptSalesAndStockDetails = new Sales.FrmRptSalesAndStockDetails();
                        // InvCode is read from the current row; the grid cannot be edited, so this
                        // is the value the query returned.
                        FrmRptSalesAndStockDetails.InvCode = gridBasket.GetValue("InvCode").ToString();
                        FrmRptSalesAndStockDetails.date = date;
                        FrmRptSalesAndStockDetails.FinanceYear = FinanceYear;
                        FrmRptSalesAndStockDetails.startdate=startdate.TextDate;
                        FrmRptSalesAndStockDetails.enddate = enddate.TextDate;
                        // ShowDialog blocks this form until the detail form is closed.
                        FrmRptSalesAndStockDetails.ShowDialog();
                    }
                }
            }
        }

        private void radButton1_Click(object sender, EventArgs e)
        {
            // The export reads from the grid control itself, so it takes whatever rows the last
            // query bound.
            Utility.showExcel(gridBasket, false);
        }

    }
}
