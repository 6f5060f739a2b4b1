/*
 * Builds a per-good stock movement report for a chosen date range and shows it in a grid, with an
 * Excel export and a drill-down dialog. Pressing the retrieve button reads the two calendars and
 * the two selectors, builds one T-SQL batch as text, runs it through Utility.DataAdapter and binds
 * the result, sorted by good code, to the grid. The batch fills four table variables (opening and
 * closing in-transit amounts, opening and closing signed balances) and left-joins them onto a
 * per-good pivot of the movements inside the range. Double-clicking a row passes that row's good
 * code, the supplier selection and the end date to a second form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using ZenriRia.Class;

namespace ZenriRia.DistributionSystem.Reports.Stock
{
    /// <summary>
    /// Form with a filter panel docked at the top and a read-only grid filling the rest of the
    /// window; the whole layout runs right-to-left.
    /// </summary>
    public class FrmStockTransaction : Form
    {
        string _stockid;
        Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        /// <summary>
        /// Result grid. Each retrieval rebinds it to a new DataView, it shows a totals row, and its
        /// first column is frozen once the form loads.
        /// </summary>
        Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        /// <summary>
        /// Supplier selector. Its ID starts as "-1" from the designer, and that ID is also handed
        /// on to the drill-down form.
        /// </summary>
        UCSelector ucSupplier;
        /// <summary>
        /// Product selector. A real ID limits the in-range pivot to a single good code.
        /// </summary>
        UCSelector ucProd;
        private Label label3;
        private Label label4;
        private Telerik.WinControls.UI.RadButton radButton1;
        private System.Windows.Forms.Label label1;
        private Label label2;
        /// <summary>
        /// Start of the range. Its TextDate gives the lower date bound, and its first four
        /// characters give the financial year used by every part of the query.
        /// </summary>
        private IDMCalendar startdate;
        /// <summary>
        /// End of the range, which is inclusive. It is also passed to the drill-down form.
        /// </summary>
        private IDMCalendar enddate;
        private System.ComponentModel.IContainer components = null;
        public FrmStockTransaction()
        {
            InitializeComponent();
            // The Load handler is attached in code, not in InitializeComponent, so removing this
            // line also drops the frozen first column.
            Load += FrmStockGoodTrans_Load;
        }

        void FrmStockGoodTrans_Load(object sender, EventArgs e)
        {
            // Keeps the good's first column in view while the user scrolls sideways across the
            // many per-type columns the query returns.
            gridBasket.FrozenColumns = 1;
        }
        private void radButton7_Click(object sender, EventArgs e)
        {
             Close();
        }
        private void rdbDay_CheckedChanged(object sender, EventArgs e)
        {
        }
        private void gridBasket_FormattingRow(object sender, Janus.Windows.GridEX.RowLoadEventArgs e)
        {

        }

        /// <summary>
        /// Prepares a value for use inside a single-quoted T-SQL literal by doubling each single
        /// quote, so O'Brien becomes O''Brien, which SQL reads back as O'Brien. A null value
        /// becomes an empty string. The method adds no surrounding quotes, so callers must place
        /// its result between quotes themselves.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Builds one T-SQL batch, runs it in a single call and rebinds the grid. The optional
        /// filters become extra AND clauses in strsup, which is appended only to the WHERE of the
        /// in-range pivot. That pivot returns one row per good, with a Stock/Price pair for each
        /// listed TypeNo plus Stock2 and StockPrice2 totals over all types. The balance and
        /// in-transit tables are not filtered, but they are left-joined onto the pivot by good
        /// code, so only goods the pivot returns reach the grid.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Starts empty, so with no selection nothing is appended and the pivot covers every
            // good in CatCode 11.
            string strsup = "";
            // Both "-1", the designer's starting value, and an empty ID mean no supplier filter.
            if (ucSupplier.ID != "" && ucSupplier.ID !="-1")
            {
                // The supplier ID is matched against the Capacity column of GoodGroup (alias t2),
                // which the pivot reaches through the good's GId.
                strsup += " and t2.Capacity='" + SqlText(ucSupplier.ID) + "'";
            }
            if (ucProd.ID != "" && ucProd.ID != "-1")
            {
                // The leading space in each clause keeps it apart from the text it is appended to.
                strsup+=" and g.goodcode='"+SqlText(ucProd.ID)+"'";
            }
            // The first four characters of the start date set @FinancYear, so "1394/03/06" gives
            // "1394", and a range spanning two years still reads only that year. Each signed sum
            // uses (-2 * RDType + 3), which is +1 for RDType 1 and -1 for RDType 2, so 10 units
            // with RDType 2 count as -10. In-transit is (1703 + 1906) minus (1704 + 1907) per
            // good, for example 50 + 0 - (30 + 5) = 15. Opening tables use RDDate < @TDate and
            // closing ones use RDDate <= @EndDate, so the start day counts as in-range.
            DataTable dt = Utility.DataAdapter(
@"
declare @FinancYear char(5) = '" + SqlText(startdate.TextDate.Substring(0, 4)) + @"',  @TDate int = (select dbo.Dton('" + SqlText(startdate.TextDate) + @"')),  @EndDate int = (select dbo.Dton('" + SqlText(enddate.TextDate) + @"'))
-------بین راهی اول دوره
declare @inway table (goodcode varchar(20),inway bigint,InWayPrice bigint)
insert into @inway
SELECT       GI.GoodCode,  --GI.InvCode,
                SUM((ISNULL(HE.HEamount,0)+ ISNULL(HM.HMamount, 0)) -  (ISNULL(RE.REamount,0)+ ISNULL(RM.RMamount, 0))) AS InWayAmount  ,
                SUM((ISNULL(HE.HEPrice,0)  + ISNULL(HM.HMPrice, 0))- (ISNULL(RE.REPrice,0)  +  ISNULL(RM.RMPrice, 0))) AS InWayPrice   
      FROM        (SELECT GoodCode,InvCode,UnitsRatio FROM dbo.Good G WITH (NOLOCK) CROSS JOIN dbo.Inventory I WITH (NOLOCK) WHERE (CatCode =11) AND ( invclass < 100 ) ) GI 
                LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            I.invcode ,
                                            SUM(Amount) AS HEamount,
                                            SUM(Price) AS HEPrice
                                            FROM     GoodRecDlvV GV WITH (NOLOCK) INNER JOIN dbo.Inventory  I WITH (NOLOCK) ON  GV.DetailCode = I.DetailCode
                                   WHERE    (TypeNo = 1703)
                                             AND ( RDDate < @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate < @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate < @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate < @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            GV.BaseInv
                                            ) AS RM ON  GI.GoodCode = RM.GoodCode
                                             AND GI.InvCode = RM.InvCode group by GI.GoodCode
---------***************
---------بین راهی پایان دوره
declare @inwayend table (goodcode varchar(20),inway bigint,InWayPrice bigint)
insert into @inwayend
SELECT       GI.GoodCode,  --GI.InvCode,
                SUM((ISNULL(HE.HEamount,0)+ ISNULL(HM.HMamount, 0)) -  (ISNULL(RE.REamount,0)+ ISNULL(RM.RMamount, 0))) AS InWayAmount  ,
                SUM((ISNULL(HE.HEPrice,0)  + ISNULL(HM.HMPrice, 0))- (ISNULL(RE.REPrice,0)  +  ISNULL(RM.RMPrice, 0))) AS InWayPrice   
      FROM        (SELECT GoodCode,InvCode,UnitsRatio FROM dbo.Good G WITH (NOLOCK) CROSS JOIN dbo.Inventory I WITH (NOLOCK) WHERE (CatCode =11) AND ( invclass < 100 ) ) GI 
                LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            I.invcode ,
                                            SUM(Amount) AS HEamount,
                                            SUM(Price) AS HEPrice
                                            FROM     GoodRecDlvV GV WITH (NOLOCK) INNER JOIN dbo.Inventory  I WITH (NOLOCK) ON  GV.DetailCode = I.DetailCode
                                   WHERE    (TypeNo = 1703)
                                             AND ( RDDate <= @EndDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate <= @EndDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate <= @EndDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate <= @EndDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            GV.BaseInv
                                            ) AS RM ON  GI.GoodCode = RM.GoodCode
                                             AND GI.InvCode = RM.InvCode group by GI.GoodCode
---------------------------------
declare @beqstock table (goodcode varchar(20),stock bigint,price bigint)
insert into @beqstock
SELECT  G.GoodCode, 
	  SUM( (-2 * H.RDType +3 ) *  G.Amount) AS Stock 
	  , 
	  SUM( (-2 * H.RDType +3 ) *  G.Price) AS Price 
FROM dbo.GoodRecDlv G WITH (NOLOCK)
	join GoodRecDlvH  H WITH (NOLOCK)
	on G.idRd =  H.idRD

	left join G_GoodBatch B WITH (NOLOCK)
	on
	B.FinancYear	= G.BatchYear 	and
	B.BatchNo	= G.batchNo	and
	B.goodCode	= G.GoodCode
WHERE H.FinancYear = @FinancYear 
      AND H.RDDate < @TDate 
GROUP BY  G.GoodCode order by goodcode
---------------------------------**************************-------------------------------------
declare @endstock table (goodcode varchar(20),stock bigint,price bigint)
insert into @endstock
SELECT  G.GoodCode, 
	  SUM( (-2 * H.RDType +3 ) *  G.Amount) AS Stock 
	  , 
	  SUM( (-2 * H.RDType +3 ) *  G.Price) AS Price 
FROM dbo.GoodRecDlv G WITH (NOLOCK)
	join GoodRecDlvH  H WITH (NOLOCK)
	on G.idRd =  H.idRD

	left join G_GoodBatch B WITH (NOLOCK)
	on
	B.FinancYear	= G.BatchYear 	and
	B.BatchNo	= G.batchNo	and
	B.goodCode	= G.GoodCode
WHERE H.FinancYear = @FinancYear 
      AND H.RDDate <= @EndDate 
GROUP BY  G.GoodCode order by goodcode
---------------------------------**************************-------------------------------------
select t1.*,inway.inway amount,endq.stock Stock,inway.inway+endq.stock StockWithInway
--,((inway.inway)*p.Puprice) AS amountPrice
--,((inway.inway+t1.Stock)*p.Puprice) AS Price 
,(inway.InWayPrice) AS amountPrice
,(inway.InWayPrice+endq.price) AS PriceWithInway,(endq.price) AS Price
,binway.inway binway,binway.inway+beg.stock BeqStockWithInway,beg.stock BeqStock
,(binway.InWayPrice) AS binwayPrice
,(binway.InWayPrice+beg.price) AS BeqPriceWithInway,(beg.price) AS BeqPrice from (
SELECT   gg.GoodName, G.GoodCode, 
	  cast(SUM(case h.TypeNo when 1111 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1111 ,
	  SUM(case h.TypeNo when 1111 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1111 ,
	  cast(SUM(case h.TypeNo when 1207 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1207 ,
	  SUM(case h.TypeNo when 1207 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1207 ,
	  cast(SUM(case h.TypeNo when 1107 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1107 ,
	  SUM(case h.TypeNo when 1107 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1107 ,
	  cast(SUM(case h.TypeNo when 1907 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1907 ,
	  SUM(case h.TypeNo when 1907 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1907,
	  cast(SUM(case h.TypeNo when 1611 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1611 ,
	  SUM(case h.TypeNo when 1611 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1611 ,
	  cast(SUM(case h.TypeNo when 1704 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1704 ,
	  SUM(case h.TypeNo when 1704 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1704,
	  cast(SUM(case h.TypeNo when 1810 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1810 ,
	  SUM(case h.TypeNo when 1810 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1810 ,
	  cast(SUM(case h.TypeNo when 1811 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1811 ,
	  SUM(case h.TypeNo when 1811 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1811,
	  cast(SUM(case h.TypeNo when 2001 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock2001 ,
	  SUM(case h.TypeNo when 2001 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price2001 ,
	  cast(SUM(case h.TypeNo when 933 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock933 ,
	  SUM(case h.TypeNo when 933 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price933,
	  cast(SUM(case h.TypeNo when 914 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock914 ,
	  SUM(case h.TypeNo when 914 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price914,
	  cast(SUM(case h.TypeNo when 1109 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1109 ,
	  SUM(case h.TypeNo when 1109 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1109 ,
	  cast(SUM(case h.TypeNo when 1110 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1110 ,
	  SUM(case h.TypeNo when 1110 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1110 ,
	  cast(SUM(case h.TypeNo when 1118 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1118 ,
	  SUM(case h.TypeNo when 1118 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1118 ,
	  cast(SUM(case h.TypeNo when 1415 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1415 ,
	  SUM(case h.TypeNo when 1415 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1415,
	  cast(SUM(case h.TypeNo when 1504 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1504 ,
	  SUM(case h.TypeNo when 1504 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1504 ,
	  cast(SUM(case h.TypeNo when 1803 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1803 ,
	  SUM(case h.TypeNo when 1803 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1803,
	  cast(SUM(case h.TypeNo when 913 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock913 ,
	  SUM(case h.TypeNo when 913 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price913,
	  cast(SUM(case h.TypeNo when 942 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock942 ,
	  SUM(case h.TypeNo when 942 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price942,
      cast(SUM(case h.TypeNo when 946 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock946 ,
	  SUM(case h.TypeNo when 946 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price946,
	  cast(SUM(case h.TypeNo when 1703 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1703 ,
	  SUM(case h.TypeNo when 1703 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1703,
	  cast(SUM(case h.TypeNo when 1806 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1806 ,
	  SUM(case h.TypeNo when 1806 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1806,
	  cast(SUM(case h.TypeNo when 1906 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1906 ,
	  SUM(case h.TypeNo when 1906 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1906,
	  cast(SUM(case h.TypeNo when 2002 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock2002 ,
	  SUM(case h.TypeNo when 2002 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price2002,
      cast(SUM(case h.TypeNo when 943 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock943 ,
	  SUM(case h.TypeNo when 943 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price943,
      cast(SUM(case h.TypeNo when 945 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock945 ,
	  SUM(case h.TypeNo when 945 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price945,
	  cast(SUM ((-2 * H.RDType +3 ) *G.Amount ) as bigint) AS Stock2 ,
	  cast(SUM ((-2 * H.RDType +3 ) *G.Price ) as bigint) AS StockPrice2
FROM dbo.GoodRecDlv G 
	join GoodRecDlvH  H
	on G.idRd =  H.idRD	 inner join Good gg on gg.GoodCode=G.GoodCode
   
  INNER JOIN dbo.GoodGroup t2 ON gg.GId=t2.GId and gg.CatCode=11
  
WHERE H.FinancYear = @FinancYear 
      AND H.RDDate between @TDate and @EndDate " + strsup + @"
GROUP BY  gg.GoodName, G.GoodCode  )t1 
  left outer join @inwayend inway  on inway.goodcode=t1.goodcode
  left outer join @beqstock beg    on beg.goodcode=t1.GoodCode
  left outer join @inway    binway on binway.goodcode=t1.GoodCode
  left outer join @endstock endq   on endq.goodcode=t1.GoodCode
   --inner join dbo.GetLastGPrice(@TDate) p on p.GoodCode=t1.GoodCode");
            // The final SELECT has no ORDER BY, so the view sorts by GoodCode before binding.
            // Because the four tables are left-joined, a good missing from one of them gets NULL
            // there. Any sum built from that value, such as StockWithInway or BeqPriceWithInway,
            // is then NULL as well, instead of equalling the other operand.
            DataView dt2 = new DataView(dt);
            dt2.Sort = "GoodCode";
            this.gridBasket.DataSource = dt2;
        }

        /// <summary>
        /// Opens the drill-down as a modal dialog for the grid's current row, read through GetValue
        /// on its GoodCode column. The supplier ID is passed unchanged, so "-1" reaches the dialog
        /// when no supplier is chosen. Only the end date is handed over, not the start date.
        /// </summary>
        private void gridBasket_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {
            FrmStockTransactionOverInvCode f = new FrmStockTransactionOverInvCode();
            f.goodcode = gridBasket.GetValue("GoodCode").ToString();
            f.supplierid = ucSupplier.ID;
            f.enddate = enddate.TextDate;
            f.ShowDialog();
        }

        /// <summary>
        /// Exports the grid as it currently shows, through the shared Utility.showExcel helper.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridBasket, false);
        }

        /// <summary>
        /// InitializeComponent never assigns components, so it stays null and disposal falls
        /// through to base.Dispose, which disposes the form's child controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer-generated setup that also wires the button clicks and the grid's double-click
        /// and row-formatting events. Both calendars start on the same date and both selectors
        /// start with ID "-1", so a first retrieval covers a single day with no filters. The grid's
        /// column layout is loaded from the form's resources rather than built here.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmStockTransaction));
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.label2 = new System.Windows.Forms.Label();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.startdate = new IDMCalendar();
            this.enddate = new IDMCalendar();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.ucSupplier = new UCSelector();
            this.ucProd = new UCSelector();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightSkyBlue;
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.startdate);
            this.radGroupBox1.Controls.Add(this.enddate);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Controls.Add(this.ucSupplier);
            this.radGroupBox1.Controls.Add(this.ucProd);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "مشخصات ";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1117, 86);
            this.radGroupBox1.TabIndex = 3;
            this.radGroupBox1.Text = "مشخصات ";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1066, 34);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 4;
            this.label1.Text = "از تاریخ :";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(159, 28);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(148, 48);
            this.radButton1.TabIndex = 47;
            this.radButton1.Text = "خروجی اکسل";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1066, 61);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 5;
            this.label2.Text = "تا تاریخ :";
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(6, 28);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(145, 49);
            this.radButton7.TabIndex = 41;
            this.radButton7.Text = "خــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(816, 30);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(247, 20);
            this.startdate.TabIndex = 6;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(816, 57);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(247, 20);
            this.enddate.TabIndex = 7;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // btnOk
            // 
            this.btnOk.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOk.Image = ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(314, 28);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(145, 49);
            this.btnOk.TabIndex = 40;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // ucSupplier
            // 
            this.ucSupplier.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucSupplier.ID = "-1";
            this.ucSupplier.IsGroup = false;
            this.ucSupplier.Location = new System.Drawing.Point(465, 29);
            this.ucSupplier.MultiSelect = false;
            this.ucSupplier.Name = "ucSupplier";
            this.ucSupplier.ShowInfo = false;
            this.ucSupplier.ShowNavigat = false;
            this.ucSupplier.Size = new System.Drawing.Size(278, 22);
            this.ucSupplier.StrWhere = "";
            this.ucSupplier.TabIndex = 39;
            this.ucSupplier.TableName = UCSelector.TableMainName.Supplier;
            this.ucSupplier.txtIDReadOnly = false;
            this.ucSupplier.Value = "";
            // 
            // ucProd
            // 
            this.ucProd.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucProd.ID = "-1";
            this.ucProd.IsGroup = false;
            this.ucProd.Location = new System.Drawing.Point(465, 56);
            this.ucProd.MultiSelect = false;
            this.ucProd.Name = "ucProd";
            this.ucProd.ShowInfo = false;
            this.ucProd.ShowNavigat = false;
            this.ucProd.Size = new System.Drawing.Size(278, 22);
            this.ucProd.StrWhere = "";
            this.ucProd.TabIndex = 38;
            this.ucProd.TableName = UCSelector.TableMainName.Product;
            this.ucProd.txtIDReadOnly = false;
            this.ucProd.Value = "";
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(748, 34);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(65, 13);
            this.label3.TabIndex = 37;
            this.label3.Text = "تامین کننده :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(748, 61);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(29, 13);
            this.label4.TabIndex = 36;
            this.label4.Text = "کالا :";
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridBasket_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance");
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridBasket_DesignTimeLayout_Reference_0});
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(0, 86);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(1117, 367);
            this.gridBasket.TabIndex = 13;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.RowDoubleClick += new Janus.Windows.GridEX.RowActionEventHandler(this.gridBasket_RowDoubleClick);
            this.gridBasket.FormattingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridBasket_FormattingRow);
            // 
            // FrmStockTransaction
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1117, 453);
            this.ControlBox = false;
            this.Controls.Add(this.gridBasket);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmStockTransaction";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "کاردکس تعدادی و ریالی";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
