/*
 * Reports each salesperson's sales and returns between the two dates in startdate and enddate,
 * limited to the warehouses the current user's type may see. btnOk_Click fills gridVisitor with
 * one row per warehouse and salesperson (DetailCode2). Double-clicking a record row passes that
 * row's DetailCode2 to LoadCustomer, LoadProduct and LoadFact, which fill the three grids on the
 * second page. Clicking a link opens a Crystal report for the current row. Every query compares
 * StrDate with the calendars' TextDate strings, such as '1394/03/06', so the range works on text
 * and both sides need the same fixed-width format.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public partial class FrmRptSalesVisitor : Form
    {
        public FrmRptSalesVisitor()
        {
            InitializeComponent();
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Builds a quoted T-SQL string literal by doubling each single quote, so O'Hara becomes
        /// 'O''Hara'. Every value put into the queries here goes through this. The user code is
        /// the one exception and is concatenated raw.
        /// </summary>
        private static string SqlLiteral(object value)
        {
            return "'" + Convert.ToString(value).Replace("'", "''") + "'";
        }

        /// <summary>
        /// Keeps only rows in the warehouses this user's type may see (AllowFlag = 1).
        /// </summary>
        private static string AllowedInvFilter()
        {
            // The fragment starts with " and" and refers to alias f, so it only works when
            // appended after an existing WHERE clause on a source aliased f.
            return @" and f.InvCode in (SELECT I_UserTypeInvAllow.InvCode
FROM Z_UserSys INNER JOIN
I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE (Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + ") AND (I_UserTypeInvAllow.AllowFlag = 1))";
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            Cursor.Current = Cursors.WaitCursor;
            // The query first fills @inv with the warehouses this user's type may see (AllowFlag =
            // 1), then keeps only FactV rows in those warehouses. TypeNo 12 rows count as sales
            // and TypeNo 13 rows as returns. Return quantity and value are negated, so SumAmount
            // is the net figure: 10 sold and 3 returned gives Amount 10, RetAmount -3, SumAmount
            // 7. CountFact maps non-sale rows to NULL, which the distinct count ignores.
            // CountFactRet does the same in reverse.
            var dt = Utility.DataAdapter(@"
declare  @inv table(invcode int)
insert into @inv 
SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE(Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + ")  AND (I_UserTypeInvAllow.AllowFlag = 1)\r\n" +
                 @"
select tt.InvCode,g.InvName,DetailCode2,DetailDesc2,CountFact,CountFactRet,Amount,Price,RetAmount,RetPrice
,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from 
(select f.InvCode,f.DetailCode2,f.DetailDesc2,
count(distinct case TypeNo  when 12 then  FactNo else null end) CountFact,
count(distinct case TypeNo  when 13 then  FactNo else null end) CountFactRet,
sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,
sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,
sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,
sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice
 from FactV f  where TypeNo in (12,13)  and (f.invcode in (select invcode from @inv )) and f.StrDate between " + SqlLiteral(startdate.TextDate) + " and " + SqlLiteral(enddate.TextDate) + @"
 group by f.InvCode,f.DetailCode2,f.DetailDesc2) tt inner join Inventory g on g.InvCode=tt.InvCode");
            // The summary page is reselected after loading, so a new search shows its results even
            // if the user was on the detail page.
            var dv = new DataView(dt);
            // Sorting by InvCode and then DetailDesc2 keeps each warehouse's rows together, with
            // salespeople in order of description inside it.
            dv.Sort = "InvCode,DetailDesc2";
            gridVisitor.DataSource = dv;
            radPageView1.SelectedPage = radPageViewPage1;
            Cursor.Current = Cursors.Default;
        }

        private void gridVisitor_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {
            // The grid has a total row and an automatic filter row. The three nested checks let
            // only a real data row through, so a double-click on a total, group or filter row, or
            // on an empty grid, does nothing.
            if (gridVisitor.RowCount > 0)
            {
                if (gridVisitor.CurrentRow != null)
                {
                    if (gridVisitor.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        // gridEX2 and gridCustomer are emptied before loading so old data is not
                        // shown while the queries run. gridFact is not cleared here, but LoadFact
                        // replaces its data source.
                        gridEX2.DataSource = null;
                        gridCustomer.DataSource = null;
                        Cursor.Current = Cursors.WaitCursor;
                        // All three detail queries filter on DetailCode2 only, not on the clicked
                        // row's InvCode. They therefore cover every allowed warehouse for that
                        // salesperson, even when the summary showed that salesperson on several
                        // warehouse rows.
                        LoadCustomer(gridVisitor.GetValue("DetailCode2").ToString());
                        LoadProduct(gridVisitor.GetValue("DetailCode2").ToString());
                        LoadFact(gridVisitor.GetValue("DetailCode2").ToString());
                        radPageView1.SelectedPage = radPageViewPage2;
                        Cursor.Current = Cursors.Default;
                    }
                }
            }
        }

        /// <summary>
        /// Lists the distinct sale invoices (TypeNo 12) for one salesperson. Like the summary,
        /// this query applies the warehouse permission filter.
        /// </summary>
        private void LoadFact(string DetailCode2)
        {
            // FactV rows come at item level, so the same invoice can appear on several rows.
            // DISTINCT over these header columns collapses such repeats into one row per invoice.
            gridFact.DataSource =
                Utility.DataAdapter(@"select distinct f.FactNo,f.FactDate,f.StrDate,f.InvCode,v.InvName,f.DetailCode1,f.DetailDesc1,f.DetailCode2,f.DetailDesc2
,f.AddTotal Tax,f.RedTotal Dis,f.FactPrice Total,f.GoodTotal,f.TempDocNo,f.FinancYear
 from FactV f inner join Inventory v on f.InvCode=v.InvCode
where f.TypeNo=12 and 
f.StrDate between  " + SqlLiteral(startdate.TextDate) + " and " + SqlLiteral(enddate.TextDate) + "  and f.DetailCode2=" + SqlLiteral(DetailCode2) + AllowedInvFilter());
        }
        private void LoadProduct(string DetailCode2)
        {
            // rank() gives equal totals the same rank and then skips ahead: net quantities 50, 50
            // and 30 rank 1, 1 and 3. The inner joins to Good and GoodGroup, plus CatCode = 11,
            // drop goods that lack a group row or belong to another category.
            var dt = Utility.DataAdapter(@"select tt.GoodCode,t2.Capacity,g.GoodName,Amount,Price,RetAmount,RetPrice
,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice,rank() over (order by (Amount+RetAmount) desc)RankQty
,rank() over (order by (Price+RetPrice) desc)RankPrice from 
(select f.GoodCode,
sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,
sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,
sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,
sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice
 from FactV f where TypeNo in (12,13) and f.StrDate between " + SqlLiteral(startdate.TextDate) + @" and " + SqlLiteral(enddate.TextDate) + " and f.DetailCode2=" + SqlLiteral(DetailCode2) + AllowedInvFilter() + @"
 group by f.GoodCode) tt inner join Good g on g.GoodCode=tt.GoodCode
   INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId WHERE g.CatCode=11");
            var dv = new DataView(dt);
            // Sorting by net value descending puts RankPrice 1 at the top of the grid.
            dv.Sort = "SumPrice desc";
            gridEX2.DataSource = dv;
        }

        private void LoadCustomer(string DetailCode2)
        {
            // Rows are grouped by warehouse and customer (DetailCode1). A customer who bought from
            // two allowed warehouses therefore appears on two rows, each with its own net quantity
            // and value.
            var dt = Utility.DataAdapter(@"select tt.InvCode,g.InvName,DetailCode1,DetailDesc1,Amount,Price,RetAmount,RetPrice
,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from 
(
select f.InvCode,f.DetailCode1,f.DetailDesc1,
sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,
sum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,
sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,
sum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice
 from FactV f  where TypeNo in (12,13) and f.StrDate between " + SqlLiteral(startdate.TextDate) + " and " + SqlLiteral(enddate.TextDate) + " and f.DetailCode2=" + SqlLiteral(DetailCode2) + AllowedInvFilter() + @"
 group by f.InvCode,f.DetailCode1,f.DetailDesc1) tt inner join Inventory g on g.InvCode=tt.InvCode");
            var dv = new DataView(dt);
            // The largest net value comes first. Large returns make SumPrice negative, so those
            // customers sort to the bottom.
            dv.Sort = "SumPrice desc";
            gridCustomer.DataSource = dv;
        }

        private void radButton1_Click(object sender, EventArgs e)
        {
            // Only the summary grid is exported. The detail grids on the second page are not
            // exported.
            Utility.showExcel(gridVisitor,false);
        }

        /// <summary>
        /// The report values come from gridVisitor's current row, not from the event arguments. The
        /// report covers that row's salesperson and warehouse and uses the same date range as the
        /// summary.
        /// </summary>
        private void gridVisitor_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            DocReport.WindowShowPrintSetupBtn = true;
            // The .rpt file is resolved relative to the application's startup folder, so it must
            // be deployed under Reports\sisRep\Sale next to the executable.
            DocReport.ReportFileName = Application.StartupPath.ToString() + "\\Reports\\sisRep\\Sale\\102365.rpt";
            var mCon = new JMPUB.clsConnect();
            // The report connection comes from a fresh clsConnect, not from Utility's connection.
            // The two have to point at the same database for the report to match the grid.
            DocReport.Connect = mCon.RepCon;
            // Each selected column is aliased to its own name, so the report sees the same field
            // names the view exposes. FactDate, mainindate and InDate go through dbo.ntod first.
            // The view's column is spelled detailcod2, unlike DetailCode2 in the grid.
            DocReport.SQLQuery = @" select  dbo.ntod(FactDate)  as FactDate, factyear as factyear, groupId as groupId, DetailCode1 as DetailCode1,
  detailcod2 as detailcod2, MandehPrice as MandehPrice, dbo.ntod(mainindate) as mainindate,
   TypeNo as TypeNo, diffdayfromsodor as diffdayfromsodor, FactNo as FactNo, LeavedDate as LeavedDate, 
   FactPrice as FactPrice, rowPrice as rowPrice, creditDays as creditDays, Takh as Takh, MainCredit as MainCredit,
    RDBaseNo as RDBaseNo, DetailAccDesc2 as DetailAccDesc2, DetailAccDesc as DetailAccDesc, groupName as groupName,
	 mainleaved as mainleaved, mainInDateStr as mainInDateStr, FactpriceB as FactpriceB, rowBedBesPrice as rowBedBesPrice,
	  rowSandogPrice as rowSandogPrice, rowVagozarbankPrice as rowVagozarbankPrice, rowVosolPrice as rowVosolPrice,
	   rowMostaradPrice as rowMostaradPrice, rowNaghdiPrice as rowNaghdiPrice, rowTakhPrice as rowTakhPrice, EMail as EMail,
	    dbo.ntod(InDate) as InDate, rowVarizNaghdiPrice as rowVarizNaghdiPrice, Address as Address, Tel as Tel, 
		Spec15 as Spec15, DirDays as DirDays, Spec11 as Spec11, CityCode as CityCode, EconomicCode as EconomicCode, 
		AddTotal as AddTotal  from san102338
   Where  detailcod2 = " + SqlLiteral(gridVisitor.GetValue("DetailCode2")) + @" and InvCode=" + SqlLiteral(gridVisitor.GetValue("InvCode")) +
                                      @" and
            StrDate between " + SqlLiteral(startdate.TextDate) + " and " +
                                      SqlLiteral(enddate.TextDate) + @" Order By FactDate ";
            // Action is assigned only after the file, connection and query are set, so it runs
            // with this row's query.
            DocReport.Action = 1;

        }
    }
}
