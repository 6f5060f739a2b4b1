/*
 * Shows one product's stock movements in one warehouse in a grid, with a running balance. Callers
 * set StockID and ProdID before showing the form, because Load runs LoadDetail with those stored
 * codes. LoadDetail lists each document line, and LoadDetailDay sums lines per date and document
 * type. Both fill the Mandeh column before binding to gridBasket, and the radio buttons switch
 * between the two views.
 */
using System;
using System.Data;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Reports.Stock
{
    /// <summary>
    /// تراکنش کالا در انبار
    /// </summary>
    public partial class FrmStockGoodTrans : System.Windows.Forms.Form
    {
        /// <summary>
        /// Warehouse and product codes that both queries filter on; only the StockID and ProdID
        /// setters assign them.
        /// </summary>
        string _stockid;
        string _prodid;

        #region Constructor
        /// <summary>
        /// تراکنش کالا در انبار
        /// </summary>
        public FrmStockGoodTrans()
        {
            InitializeComponent();
            Load += FrmStockGoodTrans_Load;
        }

        #endregion

        void FrmStockGoodTrans_Load(object sender, EventArgs e)
        {
            LoadDetail();
        }

        /// <summary>
        /// Doubles single quotes so a value can sit inside a quoted SQL string, e.g. O'Neil becomes
        /// O''Neil; null becomes an empty string.
        /// </summary>
        static string SqlLiteral(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        void LoadDetail()
        {
            // Keeps the financial year taken from the first four characters of the dbo.SDate
            // string and dates up to today's dbo.Dton value. The factor -2*RDType+3 gives +Amount
            // for RDType 1 and -Amount for RDType 2. Mandeh comes back as 0 and is filled below.
            DataTable dt = Utility.DataAdapter(@"declare   @TDate int = 16225  
	DECLARE @BaseDate VARCHAR(10)=(SELECT dbo.SDate(GETDATE()));
	set @TDate=(select dbo.Dton(@BaseDate))
	DECLARE @FinancYear CHAR(5)=SUBSTRING(@BaseDate,1,4);
SELECT  H.FinancYear, H.InvCode, G.GoodCode,gg.GoodName,h.RDType, h.strdate,t.RecDlvType,t.RecDlvTypeDsc,
	  cast(( (-2 * H.RDType +3 ) *  G.Amount) as bigint) AS Stock ,  0 Mandeh
FROM dbo.GoodRecDlv G 
	join GoodRecDlvH  H on G.idRd =  H.idRD 
	inner join GoodRDType t on t.RDType = h.RDType AND H.TypeNo = t.RecDlvType
	inner join Good gg on gg.GoodCode=g.GoodCode
WHERE H.FinancYear = @FinancYear 
      AND H.RDDate <= @TDate  and h.invcode='" + SqlLiteral(_stockid) + "' and g.GoodCode='" + SqlLiteral(_prodid) + "' order by H.RDDate, H.idRD"??"");

            if (dt.Rows.Count > 0)
            {
                var mandeh = 0;
                // Running balance in query order: Stock values 10, -4, 3 give Mandeh 10, 6, 9.
                for (var i = 0; i < dt.Rows.Count; i++)
                {
                    mandeh += int.Parse(dt.Rows[i]["Stock"].ToString());
                    dt.Rows[i]["Mandeh"] = mandeh;
                }

            }
            gridBasket.DataSource = dt;
        }

        void LoadDetailDay()
        {
            // Uses the same filters as LoadDetail, but sums lines with the same date and document
            // type into one row, ordered by their earliest date.
            DataTable dt = Utility.DataAdapter(@"declare   @TDate int = 16225  
	DECLARE @BaseDate VARCHAR(10)=(SELECT dbo.SDate(GETDATE()));
	set @TDate=(select dbo.Dton(@BaseDate))
	DECLARE @FinancYear CHAR(5)=SUBSTRING(@BaseDate,1,4);
SELECT  G.GoodCode,gg.GoodName, h.strdate,t.RecDlvType,t.RecDlvTypeDsc,
	 sum(cast(( (-2 * H.RDType +3 ) *  G.Amount) as bigint)) AS Stock ,  0 Mandeh
FROM dbo.GoodRecDlv G 
	join GoodRecDlvH  H on G.idRd =  H.idRD 
	inner join GoodRDType t on t.RDType = h.RDType AND H.TypeNo = t.RecDlvType
	inner join Good gg on gg.GoodCode=g.GoodCode
WHERE H.FinancYear = @FinancYear 
      AND H.RDDate <= @TDate  and h.invcode='" + SqlLiteral(_stockid) + "' and g.GoodCode='" + SqlLiteral(_prodid) + @"'
group by G.GoodCode,gg.GoodName, h.strdate,t.RecDlvType,t.RecDlvTypeDsc
order by min(H.RDDate), h.strdate, t.RecDlvType");

            if (dt.Rows.Count > 0)
            {
                var mandeh = 0;
                for (var i = 0; i < dt.Rows.Count; i++)
                {
                    mandeh += int.Parse(dt.Rows[i]["Stock"].ToString());
                    dt.Rows[i]["Mandeh"] = mandeh;
                }

            }
            gridBasket.DataSource = dt;
        }

        /// <summary>
        /// شماره انبار
        /// </summary>
        public string StockID { set { lblStockID.Text = value; _stockid = value; } }

        /// <summary>
        /// نام انبار
        /// </summary>
        public string StockName { set { lblStockName.Text = value; } }

        /// <summary>
        /// شماره کالا
        /// </summary>
        public string ProdID { set { lblProdID.Text = value; _prodid = value; } }

        /// <summary>
        /// نام کالا
        /// </summary>
        public string ProdName { set { lblProdName.Text = value; } }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// CheckedChanged fires when rdbDay gains the check and again when rdbDetail takes it, so
        /// each switch reloads the matching view.
        /// </summary>
        private void rdbDay_CheckedChanged(object sender, EventArgs e)
        {
            if (rdbDay.Checked)
            {
                LoadDetailDay();
            }
            else
                LoadDetail();
        }
    }
}
