/*
 * Shows sales per inventory over a date range and lets the user drill into one inventory.
 * btnOk_Click builds one SQL batch from the two calendar controls' TextDate strings and binds its
 * rows, one per InvCode, to gridInv. gridInv_LoadingRow then colours the percentage cells by band.
 * Double-clicking a gridInv row passes that row's InvCode to four loaders, which rerun FactV
 * queries with the same date controls and fill the grids on the second page. Queries are assembled
 * as text, with dates passed through SqlText and the InvCode through SqlNumber, and
 * Utility.DataAdapter turns each one into a DataTable.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using ZenriRia;
using JMPUB;
using Telerik.WinControls.Themes;
using Telerik.WinControls.UI;
using Janus.Windows.GridEX;


namespace ZenriRia.DistributionSystem.Reports.Sales
{
    public class FrmRptSalesOverInv : Form
    {
        /// <summary>
        /// Per-DetailCode1 breakdown for the double-clicked inventory, filled by LoadCustomer and
        /// cleared before each drill-down.
        /// </summary>
        private GridEX gridCustomer;
        /// <summary>
        /// Per-good breakdown filled by LoadProduct; like gridCustomer, it is cleared at the start
        /// of each drill-down.
        /// </summary>
        private GridEX gridEX2;
        private RadPageViewPage radPageViewPage3;
        /// <summary>
        /// Lists the documents of one inventory; LoadFact fills it.
        /// </summary>
        private GridEX gridFact;
        private Label label1;
        private Label label2;
        private RadPageViewPage radPageViewPage5;
        private RadButton radButton1;
        private RadButton radButton7;
        private RadButton btnOk;
        /// <summary>
        /// Its TextDate is read afresh by btnOk_Click and by each drill-down loader, so changing it
        /// after a search changes what the detail grids show on the next double-click.
        /// </summary>
        private JALNETIXCalendar startdate;
        /// <summary>
        /// Inner page view whose four pages host gridFact, gridEX2, gridCustomer and gridVisitor;
        /// radButton1_Click reads its selected page to pick the export grid.
        /// </summary>
        private RadPageView radPageView2;
        private RadPageViewPage radPageViewPage4;
        private RadPageViewPage radPageViewPage6;
        private RadPageViewPage radPageViewPage2;
        /// <summary>
        /// Summary grid, one row per InvCode; it supplies the InvCode for the drill-down and is the
        /// only grid that gets band colouring.
        /// </summary>
        private GridEX gridInv;
        private JALNETIXCalendar enddate;
        /// <summary>
        /// Outer page view holding the summary page and the drill-down page; btnOk_Click and the
        /// double-click handler switch between them through SelectedPage.
        /// </summary>
        private RadPageView radPageView1;
        private RadPageViewPage radPageViewPage1;
        private RadGroupBox radGroupBox1;
        private Office2010BlueTheme office2010BlueTheme2;
        private BreezeTheme breezeTheme1;
        private Office2010BlueTheme office2010BlueTheme1;
        public AxCrystal.AxCrystalReport DocReport;
        /// <summary>
        /// Per-DetailCode2 breakdown filled by LoadVisitor.
        /// </summary>
        private GridEX gridVisitor;
        private ContextMenuStrip contextMenuStrip1;
        private ToolStripMenuItem تغییرفونتToolStripMenuItem;
        /// <summary>
        /// Designer container that Dispose releases along with the components it owns.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Builds the controls, then hooks Load in code, while the grid and button events are wired
        /// inside InitializeComponent.
        /// </summary>
        public FrmRptSalesOverInv()
        {
            InitializeComponent();
            Load += FrmRptSalesOverInv_Load;
        }

        /// <summary>
        /// Freezes leading columns of gridInv so they stay visible when the grid scrolls sideways;
        /// each assignment replaces the previous one, leaving five columns frozen.
        /// </summary>
        private void FrmRptSalesOverInv_Load(object sender, EventArgs e)
        {
            gridInv.FrozenColumns = 1;
            gridInv.FrozenColumns = 2;
            gridInv.FrozenColumns = 3;
            gridInv.FrozenColumns = 4;
            gridInv.FrozenColumns = 5;
        }

        private void gridVisitor_RowDoubleClick(object sender, RowActionEventArgs e)
        {

        }

        private void gridVisitor_LinkClicked(object sender, ColumnActionEventArgs e)
        {

        }
        /// <summary>
        /// Builds and runs the summary batch: grand totals go into variables first, then one row
        /// per InvCode carries that inventory's sums and its shares of those totals, and only the
        /// last select returns rows. VPrice sums RecPayItem.rowPrice, positive for RPCode 1,
        /// negative for 2 and 0 otherwise, over items whose base document matches a distinct
        /// GoodRecDlvV row of type 12 and whose StrReceiveDate is in range. The distinct keeps
        /// duplicate view rows from multiplying the sum, and the left join plus isnull gives 0 to
        /// inventories without such items.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            Cursor.Current = Cursors.WaitCursor;
            // Lines starting with -- are inert SQL, including the one that embeds Pub1.MyUserCode,
            // and each ends at the \r\n appended in C#; dropping one would comment out the clause
            // after it. A line's value is Amount*fee+AddPercent-RedPercent, negated for TypeNo 13:
            // Amount 3, fee 100, AddPercent 9 and RedPercent 5 give 304, or -304. Shares divide by
            // nullif(total,0) inside isnull, so a zero total gives 0, and Price 250 of @Sales 1000
            // gives SalePer 25.00. Count shares use integer division, so 3 of 7 documents gives
            // 42. Z is VPrice as a percent of Price+RetPrice, so 450 of 600 gives 75.00.
            DataTable dt = Utility.DataAdapter("\r\n" +
"--declare  @inv table(invcode int)\r\n" +
"--insert into @inv \r\n" +
"--SELECT distinct I_UserTypeInvAllow.InvCode\r\n" +
"--FROM            Z_UserSys INNER JOIN\r\n" +
"--                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\n" +
"--WHERE(Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + ")  AND (I_UserTypeInvAllow.AllowFlag = 1)\r\n" +
"\r\n" +
"declare @Sales decimal=0;declare @Ret decimal=0;declare @Sum decimal=0;declare @SumV decimal=0;\r\n" +
"declare @SalesCount bigint=0;declare @RetCount bigint=0;\r\n" +
"select \r\n" +
"@SalesCount=isnull(count(distinct case TypeNo  when 12 then  FactNo end) ,0) ,\r\n" +
"@RetCount=isnull(count(distinct case TypeNo  when 13 then  FactNo end) ,0),\r\n" +
"@Sales=isnull(sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) ,0) ,\r\n" +
"@Ret=isnull(sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) ,0),\r\n" +
"@Sum=isnull(sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) ,0)\r\n" +
" from FactV f  where TypeNo in (12,13) \r\n" +
"--and (f.invcode in (select invcode from @inv )) \r\n" +
"and f.StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "'\r\n" +
"select @SumV=isnull((select sum(case r.RPCode when 1 then rowPrice when 2 then rowPrice*-1 else 0 end)rowPrice\r\n" +
"FROM            RecPay AS R INNER JOIN\r\n" +
"                         RecPayItem AS RI ON RI.idRP = R.idRP\r\n" +
"        inner join (select distinct f.FactNo,f.FactType,f.FactYear,f.InvCode from dbo.GoodRecDlvV f \r\n--where f.invcode in (select invcode from @inv )\r\n)f on f.FactNo=ri.BaseNo and f.FactYear =ri.BaseYear and f.FactType=ri.BaseTypeNo\r\n" +
"\t\t\t\t\t\t where BaseTypeno=12  and  StrReceiveDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "'),0)\r\n" +
"select tt.InvCode,g.InvName,CountFact,CountFactRet,Amount,Price,RetAmount,RetPrice\r\n" +
",(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice,\r\n" +
"isnull(CountFact*100/nullif(@SalesCount,0),0) SCountPer,isnull(CountFactRet*100/nullif(@RetCount,0),0) RetCountPer,\r\n" +
"isnull(round(Price*100/nullif(@Sales,0),2),0) SalePer,isnull(round(RetPrice*100/nullif(@Ret,0),2),0) RetPer\r\n" +
",isnull(round((Price+RetPrice)*100/nullif(@Sum,0),2),0) SumPer\r\n" +
",isnull(vv.rowPrice,0)VPrice,isnull(round(vv.rowPrice*100/@SumV,2),0) VPricePer\r\n" +
",isnull(round((isnull(vv.rowPrice,0)*100)/nullif((Price+RetPrice),0),2),0) Z\r\n" +
" from \r\n" +
"(select f.InvCode,\r\n" +
"count(distinct case TypeNo  when 12 then  FactNo end) CountFact,\r\n" +
"count(distinct case TypeNo  when 13 then  FactNo end) CountFactRet,\r\n" +
"sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\n" +
"sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\n" +
"sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\n" +
"sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n" +
" from FactV f  where TypeNo in (12,13)  --and (f.invcode in (select invcode from @inv )) \r\n" +
"and f.StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "'\r\n" +
" group by f.InvCode) tt inner join Inventory g on g.InvCode=tt.InvCode\r\n" +
"left outer join \r\n" +
" (select InvCode,sum(case r.RPCode when 1 then rowPrice when 2 then rowPrice*-1 else 0 end)rowPrice\r\n" +
"FROM            RecPay AS R INNER JOIN\r\n" +
"                         RecPayItem AS RI ON RI.idRP = R.idRP\r\n" +
"        inner join (select distinct f.FactNo,f.FactType,f.FactYear,f.InvCode from dbo.GoodRecDlvV f \r\n--where f.invcode in (select invcode from @inv )\r\n)f on f.FactNo=ri.BaseNo and f.FactYear =ri.BaseYear and f.FactType=ri.BaseTypeNo\r\n" +
"\t\t\t\t\t\t where BaseTypeno=12   and  StrReceiveDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "'\r\n" +
"\t\t\t\t\t\t group by InvCode) vv on vv.InvCode=tt.InvCode");

            // The SQL has no order by, so the view sorts the rows by InvCode in memory.
            DataView dataView = new DataView(dt);
            dataView.Sort = "InvCode";

            // Binding replaces the previous search's rows, and LoadingRow then fires for each row
            // to colour the percentages.
            gridInv.DataSource = dataView;
            // Brings the summary page forward, including when the search is rerun while the
            // drill-down page is showing.
            radPageView1.SelectedPage = radPageViewPage1;
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Drills into the current row; the three guards skip an empty grid, a missing current row
        /// and non-record rows such as the total row.
        /// </summary>
        private void gridInv_RowDoubleClick(object sender, RowActionEventArgs e)
        {
            if (gridInv.RowCount > 0)
            {
                if (gridInv.CurrentRow != null)
                {
                    if (gridInv.CurrentRow.RowType == RowType.Record)
                    {
                        // Only these two grids are emptied up front, while gridFact and
                        // gridVisitor are simply rebound by their loaders.
                        gridEX2.DataSource = null;
                        gridCustomer.DataSource = null;
                        Cursor.Current = Cursors.WaitCursor;
                        // All four loaders take the same InvCode cell text and the current date
                        // controls; SqlNumber throws if that text is not an integer, before any
                        // detail query runs.
                        LoadCustomer(gridInv.GetValue("InvCode").ToString());
                        LoadProduct(gridInv.GetValue("InvCode").ToString());
                        LoadFact(gridInv.GetValue("InvCode").ToString());
                        LoadVisitor(gridInv.GetValue("InvCode").ToString());
                        // Switches to the drill-down page once all four grids are bound.
                        radPageView1.SelectedPage = radPageViewPage2;
                        Cursor.Current = Cursors.Default;

                    }
                }
            }
        }

        /// <summary>
        /// Lists TypeNo 12 documents of one inventory, one row per distinct combination of the
        /// selected header columns, so the lines of one document collapse into one row. StrDate is
        /// compared as text with between, inclusive at both ends; a start after the end matches
        /// nothing and binds an empty table. No sort is applied.
        /// </summary>
        private void LoadFact(string InvCode)
        {
            gridFact.DataSource = Utility.DataAdapter("select distinct f.FactNo,f.FactDate,f.StrDate,f.InvCode,v.InvName,f.DetailCode1,f.DetailDesc1,f.DetailCode2,f.DetailDesc2\r\n" +
",f.AddTotal Tax,f.RedTotal Dis,f.FactPrice Total,f.GoodTotal,f.TempDocNo,f.FinancYear\r\n" +
" from FactV f inner join Inventory v on f.InvCode=v.InvCode\r\n" +
"where f.TypeNo=12 and \r\n" +
"f.StrDate between  '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "'  and f.InvCode=" + SqlNumber(InvCode));
        }

        /// <summary>
        /// Sums one inventory's lines per good and joins each good to Good and GoodGroup, keeping
        /// only rows where CatCode is 11; goods missing from either table drop out of the inner
        /// joins. rank() gives tied totals the same rank and skips the next one, so SumAmount 50,
        /// 50 and 30 rank 1, 1 and 3. RankQty orders by Amount+RetAmount and RankPrice by
        /// Price+RetPrice.
        /// </summary>
        private void LoadProduct(string InvCode)
        {
            DataTable dt = Utility.DataAdapter("select tt.GoodCode,t2.Capacity,g.GoodName,Amount,Price,RetAmount,RetPrice\r\n" +
",(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice,rank() over (order by (Amount+RetAmount) desc)RankQty\r\n" +
",rank() over (order by (Price+RetPrice) desc)RankPrice from \r\n" +
"(select f.GoodCode,\r\n" +
"sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\n" +
"sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\n" +
"sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\n" +
"sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n" +
" from FactV f where TypeNo in (12,13) and f.StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "' and f.InvCode="+ SqlNumber(InvCode) + "\r\n" +
" group by f.GoodCode) tt inner join Good g on g.GoodCode=tt.GoodCode\r\n" +
"   INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId WHERE g.CatCode=11");

            // Rows show largest SumPrice first, whatever the ranking columns say.
            DataView dataView = new DataView(dt);
            dataView.Sort = "SumPrice desc";

            gridEX2.DataSource = dataView;
        }

        /// <summary>
        /// Groups one inventory's lines by DetailCode1 together with DetailDesc1, so one code
        /// carrying two descriptions yields two rows. RetAmount and RetPrice come out negative,
        /// which makes SumAmount and SumPrice net figures: Price 500 with RetPrice -120 gives
        /// SumPrice 380.
        /// </summary>
        private void LoadCustomer(string InvCode)
        {
            DataTable dt = Utility.DataAdapter("select tt.InvCode,g.InvName,DetailCode1,DetailDesc1,Amount,Price,RetAmount,RetPrice\r\n" +
",(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from \r\n"+
"(\r\n" + 
"select f.InvCode,f.DetailCode1,f.DetailDesc1,\r\n" +
"sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\n" +
"sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\n" +
"sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\n" +
"sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n" +
" from FactV f  where TypeNo in (12,13) and f.StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "' and f.InvCode=" + SqlNumber(InvCode) + "\r\n" +
" group by f.InvCode,f.DetailCode1,f.DetailDesc1) tt inner join Inventory g on g.InvCode=tt.InvCode");

            // Highest net SumPrice first.
            DataView dataView = new DataView(dt);
            dataView.Sort = "SumPrice desc";

            gridCustomer.DataSource = dataView;
        }


        /// <summary>
        /// Computes the same net sums as LoadCustomer but groups by DetailCode2 and DetailDesc2,
        /// again producing one row per code and description pair.
        /// </summary>
        private void LoadVisitor(string InvCode)
        {
            DataTable dt = Utility.DataAdapter("select tt.InvCode,g.InvName,DetailCode2,DetailDesc2,Amount,Price,RetAmount,RetPrice\r\n" +
",(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from \r\n"+
"(\r\n" + 
"select f.InvCode,f.DetailCode2,f.DetailDesc2,\r\n" +
"sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\n" +
"sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\n" +
"sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\n" +
"sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n" +
" from FactV f  where TypeNo in (12,13) and f.StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "' and f.InvCode=" + SqlNumber(InvCode) + "\r\n" +
" group by f.InvCode,f.DetailCode2,f.DetailDesc2) tt inner join Inventory g on g.InvCode=tt.InvCode");

            DataView dataView = new DataView(dt);
            dataView.Sort = "SumPrice desc";

            gridVisitor.DataSource = dataView;
        }

        /// <summary>
        /// Makes a value fit between single quotes in SQL text by doubling each quote, so a'b
        /// becomes a''b; null becomes an empty string instead of throwing.
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        /// <summary>
        /// Accepts only text that parses as a 64-bit integer, with an optional sign and surrounding
        /// spaces, and writes it back in invariant form, so " 42 " becomes 42. Anything else throws
        /// FormatException, or OverflowException beyond the long range; null throws on Trim.
        /// </summary>
        private static string SqlNumber(string value)
        {
            return long.Parse(value.Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
        }
        /// <summary>
        /// Picks the grid to export from the selected page's Name: the summary page, or else
        /// whichever inner page is shown. The names are compared as strings, so renaming a page in
        /// the designer makes its branch stop matching, and an unmatched name exports nothing.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            if (radPageView1.SelectedPage.Name == "radPageViewPage1")
                Utility.showExcel(gridInv, false);
            else
            {
                if (radPageView2.SelectedPage.Name == "radPageViewPage3")
                    Utility.showExcel(gridEX2, false);
                else if (radPageView2.SelectedPage.Name == "radPageViewPage4")
                    Utility.showExcel(gridCustomer, false);
                else if (radPageView2.SelectedPage.Name == "radPageViewPage5")
                    Utility.showExcel(gridFact, false);
                else if (radPageView2.SelectedPage.Name == "radPageViewPage6")
                    Utility.showExcel(gridVisitor, false);
            }
        }

        /// <summary>
        /// ControlBox is turned off in the designer, so this button is the form's own way to close.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Colours each percentage cell of a record row by band as gridInv loads it. SalePer,
        /// SumPer, SCountPer and VPricePer show 10 or more in light green, 5 to under 10 in yellow,
        /// 2 to under 5 in light steel blue and under 2 in light pink. RetPer and RetCountPer run
        /// the same bands in reverse, so a high return share is pink. SalePer 7.5 turns yellow,
        /// while RetPer 7.5 turns light steel blue.
        /// </summary>
        private void gridInv_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                // The bands don't overlap, so at most one style lands on a cell; float.Parse uses
                // the current culture and throws on text that isn't a number.
                if (e.Row.Cells["SalePer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["SalePer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) < 10 &&
                    float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["SalePer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) < 5 &&
                    float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightSteelBlue;
                        e.Row.Cells["SalePer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["SalePer"].FormatStyle = formatStyle;
                    }
                }
                if (e.Row.Cells["RetPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["RetPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) < 10 &&
                    float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightSteelBlue;
                        e.Row.Cells["RetPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) < 5 &&
                    float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["RetPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["RetPer"].FormatStyle = formatStyle;
                    }
                }
                if (e.Row.Cells["SumPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["SumPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) < 10 &&
                    float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["SumPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) < 5 &&
                    float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightSteelBlue;
                        e.Row.Cells["SumPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["SumPer"].FormatStyle = formatStyle;
                    }
                }

                if (e.Row.Cells["SCountPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["SCountPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) < 10 &&
                    float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["SCountPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) < 5 &&
                    float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightSteelBlue;
                        e.Row.Cells["SCountPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["SCountPer"].FormatStyle = formatStyle;
                    }
                }
                if (e.Row.Cells["RetCountPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["RetCountPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) < 10 &&
                    float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightSteelBlue;
                        e.Row.Cells["RetCountPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) < 5 &&
                    float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["RetCountPer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["RetCountPer"].FormatStyle = formatStyle;
                    }
                }

                if (e.Row.Cells["VPricePer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["VPricePer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) < 10 &&
                    float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["VPricePer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) < 5 &&
                    float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightSteelBlue;
                        e.Row.Cells["VPricePer"].FormatStyle = formatStyle;
                    }
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["VPricePer"].FormatStyle = formatStyle;
                    }
                }

                // Z uses wider bands: 100 or more is green, 50 to under 100 yellow and under 50
                // pink, so the 75.00 from btnOk_Click shows yellow.
                if (e.Row.Cells["Z"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) >= 100)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightGreen;
                        e.Row.Cells["Z"].FormatStyle = formatStyle;
                    }

                    if (float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) < 100 &&
                    float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) >= 50)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.Yellow;
                        e.Row.Cells["Z"].FormatStyle = formatStyle;
                    }

                    if (float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) < 50)
                    {
                        GridEXFormatStyle formatStyle = new GridEXFormatStyle();
                        formatStyle.BackColor = Color.LightPink;
                        e.Row.Cells["Z"].FormatStyle = formatStyle;
                    }
                }
            }
        }

        /// <summary>
        /// Opens a font picker seeded with gridInv's font and applies whatever the dialog holds
        /// afterwards. The ShowDialog result is not checked, and after Cancel the dialog still
        /// holds the seeded font, so the grid keeps its look.
        /// </summary>
        private void تغییرفونتToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FontDialog fontDlg = new FontDialog();
            fontDlg.Font = gridInv.Font;
            fontDlg.ShowDialog();
            gridInv.Font = fontDlg.Font;
        }

        private void gridInv_FormattingRow(object sender, RowLoadEventArgs e)
        {

        }
        #region Windows Form Designer generated code

        /// <summary>
        /// Disposes the designer container, which owns contextMenuStrip1 because it was created
        /// with that container, then lets the base form dispose its child controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (this.components != null)
                {
                    this.components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates and lays out the controls: radPageView1 holds the summary page with gridInv and
        /// a second page hosting radPageView2, whose four pages hold gridFact, gridEX2,
        /// gridCustomer and gridVisitor. Grid column layouts come from the form's resource file.
        /// gridInv's double-click, row-loading and formatting events, the font menu item and the
        /// three buttons' clicks are wired here. BeginInit and SuspendLayout calls pair with
        /// EndInit and ResumeLayout at the end.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout gridCustomer_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridCustomer_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptSalesOverInv));
            Janus.Windows.GridEX.GridEXLayout gridEX2_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridEX2_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridFact_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridVisitor_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridVisitor_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridInv_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridInv_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            this.gridCustomer = new Janus.Windows.GridEX.GridEX();
            this.gridEX2 = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage3 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridFact = new Janus.Windows.GridEX.GridEX();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.radPageViewPage5 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radPageView2 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage4 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radPageViewPage6 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridVisitor = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridInv = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.تغییرفونتToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.radPageView1 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.startdate = new ZenriRia.JALNETIXCalendar();
            this.enddate = new ZenriRia.JALNETIXCalendar();
            ((System.ComponentModel.ISupportInitialize)(this.gridCustomer)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX2)).BeginInit();
            this.radPageViewPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridFact)).BeginInit();
            this.radPageViewPage5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView2)).BeginInit();
            this.radPageView2.SuspendLayout();
            this.radPageViewPage4.SuspendLayout();
            this.radPageViewPage6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridVisitor)).BeginInit();
            this.radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).BeginInit();
            this.contextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).BeginInit();
            this.radPageView1.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            this.SuspendLayout();
            // 
            // gridCustomer
            // 
            this.gridCustomer.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCustomer.AlternatingColors = true;
            this.gridCustomer.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.Menu;
            gridCustomer_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridCustomer_DesignTimeLayout_Reference_0.Instance")));
            gridCustomer_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridCustomer_DesignTimeLayout_Reference_0});
            gridCustomer_DesignTimeLayout.LayoutString = resources.GetString("gridCustomer_DesignTimeLayout.LayoutString");
            this.gridCustomer.DesignTimeLayout = gridCustomer_DesignTimeLayout;
            this.gridCustomer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCustomer.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridCustomer.GroupByBoxVisible = false;
            this.gridCustomer.Location = new System.Drawing.Point(0, 0);
            this.gridCustomer.Name = "gridCustomer";
            this.gridCustomer.Size = new System.Drawing.Size(1026, 136);
            this.gridCustomer.TabIndex = 25;
            this.gridCustomer.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // gridEX2
            // 
            this.gridEX2.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridEX2.AlternatingColors = true;
            this.gridEX2.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Linen;
            gridEX2_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridEX2_DesignTimeLayout_Reference_0.Instance")));
            gridEX2_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridEX2_DesignTimeLayout_Reference_0});
            gridEX2_DesignTimeLayout.LayoutString = resources.GetString("gridEX2_DesignTimeLayout.LayoutString");
            this.gridEX2.DesignTimeLayout = gridEX2_DesignTimeLayout;
            this.gridEX2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX2.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridEX2.GroupByBoxVisible = false;
            this.gridEX2.Location = new System.Drawing.Point(0, 0);
            this.gridEX2.Name = "gridEX2";
            this.gridEX2.Size = new System.Drawing.Size(1026, 136);
            this.gridEX2.TabIndex = 22;
            this.gridEX2.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radPageViewPage3
            // 
            this.radPageViewPage3.Controls.Add(this.gridEX2);
            this.radPageViewPage3.ItemSize = new System.Drawing.SizeF(1038F, 32F);
            this.radPageViewPage3.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage3.Name = "radPageViewPage3";
            this.radPageViewPage3.Size = new System.Drawing.Size(1026, 136);
            this.radPageViewPage3.Text = "تفکیک کـــــــــــــــــــالا";
            // 
            // gridFact
            // 
            this.gridFact.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridFact.AlternatingColors = true;
            this.gridFact.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridFact.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته " +
    "بندی ستون ها</GroupByBoxInfo></LocalizableData>";
            gridFact_DesignTimeLayout.LayoutString = resources.GetString("gridFact_DesignTimeLayout.LayoutString");
            this.gridFact.DesignTimeLayout = gridFact_DesignTimeLayout;
            this.gridFact.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridFact.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridFact.GroupByBoxVisible = false;
            this.gridFact.GroupTotals = Janus.Windows.GridEX.GroupTotals.ExpandedOnly;
            this.gridFact.Location = new System.Drawing.Point(0, 0);
            this.gridFact.Name = "gridFact";
            this.gridFact.Size = new System.Drawing.Size(1026, 136);
            this.gridFact.TabIndex = 23;
            this.gridFact.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(999, 27);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(999, 54);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // radPageViewPage5
            // 
            this.radPageViewPage5.Controls.Add(this.gridFact);
            this.radPageViewPage5.ItemSize = new System.Drawing.SizeF(1038F, 32F);
            this.radPageViewPage5.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage5.Name = "radPageViewPage5";
            this.radPageViewPage5.Size = new System.Drawing.Size(1026, 136);
            this.radPageViewPage5.Text = "تفکیک فاکـــــــــــــتور";
            // 
            // radPageView2
            // 
            this.radPageView2.Controls.Add(this.radPageViewPage5);
            this.radPageView2.Controls.Add(this.radPageViewPage3);
            this.radPageView2.Controls.Add(this.radPageViewPage4);
            this.radPageView2.Controls.Add(this.radPageViewPage6);
            this.radPageView2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView2.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView2.ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.EqualSize;
            this.radPageView2.Location = new System.Drawing.Point(0, 0);
            this.radPageView2.Name = "radPageView2";
            this.radPageView2.SelectedPage = this.radPageViewPage6;
            this.radPageView2.Size = new System.Drawing.Size(1036, 340);
            this.radPageView2.TabIndex = 5;
            this.radPageView2.Text = "radPageView2";
            this.radPageView2.ThemeName = "TelerikMetroBlue";
            this.radPageView2.ViewMode = Telerik.WinControls.UI.PageViewMode.Outlook;
            // 
            // radPageViewPage4
            // 
            this.radPageViewPage4.Controls.Add(this.gridCustomer);
            this.radPageViewPage4.ItemSize = new System.Drawing.SizeF(1038F, 32F);
            this.radPageViewPage4.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage4.Name = "radPageViewPage4";
            this.radPageViewPage4.Size = new System.Drawing.Size(1026, 136);
            this.radPageViewPage4.Text = "تفکیک مــــــــــــــــشتری";
            // 
            // radPageViewPage6
            // 
            this.radPageViewPage6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.radPageViewPage6.Controls.Add(this.gridVisitor);
            this.radPageViewPage6.ItemSize = new System.Drawing.SizeF(1038F, 32F);
            this.radPageViewPage6.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage6.Name = "radPageViewPage6";
            this.radPageViewPage6.Size = new System.Drawing.Size(1026, 136);
            this.radPageViewPage6.Text = "تفکیک ویزیـــــــــــــــــتور";
            // 
            // gridVisitor
            // 
            this.gridVisitor.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridVisitor.AlternatingColors = true;
            this.gridVisitor.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.Menu;
            gridVisitor_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridVisitor_DesignTimeLayout_Reference_0.Instance")));
            gridVisitor_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridVisitor_DesignTimeLayout_Reference_0});
            gridVisitor_DesignTimeLayout.LayoutString = resources.GetString("gridVisitor_DesignTimeLayout.LayoutString");
            this.gridVisitor.DesignTimeLayout = gridVisitor_DesignTimeLayout;
            this.gridVisitor.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridVisitor.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridVisitor.GroupByBoxVisible = false;
            this.gridVisitor.Location = new System.Drawing.Point(0, 0);
            this.gridVisitor.Name = "gridVisitor";
            this.gridVisitor.Size = new System.Drawing.Size(1022, 132);
            this.gridVisitor.TabIndex = 26;
            this.gridVisitor.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.Controls.Add(this.radPageView2);
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(203F, 24F);
            this.radPageViewPage2.Location = new System.Drawing.Point(10, 37);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(1036, 340);
            this.radPageViewPage2.Text = "تفکیک فاکتور - کالا - مشتری و ویزیتور";
            // 
            // gridInv
            // 
            this.gridInv.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridInv.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            this.gridInv.ContextMenuStrip = this.contextMenuStrip1;
            gridInv_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridInv_DesignTimeLayout_Reference_0.Instance")));
            gridInv_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridInv_DesignTimeLayout_Reference_0});
            gridInv_DesignTimeLayout.LayoutString = resources.GetString("gridInv_DesignTimeLayout.LayoutString");
            this.gridInv.DesignTimeLayout = gridInv_DesignTimeLayout;
            this.gridInv.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridInv.FilterRowFormatStyle.BackColor = System.Drawing.Color.Lavender;
            this.gridInv.Font = new System.Drawing.Font("Tahoma", 9.5F);
            this.gridInv.GroupByBoxVisible = false;
            this.gridInv.Location = new System.Drawing.Point(0, 0);
            this.gridInv.Name = "gridInv";
            this.gridInv.Size = new System.Drawing.Size(1036, 344);
            this.gridInv.TabIndex = 26;
            this.gridInv.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridInv.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.gridInv.RowDoubleClick += new Janus.Windows.GridEX.RowActionEventHandler(this.gridInv_RowDoubleClick);
            this.gridInv.FormattingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridInv_FormattingRow);
            this.gridInv.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridInv_LoadingRow);
            // 
            // contextMenuStrip1
            // 
            this.contextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.تغییرفونتToolStripMenuItem});
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.Size = new System.Drawing.Size(129, 26);
            // 
            // تغییرفونتToolStripMenuItem
            // 
            this.تغییرفونتToolStripMenuItem.Image = global::ZenriRia.Properties.Resources._1434297714_Edit_24x24;
            this.تغییرفونتToolStripMenuItem.Name = "تغییرفونتToolStripMenuItem";
            this.تغییرفونتToolStripMenuItem.Size = new System.Drawing.Size(128, 22);
            this.تغییرفونتToolStripMenuItem.Text = "تغییر فونت";
            this.تغییرفونتToolStripMenuItem.Click += new System.EventHandler(this.تغییرفونتToolStripMenuItem_Click);
            // 
            // radPageView1
            // 
            this.radPageView1.Controls.Add(this.radPageViewPage1);
            this.radPageView1.Controls.Add(this.radPageViewPage2);
            this.radPageView1.DefaultPage = this.radPageViewPage1;
            this.radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView1.Location = new System.Drawing.Point(0, 78);
            this.radPageView1.Name = "radPageView1";
            this.radPageView1.SelectedPage = this.radPageViewPage1;
            this.radPageView1.Size = new System.Drawing.Size(1057, 388);
            this.radPageView1.TabIndex = 24;
            this.radPageView1.Text = "radPageView1";
            this.radPageView1.ThemeName = "TelerikMetroBlue";
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.gridInv);
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(74F, 24F);
            this.radPageViewPage1.Location = new System.Drawing.Point(10, 33);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(1036, 344);
            this.radPageViewPage1.Text = "فــــــــــروش";
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.startdate);
            this.radGroupBox1.Controls.Add(this.enddate);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1057, 78);
            this.radGroupBox1.TabIndex = 22;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(433, 22);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(143, 48);
            this.radButton1.TabIndex = 46;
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
            this.radButton7.Location = new System.Drawing.Point(274, 22);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(145, 49);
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
            this.btnOk.Location = new System.Drawing.Point(590, 22);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(145, 49);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // DocReport
            // 
            this.DocReport.Enabled = true;
            this.DocReport.Location = new System.Drawing.Point(514, 401);
            this.DocReport.Name = "DocReport";
            this.DocReport.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("DocReport.OcxState")));
            this.DocReport.Size = new System.Drawing.Size(28, 28);
            this.DocReport.TabIndex = 23;
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = ZenriRia.CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(749, 23);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(247, 20);
            this.startdate.TabIndex = 2;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = ZenriRia.CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(749, 51);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(247, 20);
            this.enddate.TabIndex = 3;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // FrmRptSalesOverInv
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1057, 466);
            this.ControlBox = false;
            this.Controls.Add(this.radPageView1);
            this.Controls.Add(this.radGroupBox1);
            this.Controls.Add(this.DocReport);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmRptSalesOverInv";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "فروش مراکز توزیع";
            ((System.ComponentModel.ISupportInitialize)(this.gridCustomer)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX2)).EndInit();
            this.radPageViewPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridFact)).EndInit();
            this.radPageViewPage5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView2)).EndInit();
            this.radPageView2.ResumeLayout(false);
            this.radPageViewPage4.ResumeLayout(false);
            this.radPageViewPage6.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridVisitor)).EndInit();
            this.radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).EndInit();
            this.contextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).EndInit();
            this.radPageView1.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}
