// Screens that 005_Inv's sales menu opens but that were not shipped: each lists, for a date range, the rows of its query (approved orders, invoice lines, prizes given, warehouse documents per type, sales per supplier).
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace ZenriRia
{
    /// <summary>
    /// Subclasses supply only a caption and the Sql text; the base class builds the date inputs,
    /// runs that query with the two dates and binds the first result table to the GridEX grid.
    /// </summary>
    public abstract class FrmRptRange : Form
    {
        protected readonly IDMCalendar startdate = new IDMCalendar(), enddate = new IDMCalendar();
        protected readonly GridEX grid = new GridEX { Dock = DockStyle.Fill, ReadOnly = true };

        protected FrmRptRange(string title)
        {
            Text = title;
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Size = new Size(1000, 600);
            Button btnShow = new Button { Text = "نمایش", AutoSize = true }, btnExcel = new Button { Text = "اکسل", AutoSize = true };
            FlowLayoutPanel top = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 36 };
            top.Controls.AddRange(new Control[] { new Label { Text = "از تاریخ:", AutoSize = true }, startdate, new Label { Text = "تا تاریخ:", AutoSize = true }, enddate, btnShow, btnExcel });
            Controls.Add(grid);
            Controls.Add(top);
            btnShow.Click += (s, e) => ShowRows();
            btnExcel.Click += (s, e) => Utility.showExcel(grid, false);
        }

        // The query over @StartDate and @EndDate (Persian dates "yyyy/mm/dd").
        protected abstract string Sql { get; }

        void ShowRows()
        {
            Cursor = Cursors.WaitCursor;
            // The dates are compared as "yyyy/mm/dd" strings, which sort in date order because
            // each field is zero-padded; the finally block restores the cursor even when the query
            // throws.
            try { grid.DataSource = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, Sql, new SqlParameter("@StartDate", startdate.TextDate), new SqlParameter("@EndDate", enddate.TextDate)).Tables[0]; }
            finally { Cursor = Cursors.Default; }
        }
    }
}

namespace ZenriRia.DistributionSystem.Sales
{
    // Approved orders (1801) of the range; a double-click opens the order's details.
    public class FrmOrderOKHeader : FrmRptRange
    {
        public FrmOrderOKHeader() : base("سفارشات تایید شده")
        {
            // GetValue reads the current row of the grid; a null idGRDB opens nothing.
            grid.RowDoubleClick += (s, e) =>
            {
                if (grid.GetValue("idGRDB") == null) return;
                new FrmShowOrderDetail
                {
                    // InvCode fills both InvCode and DSID of the detail form; every column name
                    // read here must match an alias in Sql below.
                    orderid = Convert.ToInt32(grid.GetValue("idGRDB")), InvCode = grid.GetValue("InvCode").ToString(), DSID = grid.GetValue("InvCode").ToString(), DSName = grid.GetValue("InvName").ToString(),
                    Customer = grid.GetValue("DetailCode1").ToString(), CustomerName = grid.GetValue("CustomerName").ToString(), VisitorID = grid.GetValue("DetailCode2").ToString(),
                    VisitorName = grid.GetValue("VisitorName").ToString(), Fy = grid.GetValue("FinancYear").ToString()
                }.ShowDialog();
            };
        }
        /// <summary>
        /// SumPrice adds up Amount × Fee over the order's GoodRDBase lines; the left joins keep
        /// orders whose centre or account names are missing, showing null for those names.
        /// </summary>
        protected override string Sql => @"SELECT t1.idGRDB, t1.FinancYear, t1.RDBaseNo, t1.StrDate, t1.InvCode, v.InvName, t1.DetailCode1, c.DetailAccDesc AS CustomerName, t1.DetailCode2, z.DetailAccDesc AS VisitorName,
(SELECT SUM(b.Amount * b.Fee) FROM dbo.GoodRDBase b WHERE b.TypeNo = t1.TypeNo AND b.FinancYear = t1.FinancYear AND b.RDBaseNo = t1.RDBaseNo) AS SumPrice
FROM dbo.GRDBHeader t1 LEFT OUTER JOIN dbo.Inventory v ON v.InvCode = t1.InvCode LEFT OUTER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = t1.DetailCode1
LEFT OUTER JOIN dbo.A_DetailAccIdent z ON z.DetailAccCode = t1.DetailCode2
WHERE t1.TypeNo = 1801 AND t1.StrDate BETWEEN @StartDate AND @EndDate ORDER BY t1.StrDate, t1.RDBaseNo";
    }
}

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    // Invoice and return lines of the range.
    public class FrmRptSalesFactDetails : FrmRptRange
    {
        public FrmRptSalesFactDetails() : base("ریز فاکتورهای فروش") { }
        /// <summary>
        /// Returns (type 13) have Amount and Price negated so that column sums net them against
        /// sales (type 12); e.g. a return of 2 at fee 100 with no additions or reductions shows
        /// Amount -2 and Price -200.
        /// </summary>
        protected override string Sql => @"SELECT f.TypeNo, f.FinancYear, f.FactNo, f.StrDate, f.InvCode, f.DetailCode1, c.DetailAccDesc AS CustomerName, f.DetailCode2, z.DetailAccDesc AS VisitorName,
f.GoodCode, g.GoodName, CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * f.Amount AS Amount, f.Fee, CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * (f.Amount * f.Fee + f.AddPercent - f.RedPercent) AS Price
FROM dbo.FactV f INNER JOIN dbo.Good g ON g.GoodCode = f.GoodCode LEFT OUTER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = f.DetailCode1
LEFT OUTER JOIN dbo.A_DetailAccIdent z ON z.DetailAccCode = f.DetailCode2
WHERE f.TypeNo IN (12, 13) AND f.StrDate BETWEEN @StartDate AND @EndDate ORDER BY f.StrDate, f.FactNo";
    }

    // Prizes and discounts given on the range's invoices, per promotion and good.
    public class FrmRptPromotionAB : FrmRptRange
    {
        public FrmRptPromotionAB() : base("جوایز اعطا شده") { }
        /// <summary>
        /// Only prize rows with a FactNo that is neither null nor -1 count, and the range applies
        /// to the order header's date; rows without a good are cash discounts, which are grouped
        /// per promotion under the code "--" and a fixed label.
        /// </summary>
        protected override string Sql => @"SELECT p.PromotionID, ph.PromotionName, ISNULL(g.GoodCode, '--') AS GoodCode, ISNULL(g.GoodName, N'تخفیف ریالی') AS GoodName, SUM(ISNULL(p.ProQty, 0)) AS ProQty, SUM(ISNULL(p.ProAmount, 0)) AS ProAmount
FROM dbo.S_SalesPromotion p INNER JOIN dbo.GRDBHeader h ON h.idGRDB = p.OrderOkID LEFT OUTER JOIN dbo.S_PromotionHeader ph ON ph.PromotionID = p.PromotionID LEFT OUTER JOIN dbo.Good g ON g.GoodCode = p.GoodCode
WHERE p.FactNo IS NOT NULL AND p.FactNo <> -1 AND h.StrDate BETWEEN @StartDate AND @EndDate
GROUP BY p.PromotionID, ph.PromotionName, g.GoodCode, g.GoodName ORDER BY p.PromotionID";
    }

    // Warehouse documents of the range per centre and document type.
    public class FrmRptStockTypeNo : FrmRptRange
    {
        public FrmRptStockTypeNo() : base("اسناد انبار به تفکیک نوع") { }
        /// <summary>
        /// DocCount counts distinct headers, so a document with many lines counts once, while
        /// Amount sums every line as bigint; headers with no GoodRDType row matching both RDType
        /// and TypeNo are left out.
        /// </summary>
        protected override string Sql => @"SELECT h.InvCode, i.InvName, h.TypeNo, t.RecDlvTypeDsc, COUNT(DISTINCT h.idRD) AS DocCount, CAST(SUM(g.Amount) AS bigint) AS Amount
FROM dbo.GoodRecDlvH h INNER JOIN dbo.GoodRecDlv g ON g.idRD = h.idRD INNER JOIN dbo.GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
LEFT OUTER JOIN dbo.Inventory i ON i.InvCode = h.InvCode
WHERE h.StrDate BETWEEN @StartDate AND @EndDate GROUP BY h.InvCode, i.InvName, h.TypeNo, t.RecDlvTypeDsc ORDER BY h.InvCode, h.TypeNo";
    }
}

namespace ZenriRia.DistributionSystem.Reports.Sales
{
    // Sales and returns of the range per supplier of the goods.
    public class FrmRptSalesFactOverSupplier : FrmRptRange
    {
        public FrmRptSalesFactOverSupplier() : base("فروش به تفکیک تامین کننده") { }
        /// <summary>
        /// Sales and returns go into separate columns instead of being netted, each as Amount × Fee
        /// + AddPercent − RedPercent; every good is credited to the Capacity of its GoodGroup, the
        /// same column the credit-day dialog filters suppliers on, and the largest sales come
        /// first.
        /// </summary>
        protected override string Sql => @"SELECT t2.Capacity AS SupplierID, d.DetailAccDesc AS SupplierName,
SUM(CASE f.TypeNo WHEN 12 THEN f.Amount * f.Fee + f.AddPercent - f.RedPercent ELSE 0 END) AS Price, SUM(CASE f.TypeNo WHEN 13 THEN f.Amount * f.Fee + f.AddPercent - f.RedPercent ELSE 0 END) AS RetPrice
FROM dbo.FactV f INNER JOIN dbo.Good g ON g.GoodCode = f.GoodCode INNER JOIN dbo.GoodGroup t2 ON g.GId = t2.GId LEFT OUTER JOIN dbo.A_DetailAccIdent d ON d.DetailAccCode = t2.Capacity
WHERE f.TypeNo IN (12, 13) AND f.StrDate BETWEEN @StartDate AND @EndDate GROUP BY t2.Capacity, d.DetailAccDesc ORDER BY Price DESC";
    }
}
