// The detail windows that the lists open (not shipped): each shows the rows of its query for the values it is given, with an Excel button.
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace ZenriRia
{
    /// <summary>
    /// Each subclass supplies only a query, its parameters and an optional caption. The base builds
    /// the window and runs the query once, in OnLoad, so a caller must set the public properties
    /// before Show or ShowDialog; changing them afterwards does not refresh the grid.
    /// </summary>
    public abstract class FrmShowRows : Form
    {
        protected readonly GridEX grid = new GridEX { Dock = DockStyle.Fill, ReadOnly = true };
        protected readonly Label lblInfo = new Label { Dock = DockStyle.Top, Height = 26, TextAlign = ContentAlignment.MiddleRight };

        protected FrmShowRows(string title)
        {
            Text = title;
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(950, 520);
            Button btnExcel = new Button { Text = "اکسل", Dock = DockStyle.Bottom, Height = 28 };
            btnExcel.Click += (s, e) => Utility.showExcel(grid, false);
            // Docking is laid out from the last-added control backwards. The button takes the
            // bottom strip and the label the top, and then the grid, added first, fills what is
            // left; adding the grid last would let it cover the other two.
            Controls.Add(grid);
            Controls.Add(lblInfo);
            Controls.Add(btnExcel);
        }

        // The query and its parameters; the text above the grid.
        protected abstract string Sql { get; }
        /// <summary>
        /// Every override builds a new array on each read, which matters because a SqlParameter can
        /// belong to only one command's parameter collection at a time.
        /// </summary>
        protected abstract SqlParameter[] Parameters { get; }
        protected virtual string Info => "";

        /// <summary>
        /// A null value becomes DBNull.Value, so the parameter is sent as SQL NULL instead of being
        /// treated as not supplied. A null code then compares as unknown in the WHERE clauses, and
        /// the grid comes back empty.
        /// </summary>
        protected static SqlParameter P(string name, object value) => new SqlParameter(name, value ?? DBNull.Value);

        protected override void OnLoad(EventArgs e)
        {
            // Called first so that Load handlers attached by the caller run before the label is
            // filled and the query executes.
            base.OnLoad(e);
            lblInfo.Text = Info;
            // The finally block resets the cursor even when the query throws, and the exception
            // still propagates out of OnLoad.
            Cursor = Cursors.WaitCursor;
            // Only the first table is bound. For the queries that begin with DECLARE, that
            // statement returns no result set, so Tables[0] is the SELECT.
            try { grid.DataSource = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, Sql, Parameters).Tables[0]; }
            finally { Cursor = Cursors.Default; }
        }
    }

    // Quantity of a good held by approved orders of a distribution centre that are not yet invoiced.
    public class FrmShowBlockQty : FrmShowRows
    {
        public string GoodCode { get; set; }
        public string InvCode { get; set; }
        public FrmShowBlockQty() : base("مقدار رزرو شده کالا") { }
        /// <summary>
        /// One row per approved-order header (1801) with CompFlag 0 for this good and centre. CAST
        /// to bigint drops fractions, so lines of 3 and 4.5 on one order give BlockAmount 7. The
        /// LEFT JOIN keeps orders whose customer has no account row, showing a null name.
        /// </summary>
        protected override string Sql => @"SELECT h.FinancYear, h.RDBaseNo, h.StrDate, h.DetailCode1, c.DetailAccDesc AS CustomerName, CAST(SUM(v.Amount) AS bigint) AS BlockAmount
FROM dbo.GoodRDBaseV v INNER JOIN dbo.GRDBHeader h ON h.TypeNo = v.TypeNo AND h.FinancYear = v.FinancYear AND h.RDBaseNo = v.RDBaseNo
LEFT OUTER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = h.DetailCode1
WHERE v.TypeNo = 1801 AND v.CompFlag = 0 AND h.InvCode = @InvCode AND v.GoodCode = @GoodCode
GROUP BY h.FinancYear, h.RDBaseNo, h.StrDate, h.DetailCode1, c.DetailAccDesc ORDER BY h.RDBaseNo";
        protected override SqlParameter[] Parameters => new[] { P("@InvCode", InvCode), P("@GoodCode", GoodCode) };
        protected override string Info => "کالا: " + GoodCode + "   مرکز: " + InvCode;
    }

    // The same goods in open requests and approved orders of every centre.
    public class FrmShowInProcessQty : FrmShowRows
    {
        public string GoodCode { get; set; }
        public FrmShowInProcessQty() : base("کالای در جریان") { }
        /// <summary>
        /// Requests (1805) and approved orders (1801) are grouped apart, so a centre holding both
        /// shows two rows. Because the WHERE admits only these two types, every non-1805 row is
        /// labelled approved.
        /// </summary>
        protected override string Sql => @"SELECT h.InvCode, i.InvName, CASE v.TypeNo WHEN 1805 THEN N'درخواست' ELSE N'تایید شده' END AS DocType, CAST(SUM(v.Amount) AS bigint) AS Amount
FROM dbo.GoodRDBaseV v INNER JOIN dbo.GRDBHeader h ON h.TypeNo = v.TypeNo AND h.FinancYear = v.FinancYear AND h.RDBaseNo = v.RDBaseNo
LEFT OUTER JOIN dbo.Inventory i ON i.InvCode = h.InvCode
WHERE v.TypeNo IN (1805, 1801) AND v.CompFlag = 0 AND v.GoodCode = @GoodCode
GROUP BY h.InvCode, i.InvName, v.TypeNo ORDER BY h.InvCode";
        protected override SqlParameter[] Parameters => new[] { P("@GoodCode", GoodCode) };
        protected override string Info => "کالا: " + GoodCode;
    }

    // Lines of a sales invoice (TypeNo 12); FrmShowFactReturnDetail the lines of a return (13).
    public class FrmShowFactDetail : FrmShowRows
    {
        public int orderid { get; set; }
        public string FinanceYear { get; set; }
        public string DSID { get; set; }
        public string DSName { get; set; }
        public string Customer { get; set; }
        public string CustomerName { get; set; }
        public string VisitorID { get; set; }
        public string VisitorName { get; set; }
        /// <summary>
        /// Parameters reads this through the virtual property, so FrmShowFactReturnDetail switches
        /// to returns by overriding this alone and keeps the inherited query and caption.
        /// </summary>
        protected virtual int TypeNo => 12;
        public FrmShowFactDetail() : this("جزئیات فاکتور فروش") { }
        protected FrmShowFactDetail(string title) : base(title) { }
        /// <summary>
        /// Price is Amount × Fee, and NetPrice adds AddPercent and subtracts RedPercent as plain
        /// amounts: Amount 10, Fee 5000, AddPercent 900 and RedPercent 500 give Price 50000 and
        /// NetPrice 50400. The inner join drops lines with no Good row.
        /// </summary>
        protected override string Sql => @"SELECT f.GoodCode, g.GoodName, CAST(f.Amount AS bigint) AS Amount, f.Fee, f.Amount * f.Fee AS Price, f.AddPercent, f.RedPercent, f.Amount * f.Fee + f.AddPercent - f.RedPercent AS NetPrice
FROM dbo.FactV f INNER JOIN dbo.Good g ON g.GoodCode = f.GoodCode
WHERE f.TypeNo = @TypeNo AND f.FinancYear = @FinancYear AND f.FactNo = @FactNo";
        protected override SqlParameter[] Parameters => new[] { P("@TypeNo", TypeNo), P("@FinancYear", FinanceYear), P("@FactNo", orderid) };
        protected override string Info => "شماره: " + orderid + "   مرکز: " + DSName + "   مشتری: " + Customer + " " + CustomerName + "   ویزیتور: " + VisitorID + " " + VisitorName;
    }

    public class FrmShowFactReturnDetail : FrmShowFactDetail
    {
        protected override int TypeNo => 13;
        public FrmShowFactReturnDetail() : base("جزئیات فاکتور برگشتی") { }
    }

    // Promotions in force today.
    public class FrmShowActivePromotion : FrmShowRows
    {
        public FrmShowActivePromotion() : base("جوایز فعال") { }
        protected override string Sql => @"DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(GETDATE()));
SELECT ph.PromotionID, ph.PromotionName, ph.SupplierID, d.DetailAccDesc AS SupplierName, ph.StartDate, ph.EndDate
FROM dbo.S_PromotionHeader ph LEFT OUTER JOIN dbo.A_DetailAccIdent d ON d.DetailAccCode = ph.SupplierID
WHERE ph.PromotionStatus = 1 AND @CurDate BETWEEN ph.StartDate AND ph.EndDate ORDER BY ph.PromotionID";
        protected override SqlParameter[] Parameters => new SqlParameter[0];
    }

    // Quotas in force today.
    public class FrmShowSalesLimited : FrmShowRows
    {
        public FrmShowSalesLimited() : base("کالاهای سهمیه بندی شده") { }
        /// <summary>
        /// One row per good per quota: the inner join repeats a limit for each of its goods and
        /// drops limits that list none. LimitType values 1 to 4 get labels, and any other value
        /// gets an empty string.
        /// </summary>
        protected override string Sql => @"DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(GETDATE()));
SELECT l.LimitID, l.StartDate, l.EndDate, l.LimitAmount,
(CASE l.LimitType WHEN 1 THEN N'سطر فاکتور' WHEN 2 THEN N'روزانه' WHEN 3 THEN N'ماهیانه' WHEN 4 THEN N'سرجمع بازه' ELSE '' END) AS LimitTypeDesc, sg.GoodCode, g.GoodName
FROM dbo.S_SalesLimitation l INNER JOIN dbo.S_SaleLimitationGoodCode sg ON sg.LimitID = l.LimitID LEFT OUTER JOIN dbo.Good g ON g.GoodCode = sg.GoodCode
WHERE l.LimitStatus = 1 AND @CurDate BETWEEN l.StartDate AND l.EndDate ORDER BY l.LimitID";
        protected override SqlParameter[] Parameters => new SqlParameter[0];
    }

    // A customer's account, contact details and sales total.
    public class FrmCustomerInfo : FrmShowRows
    {
        public string DetailCode1 { get; set; }
        public FrmCustomerInfo() : base("اطلاعات مشتری") { }
        /// <summary>
        /// SalesTotal counts type 12 as positive and type 13 as negative, so sales of 100000 and
        /// returns of 20000 give 80000. With no such lines the SUM is NULL and the cell stays
        /// empty. The LEFT JOIN still returns an account that has no CompanyPersonIdent row.
        /// </summary>
        protected override string Sql => @"SELECT d.DetailAccCode, d.DetailAccDesc, c.Manager, c.EconomicCode, c.Address, c.Tel, c.Mobile, c.Spec15 AS NationalCode, c.Spec37 AS GLN,
(SELECT SUM(CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * (f.Amount * f.Fee + f.AddPercent - f.RedPercent)) FROM dbo.FactV f WHERE f.TypeNo IN (12, 13) AND f.DetailCode1 = d.DetailAccCode) AS SalesTotal
FROM dbo.A_DetailAccIdent d LEFT OUTER JOIN dbo.CompanyPersonIdent c ON c.CompanyCode = d.DetailAccCode
WHERE d.DetailAccCode = @DetailCode1";
        protected override SqlParameter[] Parameters => new[] { P("@DetailCode1", DetailCode1) };
    }

    // Lines of one warehouse document.
    public class FrmRptStockDocDetails : FrmShowRows
    {
        public string DSID { get; set; }
        public string DSName { get; set; }
        public string TypeNo { get; set; }
        public string TypeName { get; set; }
        public string RDNo { get; set; }
        public int idRD { get; set; }
        public FrmRptStockDocDetails() : base("جزئیات حواله") { }
        /// <summary>
        /// The batch join matches number, year and good together and is LEFT, so lines without a
        /// matching batch still show, with a null batchDsc.
        /// </summary>
        protected override string Sql => @"SELECT g.GoodCode, gg.GoodName, g.BatchNo, g.BatchYear, b.batchDsc, CAST(g.Amount AS bigint) AS Amount, h.StrDate
FROM dbo.GoodRecDlv g INNER JOIN dbo.GoodRecDlvH h ON h.idRD = g.idRD INNER JOIN dbo.Good gg ON gg.GoodCode = g.GoodCode
LEFT OUTER JOIN dbo.G_GoodBatch b ON b.batchNo = g.BatchNo AND b.FinancYear = g.BatchYear AND b.GoodCode = g.GoodCode WHERE g.idRD = @idRD";
        protected override SqlParameter[] Parameters => new[] { P("@idRD", idRD) };
        protected override string Info => TypeName + " " + RDNo + "   مرکز: " + DSID + " " + DSName;
    }

    // The lines of an approved order against the centre's stock.
    public class FrmShowOrderStockQty : FrmShowRows
    {
        public string orderid { get; set; }
        public string FinanceYear { get; set; }
        public string InvCode { get; set; }
        public FrmShowOrderStockQty() : base("موجودی اقلام سفارش") { }
        /// <summary>
        /// Stock is summed over batches per good from I_Stock_batchOverInv for the centre at a date
        /// derived from GETDATE(). Free is Stock minus BlockAmount: 50 in stock with 30 blocked
        /// leaves 20, and a good with no stock row reads 0, 0, 0.
        /// </summary>
        protected override string Sql => @"DECLARE @BaseDate VARCHAR(10) = (SELECT dbo.SDateN(GETDATE()));
SELECT t1.GoodCode, g.GoodName, CAST(t1.Amount AS bigint) AS Amount, ISNULL(s.Stock, 0) AS Stock, ISNULL(s.BlockAmount, 0) AS BlockAmount, ISNULL(s.Stock, 0) - ISNULL(s.BlockAmount, 0) AS Free
FROM dbo.GoodRDBase t1 INNER JOIN dbo.GRDBHeader t2 ON t2.TypeNo = t1.TypeNo AND t2.FinancYear = t1.FinancYear AND t2.RDBaseNo = t1.RDBaseNo
INNER JOIN dbo.Good g ON g.GoodCode = t1.GoodCode
LEFT OUTER JOIN (SELECT GoodCode, SUM(Stock) AS Stock, SUM(BlockAmount) AS BlockAmount FROM dbo.I_Stock_batchOverInv(@FinancYear, @BaseDate, @InvCode) GROUP BY GoodCode) s ON s.GoodCode = t1.GoodCode
WHERE t2.idGRDB = @idGRDB";
        protected override SqlParameter[] Parameters => new[] { P("@FinancYear", FinanceYear), P("@InvCode", InvCode), P("@idGRDB", orderid) };
    }

    // Prizes and discounts given to an approved order.
    public class FrmShowFactPromotion : FrmShowRows
    {
        public string InidBase { get; set; }
        public string DSID { get; set; }
        public string InvCode { get; set; }
        public string DSName { get; set; }
        public string Customer { get; set; }
        public string CustomerName { get; set; }
        public string VisitorID { get; set; }
        public string VisitorName { get; set; }
        public string FactDate { get; set; }
        public FrmShowFactPromotion() : base("جوایز سفارش") { }
        /// <summary>
        /// Lines whose GoodCode matches no Good row show '--' and the fixed label. Quantities and
        /// amounts are summed per promotion and good, and ISNULL turns an all-NULL sum into 0.
        /// </summary>
        protected override string Sql => @"SELECT t1.PromotionID, ISNULL(g.GoodCode, '--') AS GoodCode, ISNULL(g.GoodName, N'تخفیف ریالی') AS GoodName, ISNULL(SUM(t1.ProQty), 0) AS ProQty, ISNULL(SUM(t1.ProAmount), 0) AS ProAmount
FROM dbo.S_SalesPromotion t1 LEFT OUTER JOIN dbo.Good g ON g.GoodCode = t1.GoodCode
WHERE t1.OrderOkID = @OrderOkID GROUP BY t1.PromotionID, g.GoodCode, g.GoodName";
        /// <summary>
        /// InidBase is the approved order's id, matched against OrderOkID.
        /// </summary>
        protected override SqlParameter[] Parameters => new[] { P("@OrderOkID", InidBase) };
        protected override string Info => "مرکز: " + DSName + "   مشتری: " + Customer + " " + CustomerName + "   ویزیتور: " + VisitorID + " " + VisitorName;
    }
}
