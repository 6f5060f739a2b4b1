/*
 * Builds a report that sets promotion prize rules beside stock, sales, in-transit and
 * prize-movement figures per good, and shows it in a grid. The search button runs one SQL batch
 * that fills table variables with per-good totals, then joins them to the promotion rules in force
 * on the end date, to goods, supplier accounts and latest prices. Supplier, product and "prize
 * goods only" choices become extra AND conditions appended after "Where 1=1". The result is bound
 * to the grid through a DataView sorted by good code; the other two buttons export the grid to
 * Excel or close the form.
 */
using System;

using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public partial class FrmRptPromotionAndSales : Form
    {
        /// <summary>
        /// All controls and their starting values come from InitializeComponent; the grid stays
        /// empty until the search button is clicked.
        /// </summary>
        public FrmRptPromotionAndSales() 
        {
            InitializeComponent();
        }

        /// <summary>
        /// Each click rebuilds the whole query from the current control values and replaces the
        /// grid's data source.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            LoadProLine();
        }

        /// <summary>
        /// Doubles every single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
        /// becomes O''Neil; null yields an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Gathers filters from the selectors and radio buttons, runs the report batch through
        /// Utility.DataAdapter and binds the returned table to gridLine.
        /// </summary>
        private void LoadProLine()
        {
            
            // The wait cursor stays on while the query runs on the UI thread.
            Cursor.Current = Cursors.WaitCursor; 

            // Every filter starts with " and" because the text is appended straight after "Where
            // 1=1" at the end of the batch.
            string stQry = "";

            // The selectors start with ID "-1", so "-1" and an empty ID both mean no supplier was
            // chosen and no filter is added.
            if (ucSupplier.ID != "" && ucSupplier.ID != "-1")
            {
                stQry += " and d.DetailAccCode='" + SqlText(this.ucSupplier.ID) + "'";
            }

            if (ucProd.ID != "" && ucProd.ID != "-1")
            {
                // Matches on the same isnull(p.GoodCode,t.goodcode) expression used to join the
                // good table, so a good found only in stock, with no promotion row, can still be
                // filtered.
                stQry += " and isnull(p.GoodCode,t.goodcode)='" + SqlText(this.ucProd.ID) + "'";
            }
            // g2 is the prize good joined from the promotion detail; without a prize it is null,
            // so isnull(...,0)<>0 keeps only rows that carry a prize. With "all goods" chosen this
            // line is skipped.
            if (rdbActive.Checked)
            {
                stQry += " and isnull(g2.GoodCode,0)<>0";
            }


            // Stock and in-transit totals are taken up to @BaseDate, today's date from dbo.SDateN,
            // within financial year @fy, the first four characters of @CurDate. Sales and prize
            // movements use the start and end dates. Stock signs each line by (-2*RDType+3), so
            // RDType 1 gives +1 and 2 gives -1. Sales count TypeNo 13 as negative: Amount 5, fee
            // 100, AddPercent 10, RedPercent 0 gives 510 for type 12 and -510 for type 13. Credit
            // days come from the highest GoodCredit Id per good whose header range holds
            // @BaseDate, and fill PrizePaymentDay when the promotion gives none.
            DataTable Dt= Utility.DataAdapter(
                @"DECLARE @CurDate VARCHAR(10)=(SELECT    dbo.SDate(GETDATE()));
DECLARE @CurDate2 VARCHAR(10)=(SELECT    dbo.dton('" + SqlText(this.enddate.TextDate) + @"'));
DECLARE @BaseDate VARCHAR(10)=(SELECT    dbo.SDateN(GETDATE()));
declare @fy char(5)=substring(@CurDate,1,4);


declare @InWay table(goodcode int,InWayAmount bigint,InWayPrice bigint)
insert into @InWay
select GoodCode,isnull(sum(InWayAmount),0)InWayAmount,isnull(sum(InWayPrice),0)InWayPrice from (
SELECT        GI.GoodCode, GI.InvCode, CAST((ISNULL(HE.HEamount, 0) + ISNULL(HM.HMamount, 0)) - (ISNULL(RE.REamount, 0) + ISNULL(RM.RMamount, 0)) AS bigint) AS InWayAmount
,  ((ISNULL(HE.HEPrice,0)  + ISNULL(HM.HMPrice, 0) )- (ISNULL(RE.REPrice,0)  +  ISNULL(RM.RMPrice, 0))) AS InWayPrice 
                                FROM            (SELECT        G.GoodCode, I.InvCode, G.UnitsRatio
                        FROM            dbo.Good AS G WITH (NOLOCK) CROSS JOIN
                                                dbo.Inventory AS I WITH (NOLOCK)
                        WHERE        (G.CatCode = 11) AND (I.invClass < 100)) AS GI LEFT OUTER JOIN
                            (SELECT        GV.FinancYear, GV.GoodCode, I.InvCode, SUM(GV.Amount) AS HEamount, SUM(GV.Price) AS HEPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK) INNER JOIN
                                                        dbo.Inventory AS I WITH (NOLOCK) ON GV.DetailCode = I.DetailCode
                            WHERE        (GV.TypeNo = 1703) AND (GV.RDDate <= @BaseDate) AND (GV.CatCode = 11) AND (GV.FinancYear = @fy )
                            GROUP BY GV.FinancYear, GV.GoodCode, I.InvCode) AS HE ON GI.GoodCode = HE.GoodCode AND GI.InvCode = HE.InvCode LEFT OUTER JOIN
                            (SELECT        FinancYear, GoodCode, InvCode, SUM(Amount) AS REamount, SUM(Price) AS REPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK)
                            WHERE        (TypeNo = 1704) AND (RDDate <= @BaseDate) AND (CatCode = 11) AND (FinancYear = @fy )
                            GROUP BY FinancYear, GoodCode, InvCode) AS RE ON GI.GoodCode = RE.GoodCode AND GI.InvCode = RE.InvCode LEFT OUTER JOIN
                            (SELECT        FinancYear, GoodCode, InvCode, SUM(Amount) AS HMamount, SUM(Price) AS HMPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK)
                            WHERE        (TypeNo = 1906) AND (RDDate <= @BaseDate) AND (CatCode = 11) AND (FinancYear = @fy )
                            GROUP BY FinancYear, GoodCode, InvCode) AS HM ON GI.GoodCode = HM.GoodCode AND GI.InvCode = HM.InvCode LEFT OUTER JOIN
                            (SELECT        FinancYear, GoodCode, BaseInv AS InvCode, SUM(Amount) AS RMamount, SUM(Price) AS RMPrice
                            FROM            dbo.GoodRecDlvV AS GV WITH (NOLOCK)
                            WHERE        (TypeNo = 1907) AND (RDDate <= @BaseDate) AND (CatCode = 11) AND (FinancYear = @fy )
                            GROUP BY FinancYear, GoodCode, BaseInv) AS RM ON GI.GoodCode = RM.GoodCode AND GI.InvCode = RM.InvCode
    WHERE        ((ISNULL(HE.HEamount, 0) + ISNULL(HM.HMamount, 0)) - (ISNULL(RE.REamount, 0) + ISNULL(RM.RMamount, 0)) > 0))w
	group by GoodCode

declare @tt table(goodcode int,stock int,stockprice bigint)
insert into @tt
SELECT G.GoodCode
         , round(sum((-2 * H.RDType + 3) * G.Amount),0) AS Stock
		  , sum((-2 * H.RDType + 3) * G.Price) AS Price
    FROM
      dbo.GoodRecDlv G WITH (NOLOCK)
      JOIN GoodRecDlvH H WITH (NOLOCK)
        ON G.idRd = H.idRD
    WHERE h.invcode<>99 and
      H.FinancYear = @fy
      AND H.RDDate <= @BaseDate 
    GROUP BY G.GoodCode

-----------------------------
declare @sale table(goodcode int,sAmount int,sPrice bigint)
insert into @sale
select f.GoodCode,
isnull(sum(case TypeNo when 13 then f.Amount*-1 else f.Amount end),0) Amount,
isnull(sum(case TypeNo when 13 then ((f.Amount*f.fee)+f.AddPercent-f.RedPercent)*-1 else ((f.Amount*f.fee)+f.AddPercent-f.RedPercent) end),0) Price
 from FactV f where TypeNo in (12,13) and f.FinancYear =@fy  and StrDate between '" + SqlText(this.startdate.TextDate) + "' and '" + SqlText(this.enddate.TextDate) + @"'
group by f.GoodCode
-----------------------------------------
declare @pro table(goodcode int,proamount bigint)
insert into @pro
SELECT G.GoodCode
         , round(sum(case h.TypeNo when 1811 then G.Amount*-1 else G.Amount end),0) AS Stock
    FROM
      dbo.GoodRecDlv G WITH (NOLOCK)
      JOIN GoodRecDlvH H WITH (NOLOCK)
        ON G.idRd = H.idRD
    WHERE
      H.FinancYear = @fy and h.TypeNo in (1806,1811)
      AND H.StrDate between '" + SqlText(this.startdate.TextDate) + "' and '" + SqlText(this.enddate.TextDate) + @"'
    GROUP BY G.GoodCode
-----------------------------
declare @credit table(goodcode int,credit int)
insert into @credit
SELECT l.goodcode, GC.gaward
      FROM        dbo.GoodCreditH GCH
                            INNER JOIN dbo.GoodCredit GC ON GCH.AId = GC.AId
                            INNER JOIN
                      (SELECT     GoodCode, MAX(Id) AS idmax
FROM         dbo.GoodCredit GC inner join dbo.GoodCreditH GCH ON GCH.AId = GC.AId 
WHERE  (@BaseDate between GCH.FromDate And GCH.ToDate ) GROUP BY GoodCode  ) L ON GC.Id = L.idmax

select d.DetailAccCode,d.DetailAccDesc,p.Amount,g.goodcode,g.GoodName,g2.GoodCode GoodCodePrize,isnull(g2.GoodName,'* * بدون جایزه * *')
+' *** '+PrizeType
GoodNamePrize, p.PrizeAmount,isnull(p.PrizePaymentDay,cr.credit)PrizePaymentDay
,isnull(p.PrizePaymentDaySupplier,0)PrizePaymentDaySupplier
,p.PrizeQty,p.PrizePercent 
,isnull(t.stock,0)stock,isnull(t.stockprice,0)stockprice,ConditionID 
,isnull(s.sAmount,0)sAmount,isnull(s.sPrice,0)sPrice
,isnull(w.InWayAmount,0)InWayAmount,isnull(w.InWayPrice,0)InWayPrice
,isnull(pp.proamount,0)proAmount,isnull(pp.proamount,0)*gp.Psprice proPrice
,gp.Pfprice,gp.Psprice,gp.Puprice  from (
select 
(CASE h.PrizeType WHEN 1 THEN N'خطی' WHEN 2 THEN N'انتخابی' WHEN 3 THEN N'انتخابی (سبد کالا)' WHEN 4 THEN N'انتخابی' ELSE '' end) PrizeType,
c.ConditionID,c.Amount,p.GoodCode,d.GoodCode GoodCodePrize, d.PrizeAmount,d.PrizePaymentDay,d.PrizePaymentDaySupplier,d.PrizeQty,d.PrizePercent 
from S_PromotionHeader ph inner join S_PromotionConditions c on ph.PromotionID=c.PromotionID
 inner join S_PromotionConditionBasket p
on c.ConditionID=p.ConditionID inner join S_PromotionPrizeHeader h on c.ConditionID=h.ConditionID   and  c.levelid=h.levelid
 inner join S_PromotionPrizeDetails d on d.PrizeID=h.PrizeID 

  where PromotionStatus=1 and isnull(c.constatus,0)=0
  and ('" + SqlText(this.enddate.TextDate) + @"' between StartDate and EndDate))p
  full outer join @tt t on t.goodcode=p.goodcode
    right outer join good g on g.goodcode=isnull(p.GoodCode,t.goodcode)
  left outer join good g2 on g2.goodcode=p.GoodCodePrize
  left outer join @credit cr on cr.goodcode=g.goodcode
   left outer join @sale s on s.goodcode=g.goodcode
    left outer join @InWay w on w.goodcode=g.goodcode
	left outer join dbo.GetLastGPrice(@BaseDate) gp on gp.GoodCode=g.goodcode
	 INNER JOIN dbo.GoodGroup t2 ON t2.GId=isnull(g.GId,g2.GId) and g.CatCode=11 
 inner join A_DetailAccIdent d on d.DetailAccCode=t2.Capacity
  left outer join @pro pp on pp.goodcode=p.GoodCodePrize
Where 1=1 "+stQry ?? ""+""
            );
            // The normal cursor comes back once the query has returned.
            Cursor.Current = Cursors.Default; 
            // The DataView lets the grid show the rows sorted without changing the returned table.
            DataView dv = new DataView(Dt);
            
            // "goodcode" names the column selected as g.goodcode; renaming it in the query would
            // break this sort.
            dv.Sort = "goodcode" ;
            // The grid's design-time layout binds its columns by name, so the SELECT aliases must
            // keep matching it.
            gridLine.DataSource = dv;           

        }

        /// <summary>
        /// Writes the grid's current contents, after any filters in its automatic filter row, to
        /// Excel through Utility.showExcel.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            Utility.showExcel(this.gridLine, false);
        }

        /// <summary>
        /// Closing the form ends the report; nothing is saved.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
