/*
 * Shows, for one good, the stock count and value held in each warehouse up to a given date,
 * together with the quantity still in transit to that warehouse. The caller sets goodcode, enddate
 * and optionally supplierid after constructing the form and before it is first shown. The Load
 * handler reads these values once, builds a single SQL batch from them and binds the returned
 * table to gridBasket. After that, the bottom panel's two buttons only act on what is already
 * loaded: one closes the form and the other hands the grid to Utility.showExcel.
 */
#region

using System;
using System.Windows.Forms;
using Telerik.WinControls.UI;

#endregion

namespace ZenriRia.DistributionSystem.Reports.Stock
{
    public partial class FrmStockTransactionOverInvCode : Form
    {
        /// <summary>
        /// The Load handler is attached after InitializeComponent, so gridBasket already exists
        /// when the query result is bound to it.
        /// </summary>
        public FrmStockTransactionOverInvCode()
        {
            InitializeComponent();
            // Load fires when the form is first shown, not here. This is why property values
            // assigned between construction and Show still reach the query; values changed after
            // that point are never read again.
            Load += FrmStockGoodTrans_Load;
        }

        /// <summary>
        /// Makes a value usable inside a single-quoted SQL literal by doubling each single quote.
        /// For example, ab'c becomes ab''c, which SQL Server reads back as ab'c. A null input
        /// returns null, which C# string concatenation then adds as nothing.
        /// </summary>
        private static string EscapeSql(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        private void FrmStockGoodTrans_Load(object sender, EventArgs e)
        {
            // Holds the optional extra condition for the movement query's WHERE clause. While it
            // stays empty, the report covers every goods group.
            var sup = "";
            // A supplierid of "-1" is handled the same way as a null or empty one, so none of
            // these adds the filter.
            if (!string.IsNullOrEmpty(supplierid) && supplierid != "-1")
            {
                // Starts with a space and "and" because it is appended directly after the goodcode
                // condition in the WHERE clause. It limits movements to goods whose GoodGroup row
                // (t2) has a Capacity equal to supplierid. This filter affects only the t1 totals,
                // not the in-transit batch.
                sup = " and t2.Capacity='" + EscapeSql(supplierid) + "'";
            }

            // The whole report is one batch whose text is built once, when the form loads. It
            // first fills @inway with in-transit stock per good and warehouse: receipts of type
            // 1703 plus 1906, minus those of 1704 plus 1907. Type 1907 is matched on BaseInv
            // rather than InvCode, so it is subtracted from the warehouse it left. Then it sums
            // every movement type into its own Stock/Price column pair. The factor (-2 * RDType +
            // 3) turns RDType 1 into +1 and RDType 2 into -1. For example, 10 units with RDType 1
            // and 4 units with RDType 2 give a Stock of 6. The financial year is taken from the
            // first four characters of enddate, and both parts of the batch filter on it and on
            // dates up to @TDate.
            // Every interpolated value goes through EscapeSql, so a quote in a code cannot end the
            // SQL literal early.
            gridBasket.DataSource = Utility.DataAdapter(@"declare @FinancYear char(5) = left('" + EscapeSql(enddate) + @"', 4),  @TDate int = (select dbo.Dton('" +
                                                        EscapeSql(enddate) +
                                                        @"'))


declare @inway table (goodcode varchar(20),invcode int,inway bigint)
insert into @inway
SELECT       GI.GoodCode,  GI.InvCode,
                ((ISNULL(HE.HEamount,0)+ ISNULL(HM.HMamount, 0)) -  (ISNULL(RE.REamount,0)+ ISNULL(RM.RMamount, 0))) AS InWayAmount     
      FROM        (SELECT GoodCode,InvCode,UnitsRatio FROM dbo.Good G WITH (NOLOCK) CROSS JOIN dbo.Inventory I WITH (NOLOCK) WHERE (CatCode =11) AND ( invclass < 100 ) ) GI 
                LEFT OUTER JOIN ( SELECT   FinancYear,
                                            GoodCode,
                                            I.invcode ,
                                            SUM(Amount) AS HEamount,
                                            SUM(Price) AS HEPrice
                                            FROM     GoodRecDlvV GV WITH (NOLOCK) INNER JOIN dbo.Inventory  I WITH (NOLOCK) ON  GV.DetailCode = I.DetailCode
                                   WHERE    (TypeNo = 1703)
                                             AND ( RDDate <= @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate <= @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate <= @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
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
                                             AND ( RDDate <= @TDate ) AND (CatCode=11) AND (FinancYear =@FinancYear)
                                   GROUP BY FinancYear,
                                            GoodCode,
                                            GV.BaseInv
                                            ) AS RM ON  GI.GoodCode = RM.GoodCode
                                             AND GI.InvCode = RM.InvCode

select t1.*,inway.amount
,((inway.amount)*(select Puprice from dbo.GetLastGPrice(@TDate) p where  p.GoodCode='" + EscapeSql(goodcode) +
                                                        @"')) AS amountPrice,
t1.Stock+inway.amount Stock
,((inway.amount+t1.Stock)*(select Puprice from dbo.GetLastGPrice(@TDate) p where  p.GoodCode='" + EscapeSql(goodcode) +
                                                        @"')) AS Price from (
SELECT    gg.InvName, G.InvCode  , 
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
	  cast(SUM(case h.TypeNo when 1703 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1703 ,
	  SUM(case h.TypeNo when 1703 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1703,
	  cast(SUM(case h.TypeNo when 1806 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1806 ,
	  SUM(case h.TypeNo when 1806 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1806,
	  cast(SUM(case h.TypeNo when 1906 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock1906 ,
	  SUM(case h.TypeNo when 1906 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price1906,
	  cast(SUM(case h.TypeNo when 2002 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock2002 ,

cast(SUM(case h.TypeNo when 943 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock943 ,
	  SUM(case h.TypeNo when 943 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price943,
cast(SUM(case h.TypeNo when 945 then (-2 * H.RDType +3 ) * G.Amount else 0 end) as bigint) AS Stock945 ,
	  SUM(case h.TypeNo when 945 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price945,

	  SUM(case h.TypeNo when 2002 then (-2 * H.RDType +3 ) * G.Price  else 0 end) AS Price2002,
	  cast(SUM ((-2 * H.RDType +3 ) * G.Amount) as bigint) AS Stock 
FROM dbo.GoodRecDlv G 
	join GoodRecDlvH  H
	on G.idRd =  H.idRD	 inner join Inventory gg on gg.InvCode=G.InvCode
    inner join Good g2 on g2.GoodCode=G.GoodCode  INNER JOIN dbo.GoodGroup t2 ON g2.GId=t2.GId and g2.CatCode=11
WHERE H.FinancYear = @FinancYear 
      AND H.RDDate <= @TDate and  g.GoodCode='" + EscapeSql(goodcode) + @"' " + sup + @"
GROUP BY  gg.InvName, G.InvCode   )t1 
  left outer join (select InvCode,sum(inway)amount from @inway where GoodCode='" + EscapeSql(goodcode) +
                                                        @"'  group by InvCode) inway
  on inway.InvCode=t1.InvCode");
        }

        public string goodcode { get; set; }
        public string enddate { get; set; }
        /// <summary>
        /// Compared as text against GoodGroup.Capacity. It is read only at load time, and an empty
        /// value or "-1" leaves the report unfiltered.
        /// </summary>
        public string supplierid { get; set; }

        /// <summary>
        /// The exit button in the left half of the bottom panel. The form has ControlBox set to
        /// false, so it has no title-bar close box and this button is the on-form way to dismiss
        /// it.
        /// </summary>
        private void radButton7_Click_1(object sender, EventArgs e)
        {
            // Close raises the usual closing events and disposes the form when it was shown
            // modelessly. After this, the bound grid and its data are no longer used.
            Close();
        }

        /// <summary>
        /// The Excel export button in the right half of the bottom panel. It exports whatever rows
        /// the grid currently holds and does not re-run the query.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            // Passes the grid control itself rather than the underlying table, so the export works
            // from the grid's columns and rows. The second argument is always false from this
            // form.
            Utility.showExcel(gridBasket, false);
        }
    }
}
