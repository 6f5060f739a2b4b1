/*
 * Shows, per inventory, how the month's Price and Pay totals compare with their goals, and drills
 * down to day-by-day figures for one inventory. btnOk_Click reads the month from txtD and the
 * financial year from txtM, runs one SQL batch and binds the result to gridEX1. Clicking an
 * InvName link reruns a narrower batch with the same two inputs plus that row's InvCode, and binds
 * the result to gridBatch. Both handlers prefix every percentage with " % ". The two LoadingRow
 * handlers strip that prefix again to color each cell by band.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public class FrmRptGoalOverInv : Form
    {
        public AxCrystal.AxCrystalReport DocReport;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme1;
        private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme2;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Label label1;
        private Label label2;
        private TextBox txtD;
        private TextBox txtM;
        /// <summary>
        /// Summary grid with one row per inventory that has a goal row. Its LoadingRow handler
        /// colors six percentage cells, and its InvName links open the daily detail.
        /// </summary>
        private GridEX gridEX1;
        private Telerik.WinControls.UI.RadCollapsiblePanel radCollapsiblePanel1;
        /// <summary>
        /// Daily detail grid inside the collapsible panel, refilled each time an InvName link in
        /// gridEX1 is clicked.
        /// </summary>
        private GridEX gridBatch;




        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public FrmRptGoalOverInv()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            // Subscribed after InitializeComponent, so txtD and txtM already exist when the Load
            // handler writes to them.
            Load += FrmRptSalesFactDetails_Load;
        }

        /// <summary>
        /// Prefills month and year so the report can run at once; both stay editable and are read
        /// again on every query.
        /// </summary>
        private void FrmRptSalesFactDetails_Load(object sender, EventArgs e)
        {
            txtD.Text = "11";
            txtM.Text = "1394";
        }

        /// <summary>
        /// Closes the form; nothing on it is editable, so there is nothing to save first.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Builds the summary table. In the batch each sales line is worth
        /// Amount*Fee-RedPercent+AddPercent, negated for typeno 13 and positive for typeno 12. Each
        /// payment item adds rowPrice for RPCode 1, subtracts it for RPCode 2 and adds 0 for any
        /// other code. Payments reach an inventory through DISTINCT GoodRecDlvV document keys, so
        /// repeated view rows for one document and InvCode match a payment item only once.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Stock per good sums Amount times -2*RDType+3, which is +1 for RDType 1 and -1 for
            // RDType 2. For example, a receipt of 10 and a delivery of 4 give 6. That stock is
            // priced with Pfprice and Psprice from GetLastGPrice(@EndDate); a good with no price
            // row adds NULL, which SUM ignores.
            Cursor.Current = Cursors.WaitCursor;
            int monthId;
            // TryParse leaves 0 when the text is not a whole number, so the query still runs, with
            // month 0, instead of failing here.
            int.TryParse(txtD.Text.Trim(), out monthId);
            int financialYear;
            // Same rule as above: non-numeric year text becomes 0.
            int.TryParse(txtM.Text.Trim(), out financialYear);
            // The batch works in stages over table variables. @Ret holds each inventory's month
            // goals, and each daily goal is the month goal divided by Mlen-4. A bigint divided by
            // an int is integer division, so 26,000,010 with a Mlen of 30 gives 1,000,000. @Sale
            // and @Pay hold per-day net totals inside StartDay to EndDay, and @stock values stock
            // at EndDate. @DayCount counts distinct FactDate values with typeno 12 or 13 from
            // StartDay up to @CurDate, turning daily goals into to-date goals.
            var dt = Utility.DataAdapter(@"
declare @MonthID int=" + monthId + @"
declare @Fy char(5)='" + financialYear + @"'
declare @Ret TABLE
    ( InvCode int , SalesGoal bigint , VosolGoal bigint,SalesGoalDaily bigint,VosolGoalDaily bigint)
	declare @Sale TABLE
    ( InvCode int , FDate int,Price bigint)
	declare @Pay TABLE
    ( InvCode int , FDate int, Pay bigint)
declare @CurDate int= (SELECT dbo.SDateN(getdate()));

declare @StartDate int,@EndDate int,@MLen int;
select @StartDate=StartDay,@EndDate=EndDay,@MLen=Mlen from A_MonthLimit where [Month]=@MonthID and FinancYear=@Fy
declare @DayCount int;
select @DayCount=count(distinct FactDate) from fact where (FactDate between @StartDate and @CurDate)  and typeno in (12,13) and financyear=@Fy

insert into @Ret
select GoodCode,cast(amount as bigint),cast(ItemDesc1 as bigint) ,round(cast(amount as bigint)/(@MLen-4),0),round(cast(ItemDesc1 as bigint)/(@MLen-4),0)
from goodrdbase where typeno=112 and FinancYear=@Fy and RDBaseNo=@MonthID

insert into @Sale
select InvCode,FactDate,
sum(case typeno when 13 then (Amount*Fee-RedPercent+AddPercent)*-1 else (Amount*Fee-RedPercent+AddPercent) end) Price
 from FactV where (FactDate between @StartDate and @EndDate) and (TypeNo in (12,13))
 group by InvCode,FactDate

 insert into @Pay
 select InvCode,ReceiveDate,sum(case r.RPCode when 1 then rowPrice when 2 then rowPrice*-1 else 0 end)rowPrice
FROM            RecPay AS R INNER JOIN  RecPayItem AS RI ON RI.idRP = R.idRP inner join
(select distinct f.FactNo,f.FactType,f.FactYear,f.InvCode from dbo.GoodRecDlvV f)f
 on f.FactNo=ri.BaseNo and f.FactYear=ri.BaseYear and f.FactType=ri.BaseTypeNo
			    where BaseTypeno=12  AND  (r.DevID BETWEEN 1 AND 6) and 
				ReceiveDate between @StartDate and @EndDate group by InvCode,ReceiveDate

declare @stock table (invcode int,StockBPrice bigint,StockSPrice bigint)
insert into @stock
select aa.InvCode,sum(aa.Stock*p.Pfprice)StockBPrice ,sum(aa.Stock*p.Psprice)StockSPrice from (
SELECT   g.InvCode,g.GoodCode,
	 round(SUM( (-2 * H.RDType +3 ) *  G.Amount),0) AS Stock 
FROM dbo.GoodRecDlv G WITH (NOLOCK)
	join GoodRecDlvH  H WITH (NOLOCK)
	on G.idRd =  H.idRD
WHERE H.FinancYear = @fy 
      AND H.RDDate <= @EndDate GROUP BY   g.GoodCode,g.InvCode ) aa 
	     LEFT OUTER JOIN dbo.GetLastGPrice(@EndDate) p on aa.GoodCode=p.GoodCode
		 group by aa.InvCode

select g.InvCode,v.InvName,
isnull(t.CurPrice,0)CurPrice,isnull(t.CurPay,0)CurPay,g.SalesGoalDaily ,g.VosolGoalDaily
,
cast(isnull((nullif(isnull(t.CurPrice,0),0)*100)/nullif(g.SalesGoalDaily,0),0) as char(4)) PerCurSale,
cast(isnull((nullif(isnull(t.CurPay,0),0)*100)/nullif(g.VosolGoalDaily,0),0) as char(4)) PerCurPay,
g.SalesGoalDaily*@DayCount SalesGoalU,g.VosolGoalDaily*@DayCount VosolGoalU
,isnull(t.Price,0)Price,isnull(t.Pay,0)Pay,
cast(isnull((nullif(isnull(t.Price,0),0)*100)/nullif((g.SalesGoalDaily*@DayCount),0),0) as char(4)) PerUSale,
cast(isnull((nullif(isnull(t.Pay,0),0)*100)/nullif((g.VosolGoalDaily*@DayCount),0),0) as char(4)) PerUPay,
g.SalesGoal,g.VosolGoal
,cast(isnull((nullif(isnull(t.Price,0),0)*100)/nullif(g.SalesGoal,0),0) as char(4)) PerAllSale,
cast(isnull((nullif(isnull(t.Pay,0),0)*100)/nullif(g.VosolGoal,0),0) as char(4)) PerAllPay
,isnull(ss.StockBPrice,0)StockBPrice,isnull(ss.StockSPrice,0)StockSPrice
 from @Ret g left outer join 
(select InvCode,sum(case when FDate=@CurDate  then isnull(Price,0) else 0 end) CurPrice
,sum(case when FDate=@CurDate  then isnull(Pay,0) else 0 end)CurPay,
sum(Price) Price,sum(Pay) Pay from (
 select InvCode  , FDate ,Price,0 Pay from @Sale  
 union all
 select InvCode  , FDate ,0, Pay from @Pay) aa  group by InvCode) t
 on g.InvCode=t.InvCode
 left outer join @stock ss on ss.invcode=g.InvCode
 inner join Inventory v on v.InvCode=g.InvCode");
            // Each Per* value arrives as whole-number text: the amount times 100 over the goal, in
            // integer arithmetic. NULLIF turns a zero amount or a zero goal into NULL and ISNULL
            // turns that into 0, so a zero goal shows 0 instead of raising an error. For example,
            // 750,000 against a daily goal of 1,000,000 gives 75. The " % " prefix added here is
            // removed again by gridEX1_LoadingRow before it parses the number.
            for (int i = 0; i < dt.Rows.Count; i++)
            {
                dt.Rows[i]["PerCurSale"] = " % " + dt.Rows[i]["PerCurSale"];
                dt.Rows[i]["PerCurPay"] = " % " + dt.Rows[i]["PerCurPay"];
                dt.Rows[i]["PerUSale"] = " % " + dt.Rows[i]["PerUSale"];
                dt.Rows[i]["PerUPay"] = " % " + dt.Rows[i]["PerUPay"];
                dt.Rows[i]["PerAllSale"] = " % " + dt.Rows[i]["PerAllSale"];
                dt.Rows[i]["PerAllPay"] = " % " + dt.Rows[i]["PerAllPay"];
            }
            // Rows come from @Ret left-joined to the totals and stock, then inner-joined to
            // Inventory. An inventory with a goal but no activity still appears with zeros; one
            // with sales but no goal row, or with no Inventory row, is absent. CurPrice and CurPay
            // sum only rows dated exactly @CurDate, while Price and Pay sum the whole month range.
            gridEX1.DataSource = dt;
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Exports gridEX1 itself, so the output reflects whatever the last query left in it.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridEX1, false);
        }

        /// <summary>
        /// Colors percentage cells of each data row by band: 100 or more is LightGreen, 50 up to
        /// 100 is LightBlue, above 0 and below 50 is Yellow, and 0 or below is LightPink. The four
        /// tests cover every number exactly once, so each non-null cell gets one style. Only Record
        /// rows are handled, so the total row keeps its default look.
        /// </summary>
        private void gridEX1_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                // The null check guards ToString. The same four-band block repeats for PerCurPay,
                // PerUSale, PerUPay, PerAllSale and PerAllPay, so a threshold change must be made
                // in every copy and in gridBatch_LoadingRow.
                if (e.Row.Cells["PerCurSale"].Value != null)
                {
                    // The cell holds text such as " % 75"; removing "%" and trimming leaves "75",
                    // which float.Parse reads and which falls in the LightBlue band.
                    if (
                        float.Parse(e.Row.Cells["PerCurSale"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerCurSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerCurSale"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerCurSale"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerCurSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerCurSale"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerCurSale"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerCurSale"].FormatStyle = style;
                    }
                    // Zero or below also covers negative values, which occur when typeno 13 lines
                    // or RPCode 2 items outweigh the positive ones.
                    if (
                       float.Parse(e.Row.Cells["PerCurSale"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerCurSale"].FormatStyle = style;
                    }
                }

                // PerCurPay compares the Pay total dated @CurDate with the daily payment goal.
                if (e.Row.Cells["PerCurPay"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerCurPay"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerCurPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerCurPay"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerCurPay"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerCurPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerCurPay"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerCurPay"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerCurPay"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerCurPay"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerCurPay"].FormatStyle = style;
                    }
                }

                // PerUSale compares the month's Price total with the daily goal times @DayCount.
                // With a daily goal of 1,000,000, 8 counted days and 6,000,000 of sales it shows
                // 75; with no counted days the zero denominator gives 0.
                if (e.Row.Cells["PerUSale"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerUSale"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerUSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerUSale"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerUSale"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerUSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerUSale"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerUSale"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerUSale"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerUSale"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerUSale"].FormatStyle = style;
                    }
                }

                // PerUPay applies the same to-date scaling to the Pay total and the daily payment
                // goal.
                if (e.Row.Cells["PerUPay"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerUPay"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerUPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerUPay"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerUPay"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerUPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerUPay"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerUPay"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerUPay"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerUPay"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerUPay"].FormatStyle = style;
                    }
                }

                // PerAllSale compares the Price total with the whole-month sales goal, without any
                // day scaling.
                if (e.Row.Cells["PerAllSale"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerAllSale"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerAllSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerAllSale"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerAllSale"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerAllSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerAllSale"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerAllSale"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerAllSale"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerAllSale"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerAllSale"].FormatStyle = style;
                    }
                }

                // PerAllPay compares the Pay total with the whole-month payment goal.
                if (e.Row.Cells["PerAllPay"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerAllPay"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerAllPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerAllPay"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerAllPay"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerAllPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerAllPay"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerAllPay"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerAllPay"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerAllPay"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerAllPay"].FormatStyle = style;
                    }
                }
            }
        }

        /// <summary>
        /// Runs the day-by-day detail for the inventory on the clicked row. A null column returns
        /// at once, and clicks on any column other than InvName do nothing.
        /// </summary>
        private void gridEX1_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column == null)
                return;
            if (e.Column.DataMember == "InvName")
            {
                Cursor.Current = Cursors.WaitCursor;
                int monthId;
                int.TryParse(txtD.Text.Trim(), out monthId);
                int financialYear;
                int.TryParse(txtM.Text.Trim(), out financialYear);
                int invCode;
                // GetValue reads InvCode from gridEX1's current row. Convert.ToString turns a null
                // value into an empty string, which TryParse maps to 0.
                int.TryParse(Convert.ToString(gridEX1.GetValue("InvCode")), out invCode);
                // Uses the same month limits, goal division and sign rules as the summary,
                // narrowed to @InvCode, with no stock stage. Here Price and Pay are keyed by the
                // text dates StrDate and StrReceiveDate and grouped per day. Each output row is
                // one day, and PerSale is that day's Price times 100 over the daily goal, so
                // 500,000 against 1,000,000 shows 50. A goal with no activity yields one row with
                // a null FDate; no goal row yields no rows.
                var dt = Utility.DataAdapter(@"
declare @MonthID int=" + monthId + @"
declare @Fy int=" + financialYear + @"
declare @InvCode int=" + invCode + @"
declare @Ret TABLE
    ( InvCode int , SalesGoal bigint , VosolGoal bigint,SalesGoalDaily bigint,VosolGoalDaily bigint)
	declare @Sale TABLE
    ( InvCode int , FDate nchar(10),Price bigint)
	declare @Pay TABLE
    ( InvCode int , FDate nchar(10), Pay bigint)
declare @CurDate int= (SELECT dbo.SDateN(getdate()));

declare @StartDate int,@EndDate int,@MLen int;
select @StartDate=StartDay,@EndDate=EndDay,@MLen=Mlen from A_MonthLimit where [Month]=@MonthID and FinancYear=@Fy
declare @DayCount int;
select @DayCount=count(distinct FactDate) from fact where (FactDate between @StartDate and @CurDate)  and typeno in (12,13) and financyear=@Fy

insert into @Ret
select GoodCode,cast(amount as bigint),cast(ItemDesc1 as bigint) ,round(cast(amount as bigint)/(@MLen-4),0),round(cast(ItemDesc1 as bigint)/(@MLen-4),0)
from goodrdbase where typeno=112 and FinancYear=@Fy and RDBaseNo=@MonthID and GoodCode=@InvCode

insert into @Sale
select InvCode,StrDate FactDate,
sum(case typeno when 13 then (Amount*Fee-RedPercent+AddPercent)*-1 else (Amount*Fee-RedPercent+AddPercent) end) Price
 from FactV where (FactDate between @StartDate and @EndDate) and (TypeNo in (12,13)) and InvCode=@InvCode
 group by InvCode,StrDate

 insert into @Pay
 select InvCode,StrReceiveDate ReceiveDate,sum(case r.RPCode when 1 then rowPrice when 2 then rowPrice*-1 else 0 end)rowPrice
FROM            RecPay AS R INNER JOIN  RecPayItem AS RI ON RI.idRP = R.idRP inner join
(select distinct f.FactNo,f.FactType,f.FactYear,f.InvCode from dbo.GoodRecDlvV f)f
 on f.FactNo=ri.BaseNo and f.FactYear =ri.BaseYear and f.FactType=ri.BaseTypeNo
			    where BaseTypeno=12  AND  (r.DevID BETWEEN 1 AND 6) and 
				ReceiveDate between @StartDate and @EndDate and InvCode=@InvCode group by InvCode,StrReceiveDate

select g.InvCode,v.InvName,t.FDate
,cast(isnull(isnull(nullif(isnull(t.CurPrice,0)*100,0),0)/nullif(g.SalesGoalDaily,0),0) as char(4)) PerSale,
cast(isnull(isnull(nullif(isnull(t.CurPay,0),0)*100,0)/nullif(g.VosolGoalDaily,0),0) as char(4)) PerPay
,isnull(t.Price,0)Price,isnull(t.Pay,0)Pay
 from @Ret g left outer join 
(select InvCode,FDate,sum(isnull(Price,0)) CurPrice
,sum(isnull(Pay,0))CurPay,
sum(Price) Price,sum(Pay) Pay from (
 select InvCode  , FDate ,Price,0 Pay from @Sale  
 union all
 select InvCode  , FDate ,0, Pay from @Pay) aa  group by InvCode,FDate) t
 on g.InvCode=t.InvCode
 inner join Inventory v on v.InvCode=g.InvCode");
                // Adds the same " % " prefix as the summary; gridBatch_LoadingRow strips it again
                // before parsing.
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    dt.Rows[i]["PerSale"] = " % " + dt.Rows[i]["PerSale"];
                    dt.Rows[i]["PerPay"] =  " % " + dt.Rows[i]["PerPay"];
                }
                // Replaces the previous detail, so gridBatch shows one inventory's days at a time.
                gridBatch.DataSource = dt;
                Cursor.Current = Cursors.Default;
            }
        }

        /// <summary>
        /// Applies the same four color bands as gridEX1_LoadingRow to gridBatch's two daily
        /// percentage columns. Keep the thresholds in step with that handler.
        /// </summary>
        private void gridBatch_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                // PerSale is one day's Price total against the daily sales goal.
                if (e.Row.Cells["PerSale"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerSale"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerSale"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerSale"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerSale"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerSale"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerSale"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerSale"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerSale"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerSale"].FormatStyle = style;
                    }
                }

                // PerPay is one day's Pay total against the daily payment goal.
                if (e.Row.Cells["PerPay"].Value != null)
                {
                    if (
                        float.Parse(e.Row.Cells["PerPay"].Value.ToString().Replace("%", "").Trim()) >= 100)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.Cells["PerPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerPay"].Value.ToString().Replace("%", "").Trim()) < 100 &&
                        float.Parse(e.Row.Cells["PerPay"].Value.ToString().Replace("%", "").Trim()) >= 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightBlue;
                        e.Row.Cells["PerPay"].FormatStyle = style;
                    }
                    if (
                        float.Parse(e.Row.Cells["PerPay"].Value.ToString().Replace("%", "").Trim()) > 0 &&
                        float.Parse(e.Row.Cells["PerPay"].Value.ToString().Replace("%", "").Trim()) < 50
                        )
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.Yellow;
                        e.Row.Cells["PerPay"].FormatStyle = style;
                    }
                    if (
                       float.Parse(e.Row.Cells["PerPay"].Value.ToString().Replace("%", "").Trim()) <= 0)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.Cells["PerPay"].FormatStyle = style;
                    }
                }
            }
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Releases only the designer's components container here. The child controls sit in
            // Controls and are disposed by base.Dispose.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptGoalOverInv));
            Janus.Windows.GridEX.GridEXLayout gridEX1_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridBatch_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtD = new System.Windows.Forms.TextBox();
            this.txtM = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.gridEX1 = new Janus.Windows.GridEX.GridEX();
            this.radCollapsiblePanel1 = new Telerik.WinControls.UI.RadCollapsiblePanel();
            this.gridBatch = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radCollapsiblePanel1)).BeginInit();
            this.radCollapsiblePanel1.PanelContainer.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).BeginInit();
            this.SuspendLayout();
            // 
            // DocReport
            // 
            this.DocReport.Enabled = true;
            this.DocReport.Location = new System.Drawing.Point(241, 145);
            this.DocReport.Name = "DocReport";
            this.DocReport.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("DocReport.OcxState")));
            this.DocReport.Size = new System.Drawing.Size(28, 28);
            this.DocReport.TabIndex = 20;
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.txtD);
            this.radGroupBox1.Controls.Add(this.txtM);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.DocReport);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1240, 61);
            this.radGroupBox1.TabIndex = 18;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1028, 32);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(28, 13);
            this.label2.TabIndex = 50;
            this.label2.Text = "ماه :";
            // 
            // txtD
            // 
            this.txtD.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtD.Location = new System.Drawing.Point(904, 28);
            this.txtD.Name = "txtD";
            this.txtD.Size = new System.Drawing.Size(118, 21);
            this.txtD.TabIndex = 49;
            // 
            // txtM
            // 
            this.txtM.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtM.Location = new System.Drawing.Point(1069, 28);
            this.txtM.Name = "txtM";
            this.txtM.Size = new System.Drawing.Size(118, 21);
            this.txtM.TabIndex = 48;
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1192, 32);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(35, 13);
            this.label1.TabIndex = 47;
            this.label1.Text = "سال :";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(600, 21);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(143, 35);
            this.radButton1.TabIndex = 45;
            this.radButton1.Text = "خروجی اکسل";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(448, 21);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(143, 35);
            this.radButton7.TabIndex = 35;
            this.radButton7.Text = "خــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOk.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(753, 21);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(143, 35);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // gridEX1
            // 
            this.gridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridEX1.AlternatingColors = true;
            this.gridEX1.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.InactiveBorder;
            this.gridEX1.BlendColor = System.Drawing.SystemColors.HotTrack;
            gridEX1_DesignTimeLayout.LayoutString = resources.GetString("gridEX1_DesignTimeLayout.LayoutString");
            this.gridEX1.DesignTimeLayout = gridEX1_DesignTimeLayout;
            this.gridEX1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX1.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.gridEX1.GroupByBoxVisible = false;
            this.gridEX1.Location = new System.Drawing.Point(318, 61);
            this.gridEX1.Name = "gridEX1";
            this.gridEX1.Size = new System.Drawing.Size(922, 600);
            this.gridEX1.TabIndex = 19;
            this.gridEX1.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX1.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridEX1_LoadingRow);
            this.gridEX1.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridEX1_LinkClicked);
            // 
            // radCollapsiblePanel1
            // 
            this.radCollapsiblePanel1.Dock = System.Windows.Forms.DockStyle.Left;
            this.radCollapsiblePanel1.ExpandDirection = Telerik.WinControls.UI.RadDirection.Left;
            this.radCollapsiblePanel1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radCollapsiblePanel1.HeaderText = "اهداف روز به روز";
            this.radCollapsiblePanel1.Location = new System.Drawing.Point(0, 61);
            this.radCollapsiblePanel1.Name = "radCollapsiblePanel1";
            this.radCollapsiblePanel1.OwnerBoundsCache = new System.Drawing.Rectangle(0, 0, 150, 183);
            // 
            // radCollapsiblePanel1.PanelContainer
            // 
            this.radCollapsiblePanel1.PanelContainer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.radCollapsiblePanel1.PanelContainer.Controls.Add(this.gridBatch);
            this.radCollapsiblePanel1.PanelContainer.Size = new System.Drawing.Size(284, 598);
            this.radCollapsiblePanel1.Size = new System.Drawing.Size(318, 600);
            this.radCollapsiblePanel1.TabIndex = 20;
            this.radCollapsiblePanel1.ThemeName = "Breeze";
            this.radCollapsiblePanel1.VerticalHeaderAlignment = Telerik.WinControls.UI.RadVerticalAlignment.Top;
            // 
            // gridBatch
            // 
            this.gridBatch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBatch.AlternatingColors = true;
            this.gridBatch.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            this.gridBatch.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.False;
            gridBatch_DesignTimeLayout.LayoutString = resources.GetString("gridBatch_DesignTimeLayout.LayoutString");
            this.gridBatch.DesignTimeLayout = gridBatch_DesignTimeLayout;
            this.gridBatch.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBatch.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridBatch.GroupByBoxVisible = false;
            this.gridBatch.Location = new System.Drawing.Point(0, 0);
            this.gridBatch.Name = "gridBatch";
            this.gridBatch.Size = new System.Drawing.Size(280, 594);
            this.gridBatch.TabIndex = 15;
            this.gridBatch.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridBatch_LoadingRow);
            // 
            // FrmRptGoalOverInv
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1240, 661);
            this.Controls.Add(this.gridEX1);
            this.Controls.Add(this.radCollapsiblePanel1);
            this.Controls.Add(this.radGroupBox1);
            this.Name = "FrmRptGoalOverInv";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "گزارش اهداف مراکز";
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).EndInit();
            this.radCollapsiblePanel1.PanelContainer.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radCollapsiblePanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
