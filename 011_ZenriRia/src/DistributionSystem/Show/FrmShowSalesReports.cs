// The drill-down windows of the sales reports (not shipped): each sums the invoices (FactV) or warehouse documents it is asked for.
using System.Data.SqlClient;

namespace ZenriRia.DistributionSystem.Reports.Sales
{
    // A supplier's goods sold in a date range, per good (OverProd) or per centre (OverInvCode).
    public class FrmShowTotallSupplierDetailOverProd : FrmShowRows
    {
        public string SupplierID { get; set; }
        public string StartDate { get; set; }
        public string EndDate { get; set; }
        public string FinanceYear { get; set; }
        public string Date { get; set; }
        /// <summary>
        /// This text is spliced into the SELECT list, GROUP BY and ORDER BY, so an override must
        /// name columns the joins provide; swapping it is all that turns the query into a
        /// per-centre view.
        /// </summary>
        protected virtual string GroupBy => "f.GoodCode, g.GoodName";
        public FrmShowTotallSupplierDetailOverProd() : this("فروش تامین کننده به تفکیک کالا") { }
        protected FrmShowTotallSupplierDetailOverProd(string title) : base(title) { }
        /// <summary>
        /// Amount counts only sales quantity and RetAmount only returns, negated, while Price nets
        /// both: 10 sold and 3 returned give Amount 10 and RetAmount −3. Goods reach the supplier
        /// through GoodGroup.Capacity, and the inner joins drop lines whose good or group is
        /// missing.
        /// </summary>
        protected override string Sql => "SELECT " + GroupBy + @", CAST(SUM(CASE f.TypeNo WHEN 12 THEN f.Amount ELSE 0 END) AS bigint) AS Amount, CAST(SUM(CASE f.TypeNo WHEN 13 THEN -f.Amount ELSE 0 END) AS bigint) AS RetAmount,
SUM(CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * (f.Amount * f.Fee + f.AddPercent - f.RedPercent)) AS Price
FROM dbo.FactV f INNER JOIN dbo.Good g ON g.GoodCode = f.GoodCode INNER JOIN dbo.GoodGroup t2 ON g.GId = t2.GId LEFT OUTER JOIN dbo.Inventory i ON i.InvCode = f.InvCode
WHERE f.TypeNo IN (12, 13) AND f.FinancYear = @FinancYear AND t2.Capacity = @SupplierID AND f.StrDate BETWEEN @StartDate AND @EndDate
GROUP BY " + GroupBy + " ORDER BY " + GroupBy;
        protected override SqlParameter[] Parameters => new[] { P("@FinancYear", FinanceYear), P("@SupplierID", SupplierID), P("@StartDate", StartDate), P("@EndDate", EndDate) };
        protected override string Info => "تامین کننده: " + SupplierID + "   از " + StartDate + " تا " + EndDate;
    }

    public class FrmShowTotallSupplierDetailOverInvCode : FrmShowTotallSupplierDetailOverProd
    {
        /// <summary>
        /// Groups by centre instead; a centre with no Inventory row shows a null name.
        /// </summary>
        protected override string GroupBy => "f.InvCode, i.InvName";
        public FrmShowTotallSupplierDetailOverInvCode() : base("فروش تامین کننده به تفکیک مرکز") { }
    }

    // The orders and invoices that received a promotion.
    public class FrmShowSalesOfPromotion : FrmShowRows
    {
        public int PromotionID { get; set; }
        public FrmShowSalesOfPromotion() : base("فروش بخشنامه") { }
        /// <summary>
        /// Both joins are LEFT, so promotion rows whose OrderOkID matches no header still appear,
        /// with a null centre and customer. Sums are taken per order and invoice number.
        /// </summary>
        protected override string Sql => @"SELECT p.OrderOkID, p.FactNo, h.InvCode, h.DetailCode1, c.DetailAccDesc AS CustomerName, ISNULL(SUM(p.ProQty), 0) AS ProQty, ISNULL(SUM(p.ProAmount), 0) AS ProAmount
FROM dbo.S_SalesPromotion p LEFT OUTER JOIN dbo.GRDBHeader h ON h.idGRDB = p.OrderOkID LEFT OUTER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = h.DetailCode1
WHERE p.PromotionID = @PromotionID GROUP BY p.OrderOkID, p.FactNo, h.InvCode, h.DetailCode1, c.DetailAccDesc ORDER BY p.OrderOkID";
        protected override SqlParameter[] Parameters => new[] { P("@PromotionID", PromotionID) };
    }

    // One day's sales per centre, for the centres listed in StrInv ("-1,3,5").
    public class FrmShowSaleDailyOverInv : FrmShowRows
    {
        public string StrDate { get; set; }
        public string StrInv { get; set; }
        public FrmShowSaleDailyOverInv() : base("فروش روزانه به تفکیک مرکز") { }
        /// <summary>
        /// Wrapping the list and each code in commas makes LIKE match whole entries: "-1,3,5"
        /// becomes ",-1,3,5,", which contains ",3," but not ",13,". FactCount counts distinct sales
        /// invoices, because the CASE yields NULL for returns and COUNT skips NULLs. RetPrice stays
        /// positive.
        /// </summary>
        protected override string Sql => @"SELECT f.InvCode, i.InvName, COUNT(DISTINCT CASE f.TypeNo WHEN 12 THEN f.FactNo END) AS FactCount,
SUM(CASE f.TypeNo WHEN 12 THEN f.Amount * f.Fee + f.AddPercent - f.RedPercent ELSE 0 END) AS Price, SUM(CASE f.TypeNo WHEN 13 THEN f.Amount * f.Fee + f.AddPercent - f.RedPercent ELSE 0 END) AS RetPrice
FROM dbo.FactV f LEFT OUTER JOIN dbo.Inventory i ON i.InvCode = f.InvCode
WHERE f.TypeNo IN (12, 13) AND f.StrDate = @StrDate AND ',' + @StrInv + ',' LIKE '%,' + CAST(f.InvCode AS varchar(10)) + ',%'
GROUP BY f.InvCode, i.InvName ORDER BY f.InvCode";
        protected override SqlParameter[] Parameters => new[] { P("@StrDate", StrDate), P("@StrInv", StrInv) };
        protected override string Info => StrDate;
    }

    // A good's warehouse documents of one type in a centre and date range.
    public class FrmShowGoodDocTran : FrmShowRows
    {
        public string GoodCode { get; set; }
        public string TypeNo { get; set; }
        public string InvCode { get; set; }
        public string startdate { get; set; }
        public string enddate { get; set; }
        public FrmShowGoodDocTran() : base("اسناد انبار کالا") { }
        /// <summary>
        /// The type table is joined inner on both RDType and TypeNo, so documents with no matching
        /// type row are dropped. Rows are ordered by date, then by document number.
        /// </summary>
        protected override string Sql => @"SELECT h.RDNo, h.StrDate, t.RecDlvTypeDsc, CAST(g.Amount AS bigint) AS Amount, h.DetailCode1, d.DetailAccDesc
FROM dbo.GoodRecDlv g INNER JOIN dbo.GoodRecDlvH h ON h.idRD = g.idRD INNER JOIN dbo.GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
LEFT OUTER JOIN dbo.A_DetailAccIdent d ON d.DetailAccCode = h.DetailCode1
WHERE h.TypeNo = @TypeNo AND h.InvCode = @InvCode AND g.GoodCode = @GoodCode AND h.StrDate BETWEEN @StartDate AND @EndDate ORDER BY h.StrDate, h.RDNo";
        protected override SqlParameter[] Parameters => new[] { P("@TypeNo", TypeNo), P("@InvCode", InvCode), P("@GoodCode", GoodCode), P("@StartDate", startdate), P("@EndDate", enddate) };
        protected override string Info => "کالا: " + GoodCode + "   مرکز: " + InvCode;
    }

    // A centre's sales in a range and its stock at the end date, per good.
    public class FrmRptSalesAndStockDetails : FrmShowRows
    {
        public string InvCode { get; set; }
        public string date { get; set; }
        public string FinanceYear { get; set; }
        public string startdate { get; set; }
        public string enddate { get; set; }
        public FrmRptSalesAndStockDetails() : base("فروش و موجودی مرکز") { }
        protected override string Sql => @"SELECT g.GoodCode, g.GoodName, ISNULL(s.Amount, 0) AS SaleAmount, ISNULL(s.Price, 0) AS SalePrice, ISNULL(st.Stock, 0) AS Stock
FROM dbo.Good g
LEFT OUTER JOIN (SELECT f.GoodCode, CAST(SUM(CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * f.Amount) AS bigint) AS Amount, SUM(CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * (f.Amount * f.Fee + f.AddPercent - f.RedPercent)) AS Price
  FROM dbo.FactV f WHERE f.TypeNo IN (12, 13) AND f.InvCode = @InvCode AND f.StrDate BETWEEN @StartDate AND @EndDate GROUP BY f.GoodCode) s ON s.GoodCode = g.GoodCode
LEFT OUTER JOIN (SELECT r.GoodCode, CAST(SUM((-2 * h.RDType + 3) * r.Amount) AS bigint) AS Stock FROM dbo.GoodRecDlv r INNER JOIN dbo.GoodRecDlvH h ON h.idRD = r.idRD
  WHERE h.FinancYear = @FinancYear AND h.InvCode = @InvCode AND h.RDDate <= @Date GROUP BY r.GoodCode) st ON st.GoodCode = g.GoodCode
WHERE s.GoodCode IS NOT NULL OR st.Stock <> 0 ORDER BY g.GoodCode";
        protected override SqlParameter[] Parameters => new[] { P("@InvCode", InvCode), P("@StartDate", startdate), P("@EndDate", enddate), P("@FinancYear", FinanceYear), P("@Date", date) };
        protected override string Info => "مرکز: " + InvCode + "   از " + startdate + " تا " + enddate;
    }
}
