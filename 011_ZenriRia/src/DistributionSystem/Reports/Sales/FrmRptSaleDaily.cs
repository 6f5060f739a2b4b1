/*
 * Produces a daily sales and collection analysis for a chosen date range and set of checked
 * inventories. On load, the checklist is filled with the inventories the current user may see. The
 * query button builds the shared strinv code list from the checked items, runs one SQL batch, and
 * binds the per-day result to the grid sorted by date. While the grid loads rows, each percentage
 * cell is coloured by band. Clicking a date link opens a detail form with that date and the strinv
 * saved by the last query, so a query must run first or the detail form receives only "-1".
 */
using Janus.Windows.GridEX;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.Common.Layouts;
using Janus.Windows.Common;
using System.Collections;
using Telerik.WinControls.UI;
namespace ZenriRia.DistributionSystem.Reports.Sales
{
    public partial class FrmRptSaleDaily : Form
    {
        #region Variable
        /// <summary>
        /// Comma-separated inventory codes that always start with "-1". It is rebuilt on each query
        /// and passed to the drill-down form, so the drill-down follows the last query's selection,
        /// not the checkboxes' current state.
        /// </summary>
        string strinv = "-1";
        #endregion

        #region Constructors
        public FrmRptSaleDaily()
        {
            this.InitializeComponent();
            // The Load handler is attached after InitializeComponent, so cmbInv already exists
            // when the handler binds data to it.
            this.Load += new EventHandler(this.FrmRptSaleDaily_Load);
        }
        #endregion



        #region Events
        void FrmRptSaleDaily_Load(object sender,EventArgs e)
        {
            // Only the second assignment takes effect, so the two leftmost columns stay fixed
            // while scrolling sideways.
            gridInv.FrozenColumns =1;
            gridInv.FrozenColumns =2;
            // Returns inventories with invClass 1 to 4 whose code is allowed to the current user's
            // type, with AllowFlag 1 and SysCode 1. When DeveloperFlag prints as "True", the last
            // comparison becomes 'True'='True', so every class 1 to 4 inventory is returned.
            // InvCode is cast to char(5), so item values are padded text, which btnOk_Click trims
            // before parsing.
            DataTable dtabInv = Utility.DataAdapter("SELECT cast (InvCode as char(5)) InvCode,InvName  FROM dbo.Inventory WHERE invClass in (1,2,3,4) and invcode in (SELECT distinct I_UserTypeInvAllow.InvCode\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\nWHERE ((Z_UserSys.UserCode = " + JMPUB.Pub1.MyUserCode + ")  AND (I_UserTypeInvAllow.AllowFlag = 1)  and (I_UserTypeInvAllow.SysCode=1)) or   ('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + "')) ");
            // The checklist keeps InvCode as each item's value and shows InvName as the visible
            // text.
            this.cmbInv.DataSource = dtabInv;
            this.cmbInv.ValueMember = "InvCode";
            this.cmbInv.DisplayMember = "InvName";
        }

        #endregion

        #region Menu Items
        /// <summary>
        /// Runs once for each row the grid loads. Only Record rows are styled, so the total row
        /// enabled in the designer keeps its default look. Each percentage cell gets a new format
        /// style whose back colour depends on the cell's value.
        /// </summary>
        private void gridInv_LoadingRow(object sender, Janus.Windows.GridEX.RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                if (e.Row.Cells["SalePer"].Value!=null)
                {
                    // Bands are 10 or more light green, 5 up to 10 yellow, 2 up to 5 steel blue,
                    // and under 2 pink. The four tests do not overlap, so at most one style is
                    // applied. For example, SalePer 7.5 fails the first test and passes the
                    // second, giving yellow.
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["SalePer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) < 10 && float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["SalePer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) < 5 &&float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) >=2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightSteelBlue;
                        e.Row.Cells["SalePer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SalePer"].Value.ToString().Trim()) < 2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["SalePer"].FormatStyle = Style;
                    }
                }

                // RetPer is the only percentage the SQL does not wrap in isnull, so it arrives as
                // DBNull when @Ret is zero. This extra check skips colouring in that case.
                if (e.Row.Cells["RetPer"].Value != null && e.Row.Cells["RetPer"].Value != DBNull.Value)
                {
                    // The colours are reversed compared with sales: a high share of returns is
                    // pink and under 2 is green. For example, RetPer 12 gives pink.
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["RetPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) < 10 && float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightSteelBlue;
                        e.Row.Cells["RetPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) < 5 &&float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) >=2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["RetPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["RetPer"].Value.ToString().Trim()) < 2 )
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["RetPer"].FormatStyle = Style;
                    }
                }
               
                // The net-sum share uses the same bands and colours as SalePer.
                if (e.Row.Cells["SumPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["SumPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) < 10 && float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["SumPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) < 5 && float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightSteelBlue;
                        e.Row.Cells["SumPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SumPer"].Value.ToString().Trim()) < 2 )
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["SumPer"].FormatStyle = Style;
                    }
                }

                // The share of sales invoices by count uses the sales colour order. Its value
                // comes from integer division in SQL, so it is always a whole number.
                if (e.Row.Cells["SCountPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["SCountPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) < 10 && float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["SCountPer"].FormatStyle = Style;
                    }
                    
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) < 5 && float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightSteelBlue;
                        e.Row.Cells["SCountPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["SCountPer"].Value.ToString().Trim()) < 2 )
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["SCountPer"].FormatStyle = Style;
                    }
                }
                // The share of return invoices by count uses the reversed colours, the same as
                // RetPer.
                if (e.Row.Cells["RetCountPer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["RetCountPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) < 10 && float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightSteelBlue;
                        e.Row.Cells["RetCountPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) < 5 && float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["RetCountPer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["RetCountPer"].Value.ToString().Trim()) < 2 )
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["RetCountPer"].FormatStyle = Style;
                    }
                }
                // The day's receipts as a share of all receipts in the range use the sales colour
                // order.
                if (e.Row.Cells["VPricePer"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) >= 10)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["VPricePer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) < 10 && float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) >= 5)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["VPricePer"].FormatStyle = Style;
                    }

                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) < 5 && float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) >= 2)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightSteelBlue;
                        e.Row.Cells["VPricePer"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["VPricePer"].Value.ToString().Trim()) < 2 )
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["VPricePer"].FormatStyle = Style;
                    }
                }
                // Z is the day's receipts as a percent of that day's net price, with only three
                // bands: 100 or more green, 50 up to 100 yellow, under 50 pink. For example,
                // receipts of 80 against a net price of 100 give Z 80, which is yellow.
                if (e.Row.Cells["Z"].Value != null)
                {
                    if (float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) >= 100)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightGreen;
                        e.Row.Cells["Z"].FormatStyle = Style;
                    }
                    if (float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) < 100 && float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) >= 50)
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.Yellow;
                        e.Row.Cells["Z"].FormatStyle = Style;
                    }

                    if (float.Parse(e.Row.Cells["Z"].Value.ToString().Trim()) < 50 )
                    {
                        GridEXFormatStyle Style = new GridEXFormatStyle();
                        Style.BackColor = System.Drawing.Color.LightPink;
                        e.Row.Cells["Z"].FormatStyle = Style;
                    }
                  
                }
            }
        }

        #endregion

        #region Buttons


        /// <summary>
        /// Builds the inventory list, runs the report batch and binds the per-day rows to the grid.
        /// The wait cursor is shown until binding ends.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            Cursor.Current = Cursors.WaitCursor;
            // Resetting strinv here stops codes checked in an earlier query from carrying into
            // this one.
            strinv = "-1";
            IList items = cmbInv.CheckedItems;
            foreach (Telerik.WinControls.UI.RadCheckedListDataItem onetype in items)
            {
                string invCode = Convert.ToString(onetype.Value).Trim();
                long parsedInvCode;
                // Only values that parse as a long are added, so every element of the IN list is
                // numeric. The leading -1 keeps the list non-empty when nothing is checked. For
                // example, checked values "12 " and "7" give "-1,12,7".
                if (long.TryParse(invCode, out parsedInvCode))
                {
                    strinv = strinv + "," + invCode;
                }
            }
            // A null TextDate becomes an empty string, and single quotes are doubled so the text
            // stays inside its SQL literal. The dates are compared as text with between, so bounds
            // and stored dates must share one zero-padded layout such as "1394/03/06". Otherwise
            // "1394/3/6" would sort after "1394/03/10".
            string startDateText = (this.startdate.TextDate ?? "").Replace("'", "''");
            string endDateText = (this.enddate.TextDate ?? "").Replace("'", "''");
            // The first select stores totals for the whole range: distinct invoice counts for
            // TypeNo 12 and 13, and values from Amount*fee+AddPercent-RedPercent, where TypeNo 13
            // is negated. The second select totals receipts, with RPCode 1 added and 2 subtracted,
            // for items tied to TypeNo 12 documents of the chosen inventories. The last select
            // groups by StrDate and divides each day's figure by the matching total, with nullif
            // turning a zero total into NULL. For example, Price 200 against @Sales 1000 gives
            // SalePer 20.00, and 1 invoice of 3 gives SCountPer 33. Receipts on dates with no
            // sales or returns are dropped by the left join.
            DataTable dtab = Utility.DataAdapter(@"
declare @Sales decimal=0;declare @Ret decimal=0;declare @Sum decimal=0;declare @SumV decimal=0;
declare @SalesCount bigint=0;declare @RetCount bigint=0;
select 
@SalesCount=isnull(count(distinct case TypeNo  when 12 then  FactNo end) ,0) ,
@RetCount=isnull(count(distinct case TypeNo  when 13 then  FactNo end) ,0),
@Sales=isnull(sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) ,0) ,
@Ret=isnull(sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) ,0),
@Sum=isnull(sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) ,0)
 from FactV f  where TypeNo in (12,13)  and (f.invcode in (" + strinv + @" )) and f.StrDate between '" + startDateText + @"' and '" + endDateText + @"'
select @SumV=isnull((select sum(case r.RPCode when 1 then rowPrice when 2 then rowPrice*-1 else 0 end)rowPrice
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP
        inner join (select distinct f.FactNo,f.FactType,f.FactYear,f.InvCode from dbo.GoodRecDlvV f where f.invcode in (" + strinv + @"))f on f.FactNo=ri.BaseNo and f.FactYear=ri.BaseYear and f.FactType=ri.BaseTypeNo
						 where BaseTypeno=12   and  StrReceiveDate between '" + startDateText + @"' and '" + endDateText + @"'),0)
select tt.StrDate,CountFact,CountFactRet,Amount,Price,RetAmount,RetPrice
,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice,
isnull(CountFact*100/nullif(@SalesCount,0),0) SCountPer,isnull(CountFactRet*100/nullif(@RetCount,0),0) RetCountPer,
isnull(round(Price*100/nullif(@Sales,0),2),0) SalePer,round(RetPrice*100/nullif(@Ret,0),2) RetPer
,isnull(round((Price+RetPrice)*100/nullif(@Sum,0),2),0) SumPer
,isnull(vv.rowPrice,0)VPrice,isnull(round(vv.rowPrice*100/@SumV,2),0) VPricePer
,isnull(round(isnull(vv.rowPrice,0)*100/nullif((Price+RetPrice),0),2),0) Z
 from 
(select f.StrDate,
count(distinct case TypeNo  when 12 then  FactNo end) CountFact,
count(distinct case TypeNo  when 13 then  FactNo end) CountFactRet,
sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,
sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,
sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,
sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice
 from FactV f where TypeNo in (12,13)  and (f.invcode in (" + strinv + @"))
  and f.StrDate between '" + startDateText + @"' and '" + endDateText + @"'
 group by f.StrDate) tt left outer join 
 (select StrReceiveDate,sum(case r.RPCode when 1 then rowPrice when 2 then rowPrice*-1 else 0 end)rowPrice
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP
        inner join
(select distinct f.FactNo,f.FactType,f.FactYear,f.InvCode from dbo.GoodRecDlvV f where f.invcode in (" + strinv + @"))f on f.FactNo=ri.BaseNo and f.FactYear=ri.BaseYear and f.FactType=ri.BaseTypeNo
						 where BaseTypeno=12   and  StrReceiveDate between '" + startDateText + @"' and '" + endDateText + @"'
						 group by StrReceiveDate) vv on vv.StrReceiveDate=tt.StrDate");


            DataView dvdata = new DataView(dtab);
            // StrDate is text, so rows are ordered by characters, which matches date order only
            // with the fixed layout described above.
            dvdata.Sort = "StrDate";
            // The grid is bound to the view, not the table, so its rows follow the sort on
            // StrDate.
            this.gridInv.DataSource = dvdata;
            Cursor.Current = Cursors.Default;
        }



        private void radButton1_Click(object sender, EventArgs e)
        {
            // Exports the grid, as it is currently bound and formatted, through the shared Utility
            // helper.
            Utility.showExcel(this.gridInv, false);
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        #endregion

        #region Menu Items
        /// <summary>
        /// Opens a font dialog that starts from the grid's current font. The dialog's Font is
        /// copied back without checking which button closed it.
        /// </summary>
        private void تغییرفونتToolStripMenuItem_Click(object sender, EventArgs e)
        {

            FontDialog MyDialog = new  FontDialog();

            MyDialog.Font = this.gridInv.Font;

            MyDialog.ShowDialog();
            this.gridInv.Font = MyDialog.Font;

        }

        #endregion



        /// <summary>
        /// Handles link clicks in the grid. Only the StrDate column opens the detail form, which
        /// gets the clicked row's date and the strinv list from the last query.
        /// </summary>
        private void gridInv_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            // A click that does not resolve to a column is ignored.
            if (e.Column == null) { return; }

            if (e.Column.DataMember == "StrDate")
            {
                ZenriRia.DistributionSystem.Reports.Sales.FrmShowSaleDailyOverInv ff = new ZenriRia.DistributionSystem.Reports.Sales.FrmShowSaleDailyOverInv();
                // GetValue reads StrDate from the grid's current row, which is the row whose link
                // was clicked.
                ff.StrDate = this.gridInv.GetValue("StrDate").ToString();
                ff.StrInv = strinv;
                // The detail form opens modally, so this report cannot be used again until that
                // form is closed.
                ff.ShowDialog();
            }
        }
    }
}
